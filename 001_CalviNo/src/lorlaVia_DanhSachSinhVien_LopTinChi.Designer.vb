<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_DanhSachSinhVien_LopTinChi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_DanhSachSinhVien_LopTinChi))
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_Dem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNoi_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdPrintList = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_DanhSach = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSLTC_Multi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDiemDanh = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DS_TH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT_Chon = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_Chon_BTD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DanhSach_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DS_TH_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT_Chon_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_Chon_BTD_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.trvLopTinChi = New CalviNo.TreeViewLopTinChi()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.optAll = New System.Windows.Forms.CheckBox()
        Me.cmdExport_DSChon = New DevExpress.XtraEditors.SimpleButton()
        Me.process_bar = New System.Windows.Forms.ProgressBar()
        Me.grdDiemMain = New System.Windows.Forms.DataGridView()
        Me.optView_DKDThi = New System.Windows.Forms.CheckBox()
        Me.cmdChuyen_lop = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImport = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdZ = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDiemMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Location = New System.Drawing.Point(272, 28)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(871, 499)
        Me.grcDanhSach.TabIndex = 152
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colTT, Me.colMa_sv, Me.colHo_ten, Me.colHo_Dem, Me.colTen, Me.colNgay_sinh, Me.colTen_lop, Me.colChuyen_nganh, Me.colTen_khoa, Me.colNoi_sinh})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 37
        '
        'colTT
        '
        Me.colTT.AppearanceCell.Options.UseTextOptions = True
        Me.colTT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTT.AppearanceHeader.Options.UseTextOptions = True
        Me.colTT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTT.Caption = "STT"
        Me.colTT.FieldName = "TT"
        Me.colTT.Name = "colTT"
        Me.colTT.Visible = True
        Me.colTT.VisibleIndex = 1
        Me.colTT.Width = 35
        '
        'colMa_sv
        '
        Me.colMa_sv.Caption = "Mã SV"
        Me.colMa_sv.FieldName = "Ma_sv"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 2
        Me.colMa_sv.Width = 74
        '
        'colHo_ten
        '
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.ReadOnly = True
        Me.colHo_ten.Width = 120
        '
        'colHo_Dem
        '
        Me.colHo_Dem.Caption = "Họ đệm"
        Me.colHo_Dem.FieldName = "Ho_Dem"
        Me.colHo_Dem.Name = "colHo_Dem"
        Me.colHo_Dem.Visible = True
        Me.colHo_Dem.VisibleIndex = 3
        Me.colHo_Dem.Width = 110
        '
        'colTen
        '
        Me.colTen.Caption = "Tên"
        Me.colTen.FieldName = "Ten"
        Me.colTen.Name = "colTen"
        Me.colTen.Visible = True
        Me.colTen.VisibleIndex = 4
        Me.colTen.Width = 59
        '
        'colNgay_sinh
        '
        Me.colNgay_sinh.Caption = "Ngày sinh"
        Me.colNgay_sinh.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colNgay_sinh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNgay_sinh.FieldName = "Ngay_sinh"
        Me.colNgay_sinh.Name = "colNgay_sinh"
        Me.colNgay_sinh.OptionsColumn.ReadOnly = True
        Me.colNgay_sinh.Visible = True
        Me.colNgay_sinh.VisibleIndex = 5
        Me.colNgay_sinh.Width = 68
        '
        'colTen_lop
        '
        Me.colTen_lop.Caption = "Lớp"
        Me.colTen_lop.FieldName = "Ten_lop"
        Me.colTen_lop.Name = "colTen_lop"
        Me.colTen_lop.OptionsColumn.ReadOnly = True
        Me.colTen_lop.Visible = True
        Me.colTen_lop.VisibleIndex = 6
        Me.colTen_lop.Width = 82
        '
        'colChuyen_nganh
        '
        Me.colChuyen_nganh.Caption = "Chuyên ngành"
        Me.colChuyen_nganh.FieldName = "Chuyen_nganh"
        Me.colChuyen_nganh.Name = "colChuyen_nganh"
        Me.colChuyen_nganh.Visible = True
        Me.colChuyen_nganh.VisibleIndex = 7
        Me.colChuyen_nganh.Width = 82
        '
        'colTen_khoa
        '
        Me.colTen_khoa.Caption = "Tên khoa"
        Me.colTen_khoa.FieldName = "Ten_khoa"
        Me.colTen_khoa.Name = "colTen_khoa"
        Me.colTen_khoa.Width = 163
        '
        'colNoi_sinh
        '
        Me.colNoi_sinh.Caption = "Nơi sinh"
        Me.colNoi_sinh.FieldName = "Noi_sinh"
        Me.colNoi_sinh.Name = "colNoi_sinh"
        Me.colNoi_sinh.Visible = True
        Me.colNoi_sinh.VisibleIndex = 8
        Me.colNoi_sinh.Width = 101
        '
        'cmdPrintList
        '
        Me.cmdPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintList.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintList.Appearance.Options.UseFont = True
        Me.cmdPrintList.DropDownControl = Me.PopupMenu1
        Me.cmdPrintList.ImageIndex = 16
        Me.cmdPrintList.ImageList = Me.ImgMain
        Me.cmdPrintList.Location = New System.Drawing.Point(435, 532)
        Me.cmdPrintList.Name = "cmdPrintList"
        Me.cmdPrintList.Size = New System.Drawing.Size(135, 29)
        Me.cmdPrintList.TabIndex = 153
        Me.cmdPrintList.Text = "In danh sách"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DanhSach), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSLTC_Multi), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSDiemDanh), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DS_TH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT_Chon), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_Chon_BTD), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DanhSach_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DS_TH_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT_Chon_TL), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_Chon_BTD_TL)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdPrint_DanhSach
        '
        Me.cmdPrint_DanhSach.Caption = "DANH SÁCH LỚP TÍN CHỈ"
        Me.cmdPrint_DanhSach.Id = 0
        Me.cmdPrint_DanhSach.ImageIndex = 16
        Me.cmdPrint_DanhSach.Name = "cmdPrint_DanhSach"
        '
        'cmdPrint_DSLTC_Multi
        '
        Me.cmdPrint_DSLTC_Multi.Caption = "DANH SÁCH LỚP TÍN CHỈ (CHỌN)"
        Me.cmdPrint_DSLTC_Multi.Id = 11
        Me.cmdPrint_DSLTC_Multi.ImageIndex = 16
        Me.cmdPrint_DSLTC_Multi.Name = "cmdPrint_DSLTC_Multi"
        '
        'cmdPrint_DSDiemDanh
        '
        Me.cmdPrint_DSDiemDanh.Caption = "BẢNG ĐIỂM DANH"
        Me.cmdPrint_DSDiemDanh.CausesValidation = True
        Me.cmdPrint_DSDiemDanh.Id = 1
        Me.cmdPrint_DSDiemDanh.ImageIndex = 16
        Me.cmdPrint_DSDiemDanh.Name = "cmdPrint_DSDiemDanh"
        '
        'cmdPrint_DS_TH
        '
        Me.cmdPrint_DS_TH.Caption = "DANH SÁCH NHÓM THỰC HÀNH"
        Me.cmdPrint_DS_TH.Id = 6
        Me.cmdPrint_DS_TH.ImageIndex = 16
        Me.cmdPrint_DS_TH.Name = "cmdPrint_DS_TH"
        Me.cmdPrint_DS_TH.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT
        '
        Me.cmdPrint_KQTT.Caption = "DANH SÁCH KẾT QUẢ THỰC TẬP"
        Me.cmdPrint_KQTT.Id = 3
        Me.cmdPrint_KQTT.ImageIndex = 16
        Me.cmdPrint_KQTT.Name = "cmdPrint_KQTT"
        Me.cmdPrint_KQTT.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT_Chon
        '
        Me.cmdPrint_KQTT_Chon.Caption = "DANH SÁCH KẾT QUẢ THỰC TẬP (CHỌN)"
        Me.cmdPrint_KQTT_Chon.Id = 4
        Me.cmdPrint_KQTT_Chon.ImageIndex = 16
        Me.cmdPrint_KQTT_Chon.Name = "cmdPrint_KQTT_Chon"
        Me.cmdPrint_KQTT_Chon.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_Chon_BTD
        '
        Me.cmdPrint_Chon_BTD.Caption = "BẢNG THEO DÕI KẾT QUẢ HỌC TẬP (CHỌN)"
        Me.cmdPrint_Chon_BTD.Id = 5
        Me.cmdPrint_Chon_BTD.ImageIndex = 16
        Me.cmdPrint_Chon_BTD.Name = "cmdPrint_Chon_BTD"
        Me.cmdPrint_Chon_BTD.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DanhSach_TL
        '
        Me.cmdPrint_DanhSach_TL.Caption = "DANH SÁCH LỚP TÍN CHỈ - KỲ THI PHỤ"
        Me.cmdPrint_DanhSach_TL.Id = 7
        Me.cmdPrint_DanhSach_TL.ImageIndex = 16
        Me.cmdPrint_DanhSach_TL.Name = "cmdPrint_DanhSach_TL"
        Me.cmdPrint_DanhSach_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DS_TH_TL
        '
        Me.cmdPrint_DS_TH_TL.Caption = "DANH SÁCH NHÓM THỰC HÀNH - KỲ THI PHỤ"
        Me.cmdPrint_DS_TH_TL.Id = 8
        Me.cmdPrint_DS_TH_TL.ImageIndex = 16
        Me.cmdPrint_DS_TH_TL.Name = "cmdPrint_DS_TH_TL"
        Me.cmdPrint_DS_TH_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT_Chon_TL
        '
        Me.cmdPrint_KQTT_Chon_TL.Caption = "DANH SÁCH KẾT QUẢ THỰC TẬP - KỲ THI PHỤ (CHỌN)"
        Me.cmdPrint_KQTT_Chon_TL.Id = 9
        Me.cmdPrint_KQTT_Chon_TL.ImageIndex = 16
        Me.cmdPrint_KQTT_Chon_TL.Name = "cmdPrint_KQTT_Chon_TL"
        Me.cmdPrint_KQTT_Chon_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_Chon_BTD_TL
        '
        Me.cmdPrint_Chon_BTD_TL.Caption = "BẢNG THEO DÕI KẾT QUẢ HỌC TẬP - KỲ THI PHỤ (CHỌN)"
        Me.cmdPrint_Chon_BTD_TL.Id = 10
        Me.cmdPrint_Chon_BTD_TL.ImageIndex = 16
        Me.cmdPrint_Chon_BTD_TL.Name = "cmdPrint_Chon_BTD_TL"
        Me.cmdPrint_Chon_BTD_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarManager1
        '
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("PopupMenu", New System.Guid("e259ec3f-8673-4306-bb4f-94322df1890e"))})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_DanhSach, Me.cmdPrint_DSDiemDanh, Me.BarButtonItem1, Me.cmdPrint_KQTT, Me.cmdPrint_KQTT_Chon, Me.cmdPrint_Chon_BTD, Me.cmdPrint_DS_TH, Me.cmdPrint_DanhSach_TL, Me.cmdPrint_DS_TH_TL, Me.cmdPrint_KQTT_Chon_TL, Me.cmdPrint_Chon_BTD_TL, Me.cmdPrint_DSLTC_Multi})
        Me.BarManager1.MaxItemId = 12
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1145, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 566)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1145, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 566)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1145, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 566)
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
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 2
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Appearance.Options.UseFont = True
        Me.cmdExport.ImageIndex = 6
        Me.cmdExport.ImageList = Me.ImgMain
        Me.cmdExport.Location = New System.Drawing.Point(951, 532)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(100, 29)
        Me.cmdExport.TabIndex = 158
        Me.cmdExport.Text = "Xuất Excel"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(1057, 532)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(83, 29)
        Me.cmdClose.TabIndex = 158
        Me.cmdClose.Text = "Thoát"
        '
        'trvLopTinChi
        '
        Me.trvLopTinChi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLopTinChi.BackColor = System.Drawing.Color.Transparent
        Me.trvLopTinChi.dsID_lop_tc = ""
        Me.trvLopTinChi.dsID_lop_tc_checked = ""
        Me.trvLopTinChi.dsID_mon_checked = ""
        Me.trvLopTinChi.dsID_mon_tc_checked = ""
        Me.trvLopTinChi.dsTen_lop_tc_checked = ""
        Me.trvLopTinChi.dsTen_mon_checked = ""
        Me.trvLopTinChi.dtLopTC_Chon = Nothing
        Me.trvLopTinChi.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.trvLopTinChi.ID_khoa = 0
        Me.trvLopTinChi.ID_lop_tc = 0
        Me.trvLopTinChi.ID_mon = 0
        Me.trvLopTinChi.ID_mon_tc = 0
        Me.trvLopTinChi.ID_mon_tc_thi = 0
        Me.trvLopTinChi.Khoa_hoc = 0
        Me.trvLopTinChi.Ky_dang_ky = 0
        Me.trvLopTinChi.Ky_hieu = ""
        Me.trvLopTinChi.Ky_phu = False
        Me.trvLopTinChi.Location = New System.Drawing.Point(1, -4)
        Me.trvLopTinChi.Mon_chung_chi = False
        Me.trvLopTinChi.Mon_thuc_hanh = False
        Me.trvLopTinChi.Mon_tot_nghiep = False
        Me.trvLopTinChi.Name = "trvLopTinChi"
        Me.trvLopTinChi.Size = New System.Drawing.Size(265, 531)
        Me.trvLopTinChi.So_tin_chi = 0
        Me.trvLopTinChi.TabIndex = 168
        Me.trvLopTinChi.Ten_he = ""
        Me.trvLopTinChi.Ten_khoa = ""
        Me.trvLopTinChi.Ten_lop_tc = ""
        Me.trvLopTinChi.Ten_mon = ""
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Appearance.Options.UseFont = True
        Me.cmdDelete.ImageIndex = 4
        Me.cmdDelete.ImageList = Me.ImgMain
        Me.cmdDelete.Location = New System.Drawing.Point(694, 532)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(115, 29)
        Me.cmdDelete.TabIndex = 158
        Me.cmdDelete.Text = "Xóa đăng ký"
        '
        'optAll
        '
        Me.optAll.BackColor = System.Drawing.Color.Transparent
        Me.optAll.Location = New System.Drawing.Point(263, 4)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(103, 21)
        Me.optAll.TabIndex = 180
        Me.optAll.Text = "Chọn tất cả"
        Me.optAll.UseVisualStyleBackColor = False
        '
        'cmdExport_DSChon
        '
        Me.cmdExport_DSChon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport_DSChon.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport_DSChon.Appearance.Options.UseFont = True
        Me.cmdExport_DSChon.ImageIndex = 6
        Me.cmdExport_DSChon.ImageList = Me.ImgMain
        Me.cmdExport_DSChon.Location = New System.Drawing.Point(815, 532)
        Me.cmdExport_DSChon.Name = "cmdExport_DSChon"
        Me.cmdExport_DSChon.Size = New System.Drawing.Size(130, 29)
        Me.cmdExport_DSChon.TabIndex = 158
        Me.cmdExport_DSChon.Text = "Xuất Excel (Chọn)"
        '
        'process_bar
        '
        Me.process_bar.Location = New System.Drawing.Point(577, 1)
        Me.process_bar.Name = "process_bar"
        Me.process_bar.Size = New System.Drawing.Size(336, 23)
        Me.process_bar.TabIndex = 287
        Me.process_bar.Visible = False
        '
        'grdDiemMain
        '
        Me.grdDiemMain.AllowUserToAddRows = False
        Me.grdDiemMain.AllowUserToDeleteRows = False
        Me.grdDiemMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDiemMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDiemMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDiemMain.Location = New System.Drawing.Point(323, 270)
        Me.grdDiemMain.Name = "grdDiemMain"
        Me.grdDiemMain.RowHeadersVisible = False
        Me.grdDiemMain.Size = New System.Drawing.Size(470, 245)
        Me.grdDiemMain.TabIndex = 288
        Me.grdDiemMain.Visible = False
        '
        'optView_DKDThi
        '
        Me.optView_DKDThi.AutoSize = True
        Me.optView_DKDThi.BackColor = System.Drawing.Color.Transparent
        Me.optView_DKDThi.Checked = True
        Me.optView_DKDThi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optView_DKDThi.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optView_DKDThi.Location = New System.Drawing.Point(372, 5)
        Me.optView_DKDThi.Name = "optView_DKDThi"
        Me.optView_DKDThi.Size = New System.Drawing.Size(199, 19)
        Me.optView_DKDThi.TabIndex = 293
        Me.optView_DKDThi.Text = "Hiển thị SV không đủ ĐK dự thi"
        Me.optView_DKDThi.UseVisualStyleBackColor = False
        '
        'cmdChuyen_lop
        '
        Me.cmdChuyen_lop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChuyen_lop.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChuyen_lop.Appearance.Options.UseFont = True
        Me.cmdChuyen_lop.ImageIndex = 13
        Me.cmdChuyen_lop.ImageList = Me.ImgMain
        Me.cmdChuyen_lop.Location = New System.Drawing.Point(573, 532)
        Me.cmdChuyen_lop.Name = "cmdChuyen_lop"
        Me.cmdChuyen_lop.Size = New System.Drawing.Size(115, 29)
        Me.cmdChuyen_lop.TabIndex = 158
        Me.cmdChuyen_lop.Text = "Chuyển lớp TC"
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.Appearance.Options.UseFont = True
        Me.cmdImport.ImageIndex = 3
        Me.cmdImport.ImageList = Me.ImgMain
        Me.cmdImport.Location = New System.Drawing.Point(254, 532)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(175, 29)
        Me.cmdImport.TabIndex = 299
        Me.cmdImport.Text = "Nhập danh sách từ Excel"
        Me.cmdImport.Visible = False
        '
        'cmdZ
        '
        Me.cmdZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZ.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.Appearance.Options.UseFont = True
        Me.cmdZ.ImageIndex = 19
        Me.cmdZ.ImageList = Me.ImgMain
        Me.cmdZ.Location = New System.Drawing.Point(118, 532)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(130, 29)
        Me.cmdZ.TabIndex = 304
        Me.cmdZ.Text = "Tra soát đăng ký"
        '
        'lorlaVia_DanhSachSinhVien_LopTinChi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1145, 566)
        Me.Controls.Add(Me.cmdZ)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.optView_DKDThi)
        Me.Controls.Add(Me.process_bar)
        Me.Controls.Add(Me.optAll)
        Me.Controls.Add(Me.trvLopTinChi)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdChuyen_lop)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdExport_DSChon)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdPrintList)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.grdDiemMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "lorlaVia_DanhSachSinhVien_LopTinChi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DANH SACH SINH VIEN LOP TIN CHI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDiemMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNoi_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_DanhSach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdPrint_DSDiemDanh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colChuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint_KQTT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents trvLopTinChi As TreeViewLopTinChi
    Friend WithEvents cmdPrint_KQTT_Chon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_Chon_BTD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optAll As System.Windows.Forms.CheckBox
    Friend WithEvents colTT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdExport_DSChon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents process_bar As System.Windows.Forms.ProgressBar
    Friend WithEvents grdDiemMain As System.Windows.Forms.DataGridView
    Friend WithEvents optView_DKDThi As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint_DS_TH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DanhSach_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DS_TH_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQTT_Chon_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_Chon_BTD_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colHo_Dem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdChuyen_lop As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DSLTC_Multi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdZ As DevExpress.XtraEditors.SimpleButton
End Class
