<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TreeViewLop
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TreeViewLop))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.trvLop = New CalviNo.ESSTreeView.TreeviewStates()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.trvLop)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 508)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DANH SÁCH LỚP"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "He.ico")
        Me.ImageList1.Images.SetKeyName(1, "He_open.ico")
        Me.ImageList1.Images.SetKeyName(2, "Khoa.ico")
        Me.ImageList1.Images.SetKeyName(3, "Khoa_open.ico")
        Me.ImageList1.Images.SetKeyName(4, "Khoa_hoc.ico")
        Me.ImageList1.Images.SetKeyName(5, "Khoa_hoc_open.ico")
        Me.ImageList1.Images.SetKeyName(6, "Chuyen_nganh.ico")
        Me.ImageList1.Images.SetKeyName(7, "Chuyen_nganh_open.ico")
        Me.ImageList1.Images.SetKeyName(8, "Lop.ico")
        '
        'trvLop
        '
        Me.trvLop.CheckBoxes = True
        Me.trvLop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvLop.ImageIndex = 0
        Me.trvLop.Location = New System.Drawing.Point(3, 19)
        Me.trvLop.Name = "trvLop"
        Me.trvLop.SelectedImageIndex = 1
        Me.trvLop.Size = New System.Drawing.Size(251, 486)
        Me.trvLop.StateImageList = Me.ImageList1
        Me.trvLop.TabIndex = 0
        '
        'TreeViewLop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Name = "TreeViewLop"
        Me.Size = New System.Drawing.Size(264, 515)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents trvLop As CalviNo.ESSTreeView.TreeviewStates
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
