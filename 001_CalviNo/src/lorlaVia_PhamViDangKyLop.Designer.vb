<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_PhamViDangKyLop
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_PhamViDangKyLop))
        Me.trvLop = New CalviNo.TreeViewLop()
        Me.optAll1 = New System.Windows.Forms.CheckBox()
        Me.optAll2 = New System.Windows.Forms.CheckBox()
        Me.optShowHP = New System.Windows.Forms.CheckBox()
        Me.optKhoa = New System.Windows.Forms.RadioButton()
        Me.optTruong = New System.Windows.Forms.RadioButton()
        Me.EssToolBarTC1 = New CalviNo.ESSToolBarTC()
        Me.EssToolBar1 = New CalviNo.ESSToolBar()
        Me.grcHocPhan = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhan = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu_lop_tc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_he = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_chuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKhoa_hoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcHocPhanChon = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhanChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu_lop_tc1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grcHocPhan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcHocPhanChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhanChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'trvLop
        '
        Me.trvLop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLop.BackColor = System.Drawing.Color.Transparent
        Me.trvLop.dtLop = Nothing
        Me.trvLop.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.trvLop.Location = New System.Drawing.Point(0, 1)
        Me.trvLop.Name = "trvLop"
        Me.trvLop.Size = New System.Drawing.Size(260, 610)
        Me.trvLop.TabIndex = 10
        '
        'optAll1
        '
        Me.optAll1.AutoSize = True
        Me.optAll1.BackColor = System.Drawing.Color.Transparent
        Me.optAll1.Location = New System.Drawing.Point(268, 79)
        Me.optAll1.Name = "optAll1"
        Me.optAll1.Size = New System.Drawing.Size(100, 20)
        Me.optAll1.TabIndex = 107
        Me.optAll1.Text = "Chọn tất cả"
        Me.optAll1.UseVisualStyleBackColor = False
        '
        'optAll2
        '
        Me.optAll2.AutoSize = True
        Me.optAll2.BackColor = System.Drawing.Color.Transparent
        Me.optAll2.Location = New System.Drawing.Point(271, 372)
        Me.optAll2.Name = "optAll2"
        Me.optAll2.Size = New System.Drawing.Size(100, 20)
        Me.optAll2.TabIndex = 108
        Me.optAll2.Text = "Chọn tất cả"
        Me.optAll2.UseVisualStyleBackColor = False
        '
        'optShowHP
        '
        Me.optShowHP.AutoSize = True
        Me.optShowHP.BackColor = System.Drawing.Color.Transparent
        Me.optShowHP.Location = New System.Drawing.Point(914, 79)
        Me.optShowHP.Name = "optShowHP"
        Me.optShowHP.Size = New System.Drawing.Size(161, 20)
        Me.optShowHP.TabIndex = 109
        Me.optShowHP.Text = "Chỉ hiện thị học phần"
        Me.optShowHP.UseVisualStyleBackColor = False
        '
        'optKhoa
        '
        Me.optKhoa.AutoSize = True
        Me.optKhoa.BackColor = System.Drawing.Color.Transparent
        Me.optKhoa.Location = New System.Drawing.Point(545, 79)
        Me.optKhoa.Name = "optKhoa"
        Me.optKhoa.Size = New System.Drawing.Size(157, 20)
        Me.optKhoa.TabIndex = 203
        Me.optKhoa.Text = "Khoa, chuyên ngành"
        Me.optKhoa.UseVisualStyleBackColor = True
        '
        'optTruong
        '
        Me.optTruong.AutoSize = True
        Me.optTruong.BackColor = System.Drawing.Color.Transparent
        Me.optTruong.Checked = True
        Me.optTruong.Location = New System.Drawing.Point(392, 79)
        Me.optTruong.Name = "optTruong"
        Me.optTruong.Size = New System.Drawing.Size(147, 20)
        Me.optTruong.TabIndex = 202
        Me.optTruong.TabStop = True
        Me.optTruong.Text = "Chung toàn trường"
        Me.optTruong.UseVisualStyleBackColor = True
        '
        'EssToolBarTC1
        '
        Me.EssToolBarTC1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EssToolBarTC1.BackColor = System.Drawing.Color.Transparent
        Me.EssToolBarTC1.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssToolBarTC1.Location = New System.Drawing.Point(260, 1)
        Me.EssToolBarTC1.Name = "EssToolBarTC1"
        Me.EssToolBarTC1.Size = New System.Drawing.Size(818, 33)
        Me.EssToolBarTC1.TabIndex = 215
        '
        'EssToolBar1
        '
        Me.EssToolBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EssToolBar1.BackColor = System.Drawing.Color.Transparent
        Me.EssToolBar1.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssToolBar1.Location = New System.Drawing.Point(260, 40)
        Me.EssToolBar1.Name = "EssToolBar1"
        Me.EssToolBar1.Size = New System.Drawing.Size(818, 33)
        Me.EssToolBar1.TabIndex = 216
        '
        'grcHocPhan
        '
        Me.grcHocPhan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcHocPhan.Location = New System.Drawing.Point(260, 103)
        Me.grcHocPhan.MainView = Me.grvHocPhan
        Me.grcHocPhan.Name = "grcHocPhan"
        Me.grcHocPhan.Size = New System.Drawing.Size(816, 264)
        Me.grcHocPhan.TabIndex = 217
        Me.grcHocPhan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhan})
        '
        'grvHocPhan
        '
        Me.grvHocPhan.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colKy_hieu_lop_tc, Me.colKy_hieu, Me.colTen_mon, Me.colSo_hoc_trinh, Me.colID_he, Me.colID_khoa, Me.colID_nganh, Me.colID_chuyen_nganh, Me.colKhoa_hoc})
        Me.grvHocPhan.GridControl = Me.grcHocPhan
        Me.grvHocPhan.Name = "grvHocPhan"
        Me.grvHocPhan.OptionsSelection.MultiSelect = True
        Me.grvHocPhan.OptionsView.ShowAutoFilterRow = True
        Me.grvHocPhan.OptionsView.ShowGroupPanel = False
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 66
        '
        'colKy_hieu_lop_tc
        '
        Me.colKy_hieu_lop_tc.Caption = "Lớp sinh hoạt tín chỉ"
        Me.colKy_hieu_lop_tc.FieldName = "Ky_hieu_lop_tc"
        Me.colKy_hieu_lop_tc.Name = "colKy_hieu_lop_tc"
        Me.colKy_hieu_lop_tc.Visible = True
        Me.colKy_hieu_lop_tc.VisibleIndex = 1
        Me.colKy_hieu_lop_tc.Width = 160
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Mã HP"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 2
        Me.colKy_hieu.Width = 112
        '
        'colTen_mon
        '
        Me.colTen_mon.Caption = "Tên học phần"
        Me.colTen_mon.FieldName = "Ten_mon"
        Me.colTen_mon.Name = "colTen_mon"
        Me.colTen_mon.Visible = True
        Me.colTen_mon.VisibleIndex = 3
        Me.colTen_mon.Width = 371
        '
        'colSo_hoc_trinh
        '
        Me.colSo_hoc_trinh.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh.Name = "colSo_hoc_trinh"
        Me.colSo_hoc_trinh.Visible = True
        Me.colSo_hoc_trinh.VisibleIndex = 4
        Me.colSo_hoc_trinh.Width = 70
        '
        'colID_he
        '
        Me.colID_he.Caption = "ID_he"
        Me.colID_he.FieldName = "ID_he"
        Me.colID_he.Name = "colID_he"
        Me.colID_he.Width = 46
        '
        'colID_khoa
        '
        Me.colID_khoa.Caption = "ID_khoa"
        Me.colID_khoa.FieldName = "ID_khoa"
        Me.colID_khoa.Name = "colID_khoa"
        Me.colID_khoa.Width = 67
        '
        'colID_nganh
        '
        Me.colID_nganh.Caption = "ID_nganh"
        Me.colID_nganh.FieldName = "Con_trong"
        Me.colID_nganh.Name = "colID_nganh"
        Me.colID_nganh.Width = 50
        '
        'colID_chuyen_nganh
        '
        Me.colID_chuyen_nganh.Caption = "ID_chuyen_nganh"
        Me.colID_chuyen_nganh.FieldName = "ID_chuyen_nganh"
        Me.colID_chuyen_nganh.Name = "colID_chuyen_nganh"
        '
        'colKhoa_hoc
        '
        Me.colKhoa_hoc.Caption = "Khoa_hoc"
        Me.colKhoa_hoc.FieldName = "Khoa_hoc"
        Me.colKhoa_hoc.Name = "colKhoa_hoc"
        Me.colKhoa_hoc.Width = 41
        '
        'grcHocPhanChon
        '
        Me.grcHocPhanChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcHocPhanChon.Location = New System.Drawing.Point(260, 399)
        Me.grcHocPhanChon.MainView = Me.grvHocPhanChon
        Me.grcHocPhanChon.Name = "grcHocPhanChon"
        Me.grcHocPhanChon.Size = New System.Drawing.Size(816, 208)
        Me.grcHocPhanChon.TabIndex = 218
        Me.grcHocPhanChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhanChon})
        '
        'grvHocPhanChon
        '
        Me.grvHocPhanChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon1, Me.colKy_hieu_lop_tc1, Me.colKy_hieu1, Me.colTen_mon1, Me.colSo_hoc_trinh1, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11})
        Me.grvHocPhanChon.GridControl = Me.grcHocPhanChon
        Me.grvHocPhanChon.Name = "grvHocPhanChon"
        Me.grvHocPhanChon.OptionsSelection.MultiSelect = True
        Me.grvHocPhanChon.OptionsView.ShowAutoFilterRow = True
        Me.grvHocPhanChon.OptionsView.ShowGroupPanel = False
        '
        'colChon1
        '
        Me.colChon1.Caption = "Chọn"
        Me.colChon1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon1.FieldName = "Chon"
        Me.colChon1.Name = "colChon1"
        Me.colChon1.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        Me.colChon1.Visible = True
        Me.colChon1.VisibleIndex = 0
        Me.colChon1.Width = 53
        '
        'colKy_hieu_lop_tc1
        '
        Me.colKy_hieu_lop_tc1.Caption = "Lớp sinh hoạt tín chỉ"
        Me.colKy_hieu_lop_tc1.FieldName = "Ky_hieu_lop_tc"
        Me.colKy_hieu_lop_tc1.Name = "colKy_hieu_lop_tc1"
        Me.colKy_hieu_lop_tc1.Visible = True
        Me.colKy_hieu_lop_tc1.VisibleIndex = 1
        Me.colKy_hieu_lop_tc1.Width = 176
        '
        'colKy_hieu1
        '
        Me.colKy_hieu1.Caption = "Mã HP"
        Me.colKy_hieu1.FieldName = "Ky_hieu"
        Me.colKy_hieu1.Name = "colKy_hieu1"
        Me.colKy_hieu1.Visible = True
        Me.colKy_hieu1.VisibleIndex = 2
        Me.colKy_hieu1.Width = 120
        '
        'colTen_mon1
        '
        Me.colTen_mon1.Caption = "Tên học phần"
        Me.colTen_mon1.FieldName = "Ten_mon"
        Me.colTen_mon1.Name = "colTen_mon1"
        Me.colTen_mon1.Visible = True
        Me.colTen_mon1.VisibleIndex = 3
        Me.colTen_mon1.Width = 371
        '
        'colSo_hoc_trinh1
        '
        Me.colSo_hoc_trinh1.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh1.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh1.Name = "colSo_hoc_trinh1"
        Me.colSo_hoc_trinh1.Visible = True
        Me.colSo_hoc_trinh1.VisibleIndex = 4
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "ID_he"
        Me.GridColumn7.FieldName = "ID_he"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Width = 46
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ID_khoa"
        Me.GridColumn8.FieldName = "ID_khoa"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Width = 67
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "ID_nganh"
        Me.GridColumn9.FieldName = "Con_trong"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Width = 50
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "ID_chuyen_nganh"
        Me.GridColumn10.FieldName = "ID_chuyen_nganh"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Khoa_hoc"
        Me.GridColumn11.FieldName = "Khoa_hoc"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Width = 41
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.ImageIndex = 4
        Me.cmdRemove.ImageList = Me.ImgMain
        Me.cmdRemove.Location = New System.Drawing.Point(995, 370)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 25)
        Me.cmdRemove.TabIndex = 219
        Me.cmdRemove.Text = "Hủy"
        '
        'ImgMain
        '
        Me.ImgMain.ImageStream = CType(resources.GetObject("ImgMain.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImgMain.Images.SetKeyName(0, "Add.png")
        Me.ImgMain.Images.SetKeyName(1, "Back.png")
        Me.ImgMain.Images.SetKeyName(2, "Bar Chart.png")
        Me.ImgMain.Images.SetKeyName(3, "Comment.png")
        Me.ImgMain.Images.SetKeyName(4, "Delete.png")
        Me.ImgMain.Images.SetKeyName(5, "Email.png")
        Me.ImgMain.Images.SetKeyName(6, "excel.ico")
        Me.ImgMain.Images.SetKeyName(7, "Exit.png")
        Me.ImgMain.Images.SetKeyName(8, "Info.png")
        Me.ImgMain.Images.SetKeyName(9, "Line Chart.png")
        Me.ImgMain.Images.SetKeyName(10, "Load.png")
        Me.ImgMain.Images.SetKeyName(11, "Loading.png")
        Me.ImgMain.Images.SetKeyName(12, "Modify.png")
        Me.ImgMain.Images.SetKeyName(13, "Next.png")
        Me.ImgMain.Images.SetKeyName(14, "Picture.png")
        Me.ImgMain.Images.SetKeyName(15, "Pie Chart.png")
        Me.ImgMain.Images.SetKeyName(16, "Print.png")
        Me.ImgMain.Images.SetKeyName(17, "Profile.png")
        Me.ImgMain.Images.SetKeyName(18, "Save.png")
        Me.ImgMain.Images.SetKeyName(19, "Search.png")
        Me.ImgMain.Images.SetKeyName(20, "Warning.png")
        Me.ImgMain.Images.SetKeyName(21, "word.ico")
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.ImageList = Me.ImgMain
        Me.cmdAdd.Location = New System.Drawing.Point(907, 370)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 25)
        Me.cmdAdd.TabIndex = 220
        Me.cmdAdd.Text = "Thêm"
        '
        'lorlaVia_PhamViDangKyLop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1078, 611)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.grcHocPhanChon)
        Me.Controls.Add(Me.grcHocPhan)
        Me.Controls.Add(Me.EssToolBar1)
        Me.Controls.Add(Me.EssToolBarTC1)
        Me.Controls.Add(Me.optKhoa)
        Me.Controls.Add(Me.optTruong)
        Me.Controls.Add(Me.optAll2)
        Me.Controls.Add(Me.trvLop)
        Me.Controls.Add(Me.optShowHP)
        Me.Controls.Add(Me.optAll1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "lorlaVia_PhamViDangKyLop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PHẠM VI ĐĂNG KÝ LỚP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcHocPhan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcHocPhanChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhanChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trvLop As TreeViewLop
    Friend WithEvents optAll1 As System.Windows.Forms.CheckBox
    Friend WithEvents optAll2 As System.Windows.Forms.CheckBox
    Friend WithEvents optShowHP As System.Windows.Forms.CheckBox
    Friend WithEvents optKhoa As System.Windows.Forms.RadioButton
    Friend WithEvents optTruong As System.Windows.Forms.RadioButton
    Friend WithEvents EssToolBarTC1 As ESSToolBarTC
    Friend WithEvents EssToolBar1 As ESSToolBar
    Friend WithEvents grcHocPhan As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhan As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu_lop_tc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_he As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKhoa_hoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_chuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcHocPhanChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhanChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu_lop_tc1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
End Class
