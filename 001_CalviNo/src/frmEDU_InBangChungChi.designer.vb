<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_InBangChungChi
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
        Me.components = New System.ComponentModel.Container()
        Me.cmbChonFile = New System.Windows.Forms.ComboBox()
        Me.lblBang_tinh = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdPhoi_bang = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbFont = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.grvSinhVienTN = New System.Windows.Forms.DataGridView()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbChonFile1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.chkTienTo = New System.Windows.Forms.CheckBox()
        Me.cmdOpen1 = New System.Windows.Forms.Button()
        Me.cmdPrint_GCN = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdFontFile = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grvSinhVienTN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbChonFile
        '
        Me.cmbChonFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChonFile.Location = New System.Drawing.Point(103, 22)
        Me.cmbChonFile.Name = "cmbChonFile"
        Me.cmbChonFile.Size = New System.Drawing.Size(107, 24)
        Me.cmbChonFile.TabIndex = 36
        '
        'lblBang_tinh
        '
        Me.lblBang_tinh.Location = New System.Drawing.Point(11, 22)
        Me.lblBang_tinh.Name = "lblBang_tinh"
        Me.lblBang_tinh.Size = New System.Drawing.Size(92, 24)
        Me.lblBang_tinh.TabIndex = 39
        Me.lblBang_tinh.Text = "Chọn Sheet:"
        Me.lblBang_tinh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmdPhoi_bang)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbFont)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmdOpen)
        Me.GroupBox1.Controls.Add(Me.cmbChonFile)
        Me.GroupBox1.Controls.Add(Me.lblBang_tinh)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(951, 63)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ĐIỀU KIỆN IN BẰNG"
        '
        'cmdPhoi_bang
        '
        Me.cmdPhoi_bang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdPhoi_bang.Items.AddRange(New Object() {"Bằng kỹ sư", "Bằng cử nhân", "Bằng tốt nghiệp đại học", "Bằng tốt nghiệp cao đẳng", "Bằng tốt nghiệp trung cấp", "Bằng tốt nghiệp trung cấp - Bản sao"})
        Me.cmdPhoi_bang.Location = New System.Drawing.Point(625, 22)
        Me.cmdPhoi_bang.Name = "cmdPhoi_bang"
        Me.cmdPhoi_bang.Size = New System.Drawing.Size(320, 24)
        Me.cmdPhoi_bang.TabIndex = 88
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(461, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 21)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Chọn phôi bằng cần In:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFont
        '
        Me.cmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFont.Location = New System.Drawing.Point(340, 22)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(89, 24)
        Me.cmbFont.TabIndex = 88
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(250, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 17)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "Chọn Font"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrint_GCN, Me.cmdPrint, Me.cmdFontFile, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(965, 25)
        Me.ToolStrip.TabIndex = 85
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'grvSinhVienTN
        '
        Me.grvSinhVienTN.AllowUserToAddRows = False
        Me.grvSinhVienTN.AllowUserToDeleteRows = False
        Me.grvSinhVienTN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grvSinhVienTN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grvSinhVienTN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvSinhVienTN.Location = New System.Drawing.Point(2, 188)
        Me.grvSinhVienTN.Name = "grvSinhVienTN"
        Me.grvSinhVienTN.RowHeadersVisible = False
        Me.grvSinhVienTN.Size = New System.Drawing.Size(962, 377)
        Me.grvSinhVienTN.TabIndex = 87
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cmbChonFile1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmdOpen1)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(951, 63)
        Me.GroupBox2.TabIndex = 88
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MỞ FILE EXCEL ĐỂ IN GIẤY CHỨNG NHẬN"
        '
        'cmbChonFile1
        '
        Me.cmbChonFile1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChonFile1.Location = New System.Drawing.Point(99, 22)
        Me.cmbChonFile1.Name = "cmbChonFile1"
        Me.cmbChonFile1.Size = New System.Drawing.Size(107, 24)
        Me.cmbChonFile1.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 24)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Chọn Sheet:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(7, 164)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(100, 20)
        Me.chkAll.TabIndex = 42
        Me.chkAll.Text = "Chọn tất cả"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'chkTienTo
        '
        Me.chkTienTo.AutoSize = True
        Me.chkTienTo.Location = New System.Drawing.Point(684, 164)
        Me.chkTienTo.Name = "chkTienTo"
        Me.chkTienTo.Size = New System.Drawing.Size(233, 20)
        Me.chkTienTo.TabIndex = 89
        Me.chkTienTo.Text = "Thêm tiền tố Mr, Ms trước họ tên"
        Me.chkTienTo.UseVisualStyleBackColor = True
        '
        'cmdOpen1
        '
        Me.cmdOpen1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOpen1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpen1.ForeColor = System.Drawing.Color.Brown
        Me.cmdOpen1.Image = My.Resources.Resources.Folder
        Me.cmdOpen1.Location = New System.Drawing.Point(210, 22)
        Me.cmdOpen1.Name = "cmdOpen1"
        Me.cmdOpen1.Size = New System.Drawing.Size(34, 25)
        Me.cmdOpen1.TabIndex = 37
        '
        'cmdPrint_GCN
        '
        Me.cmdPrint_GCN.Image = My.Resources.Resources.Print
        Me.cmdPrint_GCN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint_GCN.Name = "cmdPrint_GCN"
        Me.cmdPrint_GCN.Size = New System.Drawing.Size(258, 22)
        Me.cmdPrint_GCN.Text = "IN GIẤY CHỨNG NHẬN TỐT NGHIỆP"
        Me.cmdPrint_GCN.ToolTipText = "Cập nhật"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(160, 22)
        Me.cmdPrint.Text = "IN BẰNG THEO PHÔI"
        Me.cmdPrint.ToolTipText = "Cập nhật"
        '
        'cmdFontFile
        '
        Me.cmdFontFile.Image = My.Resources.Resources.ChuyenLop
        Me.cmdFontFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFontFile.Name = "cmdFontFile"
        Me.cmdFontFile.Size = New System.Drawing.Size(111, 22)
        Me.cmdFontFile.Text = "Convert Font"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'cmdOpen
        '
        Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOpen.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpen.ForeColor = System.Drawing.Color.Brown
        Me.cmdOpen.Image = My.Resources.Resources.Folder
        Me.cmdOpen.Location = New System.Drawing.Point(210, 22)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(34, 25)
        Me.cmdOpen.TabIndex = 37
        '
        'frmEDU_InBangChungChi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(965, 566)
        Me.Controls.Add(Me.chkTienTo)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grvSinhVienTN)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.KeyPreview = True
        Me.Name = "frmEDU_InBangChungChi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HỖ TRỢ IN BẰNG VÀ GIẤY CHỨNG NHẬN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grvSinhVienTN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbChonFile As System.Windows.Forms.ComboBox
    Friend WithEvents lblBang_tinh As System.Windows.Forms.Label
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grvSinhVienTN As System.Windows.Forms.DataGridView
    Friend WithEvents cmdFontFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmdPhoi_bang As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint_GCN As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOpen1 As System.Windows.Forms.Button
    Friend WithEvents cmbChonFile1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkTienTo As System.Windows.Forms.CheckBox
End Class
