<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_PhanGiaoVien
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_PhanGiaoVien))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.fgLop = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgGiaoVien = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmbKy_dang_ky = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbID_bm = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.fgLop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgGiaoVien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 57
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(53, 22)
        Me.cmdSave.Text = "Lưu"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'fgLop
        '
        Me.fgLop.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.fgLop.AllowEditing = False
        Me.fgLop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fgLop.Cols = New C1.Win.C1FlexGrid.ColumnCollection(4, 1, 0, 0, 0, 95, "0{Width:25;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.fgLop.DropMode = C1.Win.C1FlexGrid.DropModeEnum.Manual
        Me.fgLop.Location = New System.Drawing.Point(0, 59)
        Me.fgLop.Name = "fgLop"
        Me.fgLop.Rows.Count = 20
        Me.fgLop.Size = New System.Drawing.Size(501, 507)
        Me.fgLop.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("fgLop.Styles"))
        Me.fgLop.TabIndex = 80
        '
        'fgGiaoVien
        '
        Me.fgGiaoVien.AllowEditing = False
        Me.fgGiaoVien.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.fgGiaoVien.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fgGiaoVien.Cols = New C1.Win.C1FlexGrid.ColumnCollection(3, 1, 0, 0, 0, 95, "0{Width:25;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.fgGiaoVien.Location = New System.Drawing.Point(507, 59)
        Me.fgGiaoVien.Name = "fgGiaoVien"
        Me.fgGiaoVien.Rows.Count = 20
        Me.fgGiaoVien.Size = New System.Drawing.Size(285, 511)
        Me.fgGiaoVien.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("fgGiaoVien.Styles"))
        Me.fgGiaoVien.TabIndex = 81
        '
        'cmbKy_dang_ky
        '
        Me.cmbKy_dang_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKy_dang_ky.Enabled = False
        Me.cmbKy_dang_ky.Location = New System.Drawing.Point(93, 28)
        Me.cmbKy_dang_ky.Name = "cmbKy_dang_ky"
        Me.cmbKy_dang_ky.Size = New System.Drawing.Size(408, 24)
        Me.cmbKy_dang_ky.TabIndex = 83
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(-3, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "Kỳ đăng ký:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_bm
        '
        Me.cmbID_bm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbID_bm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_bm.Location = New System.Drawing.Point(587, 29)
        Me.cmbID_bm.Name = "cmbID_bm"
        Me.cmbID_bm.Size = New System.Drawing.Size(199, 24)
        Me.cmbID_bm.TabIndex = 85
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(507, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Bộ môn:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lorlaVia_PhanGiaoVien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.cmbID_bm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbKy_dang_ky)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fgGiaoVien)
        Me.Controls.Add(Me.fgLop)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "lorlaVia_PhanGiaoVien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phân giáo viên"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.fgLop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgGiaoVien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Public WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents fgLop As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgGiaoVien As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmbKy_dang_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbID_bm As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
