Partial Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_XetLenLop_New))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.trvLop = New CalviNo.TreeViewLop()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_TH_CanhBao = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DS_CanhBao_KyXet = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_TKKyXet = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_THCB_TheoKhoa = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_THDS_CanhBao_Ky = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_HocTiep = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint_CanhBao1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_CanhBao3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint_CanhBao2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DimynicColumns = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BXKQ = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BXKQ_CB_HD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BXKQ_TH_HD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_TKPL = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTH_DSCB_2Lan = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSHocTiep_2Lan = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintList = New DevExpress.XtraEditors.DropDownButton()
        Me.cmdZ = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAddQD = New DevExpress.XtraEditors.SimpleButton()
        Me.grcDanhSach_Lan1 = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach_CB1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Chon2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCanh_bao_ky_truoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lueMuc_canh_bao = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colSo_TCHT_Ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTBCHT_Ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMuc_canh_bao_ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_TCHT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_TCTL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTBCTL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colXepHang_Nam_DaoTao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colXep_hang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCanh_bao_hoc_ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCanh_bao_hoc_tap = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCanh_bao_hoi_dong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colXep_loai = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_do = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_do_cac_ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_do_ky_xet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.optAll = New System.Windows.Forms.CheckBox()
        Me.cmdPrint_TongHop = New DevExpress.XtraEditors.SimpleButton()
        Me.chkKy_hien_tai = New System.Windows.Forms.CheckBox()
        Me.chkXetLenLop = New System.Windows.Forms.CheckBox()
        Me.grvExportGrid = New System.Windows.Forms.DataGridView()
        Me.cmdExport_All = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdTieu_chi = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdKQHD = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.cmdSave_KQHD = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExportDS = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdXetKQ = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImport2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveHD = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdLock = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUnlock = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImport1 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSach_Lan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach_CB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueMuc_canh_bao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvExportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbNam_hoc.Location = New System.Drawing.Point(561, 3)
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(101, 23)
        Me.cmbNam_hoc.TabIndex = 119
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(466, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 23)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "Năm học xét:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Items.AddRange(New Object() {"01", "02", "03"})
        Me.cmbHoc_ky.Location = New System.Drawing.Point(428, 3)
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(38, 23)
        Me.cmbHoc_ky.TabIndex = 117
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(342, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 23)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "Học kỳ xét:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trvLop
        '
        Me.trvLop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLop.BackColor = System.Drawing.Color.Transparent
        Me.trvLop.dtLop = Nothing
        Me.trvLop.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.trvLop.Location = New System.Drawing.Point(-1, 4)
        Me.trvLop.Name = "trvLop"
        Me.trvLop.Size = New System.Drawing.Size(224, 495)
        Me.trvLop.TabIndex = 100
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
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_TH_CanhBao), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DS_CanhBao_KyXet), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint2), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_TKKyXet), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_THCB_TheoKhoa), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_THDS_CanhBao_Ky), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_HocTiep), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint_CanhBao1), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_CanhBao3), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint_CanhBao2), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DimynicColumns), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BXKQ), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BXKQ_CB_HD), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BXKQ_TH_HD), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_TKPL)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdPrint_TH_CanhBao
        '
        Me.cmdPrint_TH_CanhBao.Caption = "In tổng hợp danh sách bị cảnh báo đến kỳ xét"
        Me.cmdPrint_TH_CanhBao.Id = 5
        Me.cmdPrint_TH_CanhBao.ImageIndex = 16
        Me.cmdPrint_TH_CanhBao.Name = "cmdPrint_TH_CanhBao"
        Me.cmdPrint_TH_CanhBao.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DS_CanhBao_KyXet
        '
        Me.cmdPrint_DS_CanhBao_KyXet.Caption = "In tổng hợp danh sách bị cảnh báo của kỳ xét"
        Me.cmdPrint_DS_CanhBao_KyXet.Id = 6
        Me.cmdPrint_DS_CanhBao_KyXet.ImageIndex = 16
        Me.cmdPrint_DS_CanhBao_KyXet.Name = "cmdPrint_DS_CanhBao_KyXet"
        Me.cmdPrint_DS_CanhBao_KyXet.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint2
        '
        Me.cmdPrint2.Caption = "Thống kê danh sách xét cảnh báo đến kỳ xét"
        Me.cmdPrint2.Id = 1
        Me.cmdPrint2.ImageIndex = 16
        Me.cmdPrint2.Name = "cmdPrint2"
        Me.cmdPrint2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_TKKyXet
        '
        Me.cmdPrint_TKKyXet.Caption = "Thống kê danh sách xét cảnh báo của kỳ xét"
        Me.cmdPrint_TKKyXet.Id = 7
        Me.cmdPrint_TKKyXet.ImageIndex = 16
        Me.cmdPrint_TKKyXet.Name = "cmdPrint_TKKyXet"
        Me.cmdPrint_TKKyXet.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_THCB_TheoKhoa
        '
        Me.cmdPrint_THCB_TheoKhoa.Caption = "In bảng tổng hợp xét cảnh báo theo Khoa"
        Me.cmdPrint_THCB_TheoKhoa.Id = 8
        Me.cmdPrint_THCB_TheoKhoa.ImageIndex = 16
        Me.cmdPrint_THCB_TheoKhoa.Name = "cmdPrint_THCB_TheoKhoa"
        Me.cmdPrint_THCB_TheoKhoa.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_THDS_CanhBao_Ky
        '
        Me.cmdPrint_THDS_CanhBao_Ky.Caption = "In tổng hợp danh sách bị cảnh báo của kỳ xét (2 mức)"
        Me.cmdPrint_THDS_CanhBao_Ky.Id = 12
        Me.cmdPrint_THDS_CanhBao_Ky.ImageIndex = 16
        Me.cmdPrint_THDS_CanhBao_Ky.Name = "cmdPrint_THDS_CanhBao_Ky"
        Me.cmdPrint_THDS_CanhBao_Ky.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_HocTiep
        '
        Me.cmdPrint_HocTiep.Caption = "In danh sách học được học tiếp"
        Me.cmdPrint_HocTiep.Id = 9
        Me.cmdPrint_HocTiep.ImageIndex = 16
        Me.cmdPrint_HocTiep.Name = "cmdPrint_HocTiep"
        Me.cmdPrint_HocTiep.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnPrint_CanhBao1
        '
        Me.btnPrint_CanhBao1.Caption = "Danh sách sinh viên bị cảnh báo lần đầu"
        Me.btnPrint_CanhBao1.Id = 4
        Me.btnPrint_CanhBao1.ImageIndex = 16
        Me.btnPrint_CanhBao1.Name = "btnPrint_CanhBao1"
        Me.btnPrint_CanhBao1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_CanhBao3
        '
        Me.cmdPrint_CanhBao3.Caption = "Danh sách sinh viên bị cảnh báo 2 lần liên tiếp"
        Me.cmdPrint_CanhBao3.Id = 0
        Me.cmdPrint_CanhBao3.ImageIndex = 16
        Me.cmdPrint_CanhBao3.Name = "cmdPrint_CanhBao3"
        Me.cmdPrint_CanhBao3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnPrint_CanhBao2
        '
        Me.btnPrint_CanhBao2.Caption = "Danh sách sinh viên bị cảnh báo 3 lần liên tiếp"
        Me.btnPrint_CanhBao2.Id = 2
        Me.btnPrint_CanhBao2.ImageIndex = 16
        Me.btnPrint_CanhBao2.Name = "btnPrint_CanhBao2"
        Me.btnPrint_CanhBao2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DimynicColumns
        '
        Me.cmdPrint_DimynicColumns.Caption = "BẢNG KẾT QUẢ XÉT THEO LƯỚI"
        Me.cmdPrint_DimynicColumns.Id = 17
        Me.cmdPrint_DimynicColumns.ImageIndex = 16
        Me.cmdPrint_DimynicColumns.Name = "cmdPrint_DimynicColumns"
        '
        'cmdPrint_BXKQ
        '
        Me.cmdPrint_BXKQ.Caption = "BẢNG XÉT KẾT QUẢ HỌC TẬP"
        Me.cmdPrint_BXKQ.Id = 14
        Me.cmdPrint_BXKQ.ImageIndex = 16
        Me.cmdPrint_BXKQ.Name = "cmdPrint_BXKQ"
        '
        'cmdPrint_BXKQ_CB_HD
        '
        Me.cmdPrint_BXKQ_CB_HD.Caption = "BẢNG XÉT KẾT QUẢ HỌC TẬP - CẢNH BÁO - HỘI ĐỒNG"
        Me.cmdPrint_BXKQ_CB_HD.Id = 15
        Me.cmdPrint_BXKQ_CB_HD.ImageIndex = 16
        Me.cmdPrint_BXKQ_CB_HD.Name = "cmdPrint_BXKQ_CB_HD"
        '
        'cmdPrint_BXKQ_TH_HD
        '
        Me.cmdPrint_BXKQ_TH_HD.Caption = "BẢNG XÉT KẾT QUẢ HỌC TẬP - THÔI HỌC - HỘI ĐỒNG"
        Me.cmdPrint_BXKQ_TH_HD.Id = 16
        Me.cmdPrint_BXKQ_TH_HD.ImageIndex = 16
        Me.cmdPrint_BXKQ_TH_HD.Name = "cmdPrint_BXKQ_TH_HD"
        '
        'cmdPrint_TKPL
        '
        Me.cmdPrint_TKPL.Caption = "THỐNG KÊ XÉT KẾT QUẢ HỌC TẬP"
        Me.cmdPrint_TKPL.Id = 13
        Me.cmdPrint_TKPL.ImageIndex = 16
        Me.cmdPrint_TKPL.Name = "cmdPrint_TKPL"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockWindowTabFont = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_CanhBao3, Me.cmdPrint2, Me.btnPrint_CanhBao2, Me.BarButtonItem2, Me.btnPrint_CanhBao1, Me.cmdPrint_TH_CanhBao, Me.cmdPrint_DS_CanhBao_KyXet, Me.cmdPrint_TKKyXet, Me.cmdPrint_THCB_TheoKhoa, Me.cmdPrint_HocTiep, Me.cmdTH_DSCB_2Lan, Me.cmdPrint_DSHocTiep_2Lan, Me.cmdPrint_THDS_CanhBao_Ky, Me.cmdPrint_TKPL, Me.cmdPrint_BXKQ, Me.cmdPrint_BXKQ_CB_HD, Me.cmdPrint_BXKQ_TH_HD, Me.cmdPrint_DimynicColumns})
        Me.BarManager1.MaxItemId = 18
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1284, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 537)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1284, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 537)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1284, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 537)
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Danh sách cảnh báo lần 1"
        Me.BarButtonItem2.Id = 3
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'cmdTH_DSCB_2Lan
        '
        Me.cmdTH_DSCB_2Lan.Caption = "In tổng hợp danh sách bị cảnh báo đến kỳ xét (2 mức)"
        Me.cmdTH_DSCB_2Lan.Id = 10
        Me.cmdTH_DSCB_2Lan.ImageIndex = 16
        Me.cmdTH_DSCB_2Lan.Name = "cmdTH_DSCB_2Lan"
        Me.cmdTH_DSCB_2Lan.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DSHocTiep_2Lan
        '
        Me.cmdPrint_DSHocTiep_2Lan.Caption = "In danh sách học được học tiếp (2 mức)"
        Me.cmdPrint_DSHocTiep_2Lan.Id = 11
        Me.cmdPrint_DSHocTiep_2Lan.ImageIndex = 16
        Me.cmdPrint_DSHocTiep_2Lan.Name = "cmdPrint_DSHocTiep_2Lan"
        Me.cmdPrint_DSHocTiep_2Lan.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 4
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(1216, 505)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 25)
        Me.cmdClose.TabIndex = 165
        Me.cmdClose.Text = "Thoát"
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Appearance.Options.UseFont = True
        Me.cmdExport.ImageIndex = 6
        Me.cmdExport.ImageList = Me.ImgMain
        Me.cmdExport.Location = New System.Drawing.Point(672, 455)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(210, 30)
        Me.cmdExport.TabIndex = 164
        Me.cmdExport.Text = "Xuât DS bị cảnh báo của kỳ xét"
        '
        'cmdPrintList
        '
        Me.cmdPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintList.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintList.Appearance.Options.UseFont = True
        Me.cmdPrintList.DropDownControl = Me.PopupMenu1
        Me.cmdPrintList.ImageIndex = 16
        Me.cmdPrintList.ImageList = Me.ImgMain
        Me.cmdPrintList.Location = New System.Drawing.Point(502, 505)
        Me.cmdPrintList.Name = "cmdPrintList"
        Me.cmdPrintList.Size = New System.Drawing.Size(115, 25)
        Me.cmdPrintList.TabIndex = 163
        Me.cmdPrintList.Text = "In danh sách"
        '
        'cmdZ
        '
        Me.cmdZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZ.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.Appearance.Options.UseFont = True
        Me.cmdZ.ImageIndex = 15
        Me.cmdZ.ImageList = Me.ImgMain
        Me.cmdZ.Location = New System.Drawing.Point(391, 505)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(105, 25)
        Me.cmdZ.TabIndex = 164
        Me.cmdZ.Text = "Xem KQ xét"
        '
        'cmdAddQD
        '
        Me.cmdAddQD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddQD.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddQD.Appearance.Options.UseFont = True
        Me.cmdAddQD.ImageIndex = 0
        Me.cmdAddQD.ImageList = Me.ImgMain
        Me.cmdAddQD.Location = New System.Drawing.Point(561, 455)
        Me.cmdAddQD.Name = "cmdAddQD"
        Me.cmdAddQD.Size = New System.Drawing.Size(91, 25)
        Me.cmdAddQD.TabIndex = 164
        Me.cmdAddQD.Text = "Nhập QĐ"
        '
        'grcDanhSach_Lan1
        '
        Me.grcDanhSach_Lan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GridLevelNode1.RelationName = "Level1"
        Me.grcDanhSach_Lan1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grcDanhSach_Lan1.Location = New System.Drawing.Point(229, 30)
        Me.grcDanhSach_Lan1.MainView = Me.grvDanhSach_CB1
        Me.grcDanhSach_Lan1.Name = "grcDanhSach_Lan1"
        Me.grcDanhSach_Lan1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lueMuc_canh_bao})
        Me.grcDanhSach_Lan1.Size = New System.Drawing.Size(1052, 469)
        Me.grcDanhSach_Lan1.TabIndex = 170
        Me.grcDanhSach_Lan1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach_CB1})
        '
        'grvDanhSach_CB1
        '
        Me.grvDanhSach_CB1.ColumnPanelRowHeight = 60
        Me.grvDanhSach_CB1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Chon2, Me.colLock, Me.colMa_sv, Me.colHo_ten, Me.colNgay_sinh, Me.colTen_lop, Me.colCanh_bao_ky_truoc, Me.colSo_TCHT_Ky, Me.colTBCHT_Ky, Me.colMuc_canh_bao_ky, Me.colSo_TCHT, Me.colSo_TCTL, Me.colTBCTL, Me.colXepHang_Nam_DaoTao, Me.colXep_hang, Me.colCanh_bao_hoc_ky, Me.colCanh_bao_hoc_tap, Me.colCanh_bao_hoi_dong, Me.colXep_loai, Me.colLy_do, Me.colLy_do_cac_ky, Me.colLy_do_ky_xet})
        Me.grvDanhSach_CB1.DetailHeight = 500
        Me.grvDanhSach_CB1.GridControl = Me.grcDanhSach_Lan1
        Me.grvDanhSach_CB1.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.grvDanhSach_CB1.IndicatorWidth = 40
        Me.grvDanhSach_CB1.Name = "grvDanhSach_CB1"
        Me.grvDanhSach_CB1.OptionsSelection.MultiSelect = True
        Me.grvDanhSach_CB1.OptionsView.ColumnAutoWidth = False
        Me.grvDanhSach_CB1.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach_CB1.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach_CB1.OptionsView.ShowViewCaption = True
        Me.grvDanhSach_CB1.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.grvDanhSach_CB1.ViewCaption = "DANH SÁCH SINH VIÊN CẢNH BÁO LẦN ĐẦU"
        '
        'Chon2
        '
        Me.Chon2.Caption = "Chọn"
        Me.Chon2.FieldName = "Chon"
        Me.Chon2.Name = "Chon2"
        Me.Chon2.Visible = True
        Me.Chon2.VisibleIndex = 0
        Me.Chon2.Width = 42
        '
        'colLock
        '
        Me.colLock.Caption = "Khóa/Mở"
        Me.colLock.FieldName = "Lock"
        Me.colLock.Name = "colLock"
        Me.colLock.Visible = True
        Me.colLock.VisibleIndex = 1
        Me.colLock.Width = 53
        '
        'colMa_sv
        '
        Me.colMa_sv.AppearanceCell.Options.UseTextOptions = True
        Me.colMa_sv.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMa_sv.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colMa_sv.AppearanceHeader.Options.UseTextOptions = True
        Me.colMa_sv.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMa_sv.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colMa_sv.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colMa_sv.Caption = "Mã SV"
        Me.colMa_sv.FieldName = "Ma_sv"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.AllowEdit = False
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 2
        Me.colMa_sv.Width = 82
        '
        'colHo_ten
        '
        Me.colHo_ten.AppearanceHeader.Options.UseTextOptions = True
        Me.colHo_ten.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colHo_ten.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colHo_ten.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.AllowEdit = False
        Me.colHo_ten.OptionsColumn.ReadOnly = True
        Me.colHo_ten.Visible = True
        Me.colHo_ten.VisibleIndex = 3
        Me.colHo_ten.Width = 140
        '
        'colNgay_sinh
        '
        Me.colNgay_sinh.AppearanceHeader.Options.UseTextOptions = True
        Me.colNgay_sinh.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNgay_sinh.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNgay_sinh.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colNgay_sinh.Caption = "Ngày sinh"
        Me.colNgay_sinh.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colNgay_sinh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNgay_sinh.FieldName = "Ngay_sinh"
        Me.colNgay_sinh.Name = "colNgay_sinh"
        Me.colNgay_sinh.OptionsColumn.AllowEdit = False
        Me.colNgay_sinh.OptionsColumn.ReadOnly = True
        Me.colNgay_sinh.Width = 73
        '
        'colTen_lop
        '
        Me.colTen_lop.AppearanceHeader.Options.UseTextOptions = True
        Me.colTen_lop.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTen_lop.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTen_lop.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colTen_lop.Caption = "Lớp"
        Me.colTen_lop.FieldName = "Ten_lop"
        Me.colTen_lop.Name = "colTen_lop"
        Me.colTen_lop.OptionsColumn.AllowEdit = False
        Me.colTen_lop.OptionsColumn.ReadOnly = True
        Me.colTen_lop.Visible = True
        Me.colTen_lop.VisibleIndex = 4
        Me.colTen_lop.Width = 86
        '
        'colCanh_bao_ky_truoc
        '
        Me.colCanh_bao_ky_truoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colCanh_bao_ky_truoc.AppearanceCell.Options.UseBackColor = True
        Me.colCanh_bao_ky_truoc.AppearanceCell.Options.UseTextOptions = True
        Me.colCanh_bao_ky_truoc.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_ky_truoc.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_ky_truoc.AppearanceHeader.Options.UseTextOptions = True
        Me.colCanh_bao_ky_truoc.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_ky_truoc.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_ky_truoc.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCanh_bao_ky_truoc.Caption = "Kết quả học kỳ trước"
        Me.colCanh_bao_ky_truoc.ColumnEdit = Me.lueMuc_canh_bao
        Me.colCanh_bao_ky_truoc.FieldName = "Muc_canh_bao_ky_truoc"
        Me.colCanh_bao_ky_truoc.Name = "colCanh_bao_ky_truoc"
        Me.colCanh_bao_ky_truoc.OptionsColumn.AllowEdit = False
        Me.colCanh_bao_ky_truoc.Visible = True
        Me.colCanh_bao_ky_truoc.VisibleIndex = 5
        Me.colCanh_bao_ky_truoc.Width = 71
        '
        'lueMuc_canh_bao
        '
        Me.lueMuc_canh_bao.AutoHeight = False
        Me.lueMuc_canh_bao.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueMuc_canh_bao.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_canh_bao", 100, "Kết quả trong kỳ")})
        Me.lueMuc_canh_bao.DisplayMember = "Ten_canh_bao"
        Me.lueMuc_canh_bao.Name = "lueMuc_canh_bao"
        Me.lueMuc_canh_bao.NullText = ""
        Me.lueMuc_canh_bao.ValueMember = "Muc_canh_bao"
        '
        'colSo_TCHT_Ky
        '
        Me.colSo_TCHT_Ky.AppearanceCell.Options.UseTextOptions = True
        Me.colSo_TCHT_Ky.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSo_TCHT_Ky.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSo_TCHT_Ky.AppearanceHeader.Options.UseTextOptions = True
        Me.colSo_TCHT_Ky.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSo_TCHT_Ky.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSo_TCHT_Ky.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSo_TCHT_Ky.Caption = "Số tín chỉ học kỳ"
        Me.colSo_TCHT_Ky.FieldName = "So_TCHT_Ky"
        Me.colSo_TCHT_Ky.Name = "colSo_TCHT_Ky"
        Me.colSo_TCHT_Ky.OptionsColumn.AllowEdit = False
        Me.colSo_TCHT_Ky.Visible = True
        Me.colSo_TCHT_Ky.VisibleIndex = 6
        Me.colSo_TCHT_Ky.Width = 49
        '
        'colTBCHT_Ky
        '
        Me.colTBCHT_Ky.AppearanceCell.Options.UseTextOptions = True
        Me.colTBCHT_Ky.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTBCHT_Ky.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTBCHT_Ky.AppearanceHeader.Options.UseTextOptions = True
        Me.colTBCHT_Ky.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTBCHT_Ky.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTBCHT_Ky.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colTBCHT_Ky.Caption = "Điểm TBC HK"
        Me.colTBCHT_Ky.FieldName = "TBCHT_Ky"
        Me.colTBCHT_Ky.Name = "colTBCHT_Ky"
        Me.colTBCHT_Ky.OptionsColumn.AllowEdit = False
        Me.colTBCHT_Ky.Visible = True
        Me.colTBCHT_Ky.VisibleIndex = 7
        Me.colTBCHT_Ky.Width = 48
        '
        'colMuc_canh_bao_ky
        '
        Me.colMuc_canh_bao_ky.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colMuc_canh_bao_ky.AppearanceCell.Options.UseBackColor = True
        Me.colMuc_canh_bao_ky.AppearanceCell.Options.UseTextOptions = True
        Me.colMuc_canh_bao_ky.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMuc_canh_bao_ky.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colMuc_canh_bao_ky.AppearanceHeader.Options.UseTextOptions = True
        Me.colMuc_canh_bao_ky.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMuc_canh_bao_ky.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colMuc_canh_bao_ky.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colMuc_canh_bao_ky.Caption = "Kết quả học kỳ"
        Me.colMuc_canh_bao_ky.ColumnEdit = Me.lueMuc_canh_bao
        Me.colMuc_canh_bao_ky.FieldName = "Muc_canh_bao_ky"
        Me.colMuc_canh_bao_ky.Name = "colMuc_canh_bao_ky"
        Me.colMuc_canh_bao_ky.OptionsColumn.AllowEdit = False
        Me.colMuc_canh_bao_ky.Width = 67
        '
        'colSo_TCHT
        '
        Me.colSo_TCHT.AppearanceCell.Options.UseTextOptions = True
        Me.colSo_TCHT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSo_TCHT.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSo_TCHT.AppearanceHeader.Options.UseTextOptions = True
        Me.colSo_TCHT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSo_TCHT.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSo_TCHT.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSo_TCHT.Caption = "Số tín chỉ học tập"
        Me.colSo_TCHT.FieldName = "So_TCHT"
        Me.colSo_TCHT.Name = "colSo_TCHT"
        Me.colSo_TCHT.OptionsColumn.AllowEdit = False
        Me.colSo_TCHT.Visible = True
        Me.colSo_TCHT.VisibleIndex = 8
        Me.colSo_TCHT.Width = 45
        '
        'colSo_TCTL
        '
        Me.colSo_TCTL.AppearanceCell.Options.UseTextOptions = True
        Me.colSo_TCTL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSo_TCTL.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSo_TCTL.AppearanceHeader.Options.UseTextOptions = True
        Me.colSo_TCTL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSo_TCTL.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSo_TCTL.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colSo_TCTL.Caption = "Số tín chỉ tích lũy"
        Me.colSo_TCTL.FieldName = "So_TCTL"
        Me.colSo_TCTL.Name = "colSo_TCTL"
        Me.colSo_TCTL.OptionsColumn.AllowEdit = False
        Me.colSo_TCTL.Visible = True
        Me.colSo_TCTL.VisibleIndex = 9
        Me.colSo_TCTL.Width = 45
        '
        'colTBCTL
        '
        Me.colTBCTL.AppearanceCell.Options.UseTextOptions = True
        Me.colTBCTL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTBCTL.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTBCTL.AppearanceHeader.Options.UseTextOptions = True
        Me.colTBCTL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTBCTL.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTBCTL.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colTBCTL.Caption = "Điểm TBC tích lũy"
        Me.colTBCTL.FieldName = "TBCTL"
        Me.colTBCTL.Name = "colTBCTL"
        Me.colTBCTL.OptionsColumn.AllowEdit = False
        Me.colTBCTL.Visible = True
        Me.colTBCTL.VisibleIndex = 10
        Me.colTBCTL.Width = 50
        '
        'colXepHang_Nam_DaoTao
        '
        Me.colXepHang_Nam_DaoTao.AppearanceCell.Options.UseTextOptions = True
        Me.colXepHang_Nam_DaoTao.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colXepHang_Nam_DaoTao.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colXepHang_Nam_DaoTao.AppearanceHeader.Options.UseTextOptions = True
        Me.colXepHang_Nam_DaoTao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colXepHang_Nam_DaoTao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colXepHang_Nam_DaoTao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colXepHang_Nam_DaoTao.Caption = "Hạng năm"
        Me.colXepHang_Nam_DaoTao.FieldName = "XepHang_Nam_DaoTao"
        Me.colXepHang_Nam_DaoTao.Name = "colXepHang_Nam_DaoTao"
        Me.colXepHang_Nam_DaoTao.OptionsColumn.AllowEdit = False
        Me.colXepHang_Nam_DaoTao.Visible = True
        Me.colXepHang_Nam_DaoTao.VisibleIndex = 11
        Me.colXepHang_Nam_DaoTao.Width = 45
        '
        'colXep_hang
        '
        Me.colXep_hang.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colXep_hang.AppearanceCell.Options.UseBackColor = True
        Me.colXep_hang.AppearanceCell.Options.UseTextOptions = True
        Me.colXep_hang.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colXep_hang.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colXep_hang.AppearanceHeader.Options.UseTextOptions = True
        Me.colXep_hang.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colXep_hang.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colXep_hang.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colXep_hang.Caption = "Kết quả tích lũy"
        Me.colXep_hang.FieldName = "Xep_hang"
        Me.colXep_hang.Name = "colXep_hang"
        Me.colXep_hang.OptionsColumn.AllowEdit = False
        Me.colXep_hang.Visible = True
        Me.colXep_hang.VisibleIndex = 12
        Me.colXep_hang.Width = 77
        '
        'colCanh_bao_hoc_ky
        '
        Me.colCanh_bao_hoc_ky.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colCanh_bao_hoc_ky.AppearanceCell.Options.UseBackColor = True
        Me.colCanh_bao_hoc_ky.AppearanceCell.Options.UseTextOptions = True
        Me.colCanh_bao_hoc_ky.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_hoc_ky.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_hoc_ky.AppearanceHeader.Options.UseTextOptions = True
        Me.colCanh_bao_hoc_ky.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_hoc_ky.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_hoc_ky.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCanh_bao_hoc_ky.Caption = "Kết quả trong kỳ"
        Me.colCanh_bao_hoc_ky.ColumnEdit = Me.lueMuc_canh_bao
        Me.colCanh_bao_hoc_ky.FieldName = "Lan_canh_bao_ky"
        Me.colCanh_bao_hoc_ky.Name = "colCanh_bao_hoc_ky"
        Me.colCanh_bao_hoc_ky.OptionsColumn.AllowEdit = False
        Me.colCanh_bao_hoc_ky.Visible = True
        Me.colCanh_bao_hoc_ky.VisibleIndex = 13
        Me.colCanh_bao_hoc_ky.Width = 70
        '
        'colCanh_bao_hoc_tap
        '
        Me.colCanh_bao_hoc_tap.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colCanh_bao_hoc_tap.AppearanceCell.Options.UseBackColor = True
        Me.colCanh_bao_hoc_tap.AppearanceCell.Options.UseTextOptions = True
        Me.colCanh_bao_hoc_tap.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_hoc_tap.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_hoc_tap.AppearanceHeader.Options.UseTextOptions = True
        Me.colCanh_bao_hoc_tap.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_hoc_tap.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_hoc_tap.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCanh_bao_hoc_tap.Caption = "Kết quả học tập"
        Me.colCanh_bao_hoc_tap.ColumnEdit = Me.lueMuc_canh_bao
        Me.colCanh_bao_hoc_tap.FieldName = "Lan_canh_bao"
        Me.colCanh_bao_hoc_tap.Name = "colCanh_bao_hoc_tap"
        Me.colCanh_bao_hoc_tap.OptionsColumn.AllowEdit = False
        Me.colCanh_bao_hoc_tap.Visible = True
        Me.colCanh_bao_hoc_tap.VisibleIndex = 14
        Me.colCanh_bao_hoc_tap.Width = 63
        '
        'colCanh_bao_hoi_dong
        '
        Me.colCanh_bao_hoi_dong.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colCanh_bao_hoi_dong.AppearanceCell.Options.UseBackColor = True
        Me.colCanh_bao_hoi_dong.AppearanceCell.Options.UseTextOptions = True
        Me.colCanh_bao_hoi_dong.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_hoi_dong.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_hoi_dong.AppearanceHeader.Options.UseTextOptions = True
        Me.colCanh_bao_hoi_dong.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCanh_bao_hoi_dong.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCanh_bao_hoi_dong.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colCanh_bao_hoi_dong.Caption = "Cảnh báo hội đồng"
        Me.colCanh_bao_hoi_dong.ColumnEdit = Me.lueMuc_canh_bao
        Me.colCanh_bao_hoi_dong.FieldName = "Lan_canh_bao_hd"
        Me.colCanh_bao_hoi_dong.Name = "colCanh_bao_hoi_dong"
        Me.colCanh_bao_hoi_dong.Visible = True
        Me.colCanh_bao_hoi_dong.VisibleIndex = 15
        Me.colCanh_bao_hoi_dong.Width = 59
        '
        'colXep_loai
        '
        Me.colXep_loai.AppearanceCell.Options.UseTextOptions = True
        Me.colXep_loai.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colXep_loai.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colXep_loai.AppearanceHeader.Options.UseTextOptions = True
        Me.colXep_loai.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colXep_loai.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colXep_loai.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colXep_loai.Caption = "Xếp loại (Thang 4)"
        Me.colXep_loai.FieldName = "Xep_loai"
        Me.colXep_loai.Name = "colXep_loai"
        Me.colXep_loai.OptionsColumn.AllowEdit = False
        Me.colXep_loai.Visible = True
        Me.colXep_loai.VisibleIndex = 16
        Me.colXep_loai.Width = 67
        '
        'colLy_do
        '
        Me.colLy_do.Caption = "Lý do cảnh báo"
        Me.colLy_do.FieldName = "Ly_do"
        Me.colLy_do.Name = "colLy_do"
        Me.colLy_do.OptionsColumn.AllowEdit = False
        Me.colLy_do.OptionsColumn.ReadOnly = True
        Me.colLy_do.Width = 188
        '
        'colLy_do_cac_ky
        '
        Me.colLy_do_cac_ky.Caption = "Lý do tổng hợp"
        Me.colLy_do_cac_ky.FieldName = "Ly_do_cac_ky"
        Me.colLy_do_cac_ky.Name = "colLy_do_cac_ky"
        Me.colLy_do_cac_ky.OptionsColumn.AllowEdit = False
        Me.colLy_do_cac_ky.Width = 150
        '
        'colLy_do_ky_xet
        '
        Me.colLy_do_ky_xet.Caption = "Ghi chú"
        Me.colLy_do_ky_xet.FieldName = "Ly_do_ky_xet"
        Me.colLy_do_ky_xet.Name = "colLy_do_ky_xet"
        Me.colLy_do_ky_xet.OptionsColumn.AllowEdit = False
        Me.colLy_do_ky_xet.Width = 200
        '
        'optAll
        '
        Me.optAll.BackColor = System.Drawing.Color.Transparent
        Me.optAll.Location = New System.Drawing.Point(26, 385)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(100, 24)
        Me.optAll.TabIndex = 173
        Me.optAll.Text = "Chọn tất cả "
        Me.optAll.UseVisualStyleBackColor = False
        Me.optAll.Visible = False
        '
        'cmdPrint_TongHop
        '
        Me.cmdPrint_TongHop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_TongHop.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_TongHop.Appearance.Options.UseFont = True
        Me.cmdPrint_TongHop.ImageIndex = 16
        Me.cmdPrint_TongHop.ImageList = Me.ImgMain
        Me.cmdPrint_TongHop.Location = New System.Drawing.Point(505, 505)
        Me.cmdPrint_TongHop.Name = "cmdPrint_TongHop"
        Me.cmdPrint_TongHop.Size = New System.Drawing.Size(112, 25)
        Me.cmdPrint_TongHop.TabIndex = 164
        Me.cmdPrint_TongHop.Text = "In tổng hợp"
        '
        'chkKy_hien_tai
        '
        Me.chkKy_hien_tai.AutoSize = True
        Me.chkKy_hien_tai.BackColor = System.Drawing.Color.Transparent
        Me.chkKy_hien_tai.Checked = True
        Me.chkKy_hien_tai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKy_hien_tai.Location = New System.Drawing.Point(983, 4)
        Me.chkKy_hien_tai.Name = "chkKy_hien_tai"
        Me.chkKy_hien_tai.Size = New System.Drawing.Size(256, 20)
        Me.chkKy_hien_tai.TabIndex = 192
        Me.chkKy_hien_tai.Text = "Hiển thị sinh viên bị cảnh báo của kỳ xét"
        Me.chkKy_hien_tai.UseVisualStyleBackColor = False
        Me.chkKy_hien_tai.Visible = False
        '
        'chkXetLenLop
        '
        Me.chkXetLenLop.AutoSize = True
        Me.chkXetLenLop.BackColor = System.Drawing.Color.Transparent
        Me.chkXetLenLop.Location = New System.Drawing.Point(679, 4)
        Me.chkXetLenLop.Name = "chkXetLenLop"
        Me.chkXetLenLop.Size = New System.Drawing.Size(298, 20)
        Me.chkXetLenLop.TabIndex = 202
        Me.chkXetLenLop.Text = "Chọn để Xét kết quả học tập trước khi thống kê"
        Me.chkXetLenLop.UseVisualStyleBackColor = False
        Me.chkXetLenLop.Visible = False
        '
        'grvExportGrid
        '
        Me.grvExportGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvExportGrid.Location = New System.Drawing.Point(325, 259)
        Me.grvExportGrid.Name = "grvExportGrid"
        Me.grvExportGrid.Size = New System.Drawing.Size(240, 150)
        Me.grvExportGrid.TabIndex = 207
        Me.grvExportGrid.Visible = False
        '
        'cmdExport_All
        '
        Me.cmdExport_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport_All.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport_All.Appearance.Options.UseFont = True
        Me.cmdExport_All.ImageIndex = 6
        Me.cmdExport_All.ImageList = Me.ImgMain
        Me.cmdExport_All.Location = New System.Drawing.Point(459, 455)
        Me.cmdExport_All.Name = "cmdExport_All"
        Me.cmdExport_All.Size = New System.Drawing.Size(207, 30)
        Me.cmdExport_All.TabIndex = 164
        Me.cmdExport_All.Text = "Xuất DS bị cảnh báo đến kỳ xét"
        '
        'cmdTieu_chi
        '
        Me.cmdTieu_chi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTieu_chi.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTieu_chi.Appearance.Options.UseFont = True
        Me.cmdTieu_chi.ImageIndex = 20
        Me.cmdTieu_chi.ImageList = Me.ImgMain
        Me.cmdTieu_chi.Location = New System.Drawing.Point(17, 505)
        Me.cmdTieu_chi.Name = "cmdTieu_chi"
        Me.cmdTieu_chi.Size = New System.Drawing.Size(109, 25)
        Me.cmdTieu_chi.TabIndex = 164
        Me.cmdTieu_chi.Text = "Tiêu chí xét"
        '
        'cmdKQHD
        '
        Me.cmdKQHD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKQHD.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKQHD.Appearance.Options.UseFont = True
        Me.cmdKQHD.ImageIndex = 13
        Me.cmdKQHD.ImageList = Me.ImgMain
        Me.cmdKQHD.Location = New System.Drawing.Point(622, 505)
        Me.cmdKQHD.Name = "cmdKQHD"
        Me.cmdKQHD.Size = New System.Drawing.Size(171, 25)
        Me.cmdKQHD.TabIndex = 164
        Me.cmdKQHD.Text = "Lưu KQ hội đồng từ KQ xét"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.Location = New System.Drawing.Point(250, 4)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(92, 20)
        Me.chkAll.TabIndex = 202
        Me.chkAll.Text = "Chọn tất cả"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'cmdSave_KQHD
        '
        Me.cmdSave_KQHD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_KQHD.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_KQHD.Appearance.Options.UseFont = True
        Me.cmdSave_KQHD.ImageIndex = 10
        Me.cmdSave_KQHD.ImageList = Me.ImgMain
        Me.cmdSave_KQHD.Location = New System.Drawing.Point(983, 505)
        Me.cmdSave_KQHD.Name = "cmdSave_KQHD"
        Me.cmdSave_KQHD.Size = New System.Drawing.Size(125, 25)
        Me.cmdSave_KQHD.TabIndex = 164
        Me.cmdSave_KQHD.Text = "Nhập Quyết định"
        '
        'cmdExportDS
        '
        Me.cmdExportDS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExportDS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportDS.Appearance.Options.UseFont = True
        Me.cmdExportDS.ImageIndex = 6
        Me.cmdExportDS.ImageList = Me.ImgMain
        Me.cmdExportDS.Location = New System.Drawing.Point(1114, 505)
        Me.cmdExportDS.Name = "cmdExportDS"
        Me.cmdExportDS.Size = New System.Drawing.Size(96, 25)
        Me.cmdExportDS.TabIndex = 212
        Me.cmdExportDS.Text = "Xuất Excel"
        '
        'cmdXetKQ
        '
        Me.cmdXetKQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXetKQ.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXetKQ.Appearance.Options.UseFont = True
        Me.cmdXetKQ.ImageIndex = 8
        Me.cmdXetKQ.ImageList = Me.ImgMain
        Me.cmdXetKQ.Location = New System.Drawing.Point(280, 505)
        Me.cmdXetKQ.Name = "cmdXetKQ"
        Me.cmdXetKQ.Size = New System.Drawing.Size(105, 25)
        Me.cmdXetKQ.TabIndex = 164
        Me.cmdXetKQ.Text = "Xét KQHT"
        '
        'cmdImport2
        '
        Me.cmdImport2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImport2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport2.Appearance.Options.UseFont = True
        Me.cmdImport2.ImageIndex = 20
        Me.cmdImport2.Location = New System.Drawing.Point(17, 474)
        Me.cmdImport2.Name = "cmdImport2"
        Me.cmdImport2.Size = New System.Drawing.Size(80, 25)
        Me.cmdImport2.TabIndex = 164
        Me.cmdImport2.Text = "Import KQ"
        '
        'cmdSaveHD
        '
        Me.cmdSaveHD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveHD.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveHD.Appearance.Options.UseFont = True
        Me.cmdSaveHD.ImageIndex = 11
        Me.cmdSaveHD.ImageList = Me.ImgMain
        Me.cmdSaveHD.Location = New System.Drawing.Point(800, 505)
        Me.cmdSaveHD.Name = "cmdSaveHD"
        Me.cmdSaveHD.Size = New System.Drawing.Size(171, 25)
        Me.cmdSaveHD.TabIndex = 164
        Me.cmdSaveHD.Text = "Cập nhật KQ hội đồng"
        '
        'cmdLock
        '
        Me.cmdLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLock.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLock.Appearance.Options.UseFont = True
        Me.cmdLock.Image = My.Resources.Resources.KhoaDuLieu
        Me.cmdLock.ImageIndex = 0
        Me.cmdLock.Location = New System.Drawing.Point(132, 505)
        Me.cmdLock.Name = "cmdLock"
        Me.cmdLock.Size = New System.Drawing.Size(67, 25)
        Me.cmdLock.TabIndex = 164
        Me.cmdLock.Text = "Khóa"
        '
        'cmdUnlock
        '
        Me.cmdUnlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUnlock.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnlock.Appearance.Options.UseFont = True
        Me.cmdUnlock.Image = My.Resources.Resources.KhoaDuLieu
        Me.cmdUnlock.ImageIndex = 0
        Me.cmdUnlock.Location = New System.Drawing.Point(207, 505)
        Me.cmdUnlock.Name = "cmdUnlock"
        Me.cmdUnlock.Size = New System.Drawing.Size(67, 25)
        Me.cmdUnlock.TabIndex = 164
        Me.cmdUnlock.Text = "Mở"
        '
        'cmdImport1
        '
        Me.cmdImport1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImport1.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport1.Appearance.Options.UseFont = True
        Me.cmdImport1.ImageIndex = 20
        Me.cmdImport1.Location = New System.Drawing.Point(103, 474)
        Me.cmdImport1.Name = "cmdImport1"
        Me.cmdImport1.Size = New System.Drawing.Size(80, 25)
        Me.cmdImport1.TabIndex = 164
        Me.cmdImport1.Text = "Import MH"
        '
        'frmEDU_XetLenLop_New
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1284, 537)
        Me.Controls.Add(Me.cmdExportDS)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.chkXetLenLop)
        Me.Controls.Add(Me.trvLop)
        Me.Controls.Add(Me.chkKy_hien_tai)
        Me.Controls.Add(Me.grcDanhSach_Lan1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdAddQD)
        Me.Controls.Add(Me.cmdSave_KQHD)
        Me.Controls.Add(Me.cmdSaveHD)
        Me.Controls.Add(Me.cmdKQHD)
        Me.Controls.Add(Me.cmdImport1)
        Me.Controls.Add(Me.cmdImport2)
        Me.Controls.Add(Me.cmdUnlock)
        Me.Controls.Add(Me.cmdLock)
        Me.Controls.Add(Me.cmdTieu_chi)
        Me.Controls.Add(Me.cmdXetKQ)
        Me.Controls.Add(Me.cmdZ)
        Me.Controls.Add(Me.cmdExport_All)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdPrintList)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.optAll)
        Me.Controls.Add(Me.cmdPrint_TongHop)
        Me.Controls.Add(Me.grvExportGrid)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.KeyPreview = True
        Me.Name = "frmEDU_XetLenLop_New"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chọn tất cả"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSach_Lan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach_CB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueMuc_canh_bao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvExportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
