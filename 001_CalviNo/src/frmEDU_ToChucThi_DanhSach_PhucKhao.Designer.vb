<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_ToChucThi_DanhSach_PhucKhao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_ToChucThi_DanhSach_PhucKhao))
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.grcDanhSachThi = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachThi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten_Group = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDot_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLan_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNhom_tiet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGio_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoan_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_bao_danh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTui_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_phach = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdPrint_DSThi1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSThi2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_RapPhach = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_RapPhach1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_All_DSThi1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_All_DSThi2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_RapPhach_All = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_RapPhach1_All = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.cmdAdd_SV = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdRemove_SV = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAdd_SBD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdRemove_SVDK = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_AllDSThi2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdUpdate_SBD = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdUpdate_GhiChu = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdEdit_TT_PhongThi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSThi1_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_All_DSThi1_TL = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDT_CND = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDT_CND_All = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSPT_CND = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSPT_CND_All = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDT_TN = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDT_TN_All = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDT_TA = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSDT_TA_All = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_M1_Ngat = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_M2_All = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExport = New DevExpress.XtraEditors.SimpleButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLan_cap = New System.Windows.Forms.Label()
        Me.grdDanhSach = New System.Windows.Forms.DataGridView()
        Me.optKy_Phu = New System.Windows.Forms.CheckBox()
        Me.cmbKy_dang_ky = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdLock = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUnLock = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.chkView_Trung = New System.Windows.Forms.CheckBox()
        Me.chkView_Mon = New System.Windows.Forms.CheckBox()
        Me.cmdView_Thi = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint_DS = New DevExpress.XtraEditors.SimpleButton()
        Me.colSo_ngay_con_PK = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.grcDanhSachThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.Location = New System.Drawing.Point(23, 5)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(92, 20)
        Me.chkAll.TabIndex = 58
        Me.chkAll.Text = "Chọn tất cả"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'grcDanhSachThi
        '
        Me.grcDanhSachThi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThi.Location = New System.Drawing.Point(12, 32)
        Me.grcDanhSachThi.MainView = Me.grvDanhSachThi
        Me.grcDanhSachThi.Name = "grcDanhSachThi"
        Me.grcDanhSachThi.Size = New System.Drawing.Size(1162, 493)
        Me.grcDanhSachThi.TabIndex = 151
        Me.grcDanhSachThi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThi})
        '
        'grvDanhSachThi
        '
        Me.grvDanhSachThi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colHo_ten_Group, Me.colMa_sv, Me.colHo_ten, Me.colKy_hieu, Me.colTen_mon, Me.colDot_thi, Me.colLan_thi, Me.colNgay_thi, Me.colCa, Me.colNhom_tiet, Me.colGio_thi, Me.colHoan_thi, Me.colSo_bao_danh, Me.colTui_so, Me.colSo_phach, Me.colSo_ngay_con_PK})
        Me.grvDanhSachThi.GridControl = Me.grcDanhSachThi
        Me.grvDanhSachThi.GroupCount = 1
        Me.grvDanhSachThi.Name = "grvDanhSachThi"
        Me.grvDanhSachThi.OptionsSelection.MultiSelect = True
        Me.grvDanhSachThi.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThi.OptionsView.ShowChildrenInGroupPanel = True
        Me.grvDanhSachThi.OptionsView.ShowGroupedColumns = True
        Me.grvDanhSachThi.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThi.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colHo_ten_Group, DevExpress.Data.ColumnSortOrder.Ascending)})
        Me.grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 51
        '
        'colHo_ten_Group
        '
        Me.colHo_ten_Group.Caption = "Sinh Viên"
        Me.colHo_ten_Group.FieldName = "Ho_ten_Group"
        Me.colHo_ten_Group.Name = "colHo_ten_Group"
        Me.colHo_ten_Group.Width = 80
        '
        'colMa_sv
        '
        Me.colMa_sv.Caption = "Mã SV"
        Me.colMa_sv.FieldName = "Ma_sv"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 1
        Me.colMa_sv.Width = 96
        '
        'colHo_ten
        '
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.ReadOnly = True
        Me.colHo_ten.Visible = True
        Me.colHo_ten.VisibleIndex = 2
        Me.colHo_ten.Width = 144
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Ký hiệu"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 3
        Me.colKy_hieu.Width = 90
        '
        'colTen_mon
        '
        Me.colTen_mon.Caption = "Tên môn"
        Me.colTen_mon.FieldName = "Ten_mon"
        Me.colTen_mon.Name = "colTen_mon"
        Me.colTen_mon.OptionsColumn.ReadOnly = True
        Me.colTen_mon.Visible = True
        Me.colTen_mon.VisibleIndex = 4
        Me.colTen_mon.Width = 254
        '
        'colDot_thi
        '
        Me.colDot_thi.Caption = "Đợt"
        Me.colDot_thi.FieldName = "Dot_thi"
        Me.colDot_thi.Name = "colDot_thi"
        Me.colDot_thi.OptionsColumn.ReadOnly = True
        Me.colDot_thi.Visible = True
        Me.colDot_thi.VisibleIndex = 5
        Me.colDot_thi.Width = 56
        '
        'colLan_thi
        '
        Me.colLan_thi.Caption = "Lần thi"
        Me.colLan_thi.FieldName = "Lan_thi"
        Me.colLan_thi.Name = "colLan_thi"
        Me.colLan_thi.Visible = True
        Me.colLan_thi.VisibleIndex = 7
        Me.colLan_thi.Width = 67
        '
        'colNgay_thi
        '
        Me.colNgay_thi.Caption = "Ngày thi"
        Me.colNgay_thi.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colNgay_thi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNgay_thi.FieldName = "Ngay_thi"
        Me.colNgay_thi.Name = "colNgay_thi"
        Me.colNgay_thi.OptionsColumn.ReadOnly = True
        Me.colNgay_thi.Visible = True
        Me.colNgay_thi.VisibleIndex = 8
        Me.colNgay_thi.Width = 87
        '
        'colCa
        '
        Me.colCa.Caption = "Buổi"
        Me.colCa.FieldName = "Buoi"
        Me.colCa.Name = "colCa"
        Me.colCa.Visible = True
        Me.colCa.VisibleIndex = 9
        Me.colCa.Width = 55
        '
        'colNhom_tiet
        '
        Me.colNhom_tiet.Caption = "Ca thi"
        Me.colNhom_tiet.FieldName = "CaThi"
        Me.colNhom_tiet.Name = "colNhom_tiet"
        Me.colNhom_tiet.Visible = True
        Me.colNhom_tiet.VisibleIndex = 6
        Me.colNhom_tiet.Width = 55
        '
        'colGio_thi
        '
        Me.colGio_thi.Caption = "Giờ thi"
        Me.colGio_thi.FieldName = "Gio_thi"
        Me.colGio_thi.Name = "colGio_thi"
        Me.colGio_thi.Visible = True
        Me.colGio_thi.VisibleIndex = 10
        Me.colGio_thi.Width = 95
        '
        'colHoan_thi
        '
        Me.colHoan_thi.Caption = "ĐK Phúc khảo"
        Me.colHoan_thi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colHoan_thi.FieldName = "Phuc_khao"
        Me.colHoan_thi.Name = "colHoan_thi"
        Me.colHoan_thi.OptionsColumn.AllowEdit = False
        Me.colHoan_thi.Visible = True
        Me.colHoan_thi.VisibleIndex = 11
        Me.colHoan_thi.Width = 91
        '
        'colSo_bao_danh
        '
        Me.colSo_bao_danh.Caption = "SBD"
        Me.colSo_bao_danh.FieldName = "So_bao_danh"
        Me.colSo_bao_danh.Name = "colSo_bao_danh"
        '
        'colTui_so
        '
        Me.colTui_so.Caption = "Túi số"
        Me.colTui_so.FieldName = "Tui_so"
        Me.colTui_so.Name = "colTui_so"
        '
        'colSo_phach
        '
        Me.colSo_phach.Caption = "Số phách"
        Me.colSo_phach.FieldName = "So_phach"
        Me.colSo_phach.Name = "colSo_phach"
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
        'cmdPrint_DSThi1
        '
        Me.cmdPrint_DSThi1.Caption = "Danh sách dự thi kết thúc học phần"
        Me.cmdPrint_DSThi1.Id = 0
        Me.cmdPrint_DSThi1.ImageIndex = 16
        Me.cmdPrint_DSThi1.Name = "cmdPrint_DSThi1"
        Me.cmdPrint_DSThi1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DSThi2
        '
        Me.cmdPrint_DSThi2.Caption = "Danh sách kiểm tra giữa kỳ học phần"
        Me.cmdPrint_DSThi2.Id = 1
        Me.cmdPrint_DSThi2.ImageIndex = 16
        Me.cmdPrint_DSThi2.Name = "cmdPrint_DSThi2"
        Me.cmdPrint_DSThi2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach
        '
        Me.cmdPrint_RapPhach.Caption = "Biên bản ráp phách thi kết thúc học phần (TA)"
        Me.cmdPrint_RapPhach.Id = 12
        Me.cmdPrint_RapPhach.ImageIndex = 16
        Me.cmdPrint_RapPhach.Name = "cmdPrint_RapPhach"
        Me.cmdPrint_RapPhach.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach1
        '
        Me.cmdPrint_RapPhach1.Caption = "Biên bản ráp phách thi kết thúc học phần"
        Me.cmdPrint_RapPhach1.Id = 14
        Me.cmdPrint_RapPhach1.ImageIndex = 16
        Me.cmdPrint_RapPhach1.Name = "cmdPrint_RapPhach1"
        Me.cmdPrint_RapPhach1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_All_DSThi1
        '
        Me.cmdPrint_All_DSThi1.Caption = "Danh sách dự thi kết thúc học phần(Cả đợt)"
        Me.cmdPrint_All_DSThi1.Id = 6
        Me.cmdPrint_All_DSThi1.ImageIndex = 16
        Me.cmdPrint_All_DSThi1.Name = "cmdPrint_All_DSThi1"
        Me.cmdPrint_All_DSThi1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_All_DSThi2
        '
        Me.cmdPrint_All_DSThi2.Caption = "Danh sách kiểm tra giữa kỳ học phần(Cả đợt)"
        Me.cmdPrint_All_DSThi2.Id = 8
        Me.cmdPrint_All_DSThi2.ImageIndex = 16
        Me.cmdPrint_All_DSThi2.Name = "cmdPrint_All_DSThi2"
        Me.cmdPrint_All_DSThi2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach_All
        '
        Me.cmdPrint_RapPhach_All.Caption = "Biên bản ráp phách thi kết thúc học phần (TA) (Cả đợt)"
        Me.cmdPrint_RapPhach_All.Id = 13
        Me.cmdPrint_RapPhach_All.ImageIndex = 16
        Me.cmdPrint_RapPhach_All.Name = "cmdPrint_RapPhach_All"
        Me.cmdPrint_RapPhach_All.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach1_All
        '
        Me.cmdPrint_RapPhach1_All.Caption = "Biên bản ráp phác thi kết thúc học phần (Cả đợt)"
        Me.cmdPrint_RapPhach1_All.Id = 15
        Me.cmdPrint_RapPhach1_All.ImageIndex = 16
        Me.cmdPrint_RapPhach1_All.Name = "cmdPrint_RapPhach1_All"
        Me.cmdPrint_RapPhach1_All.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.DockControls.Add(Me.BarDockControl2)
        Me.BarManager1.DockControls.Add(Me.BarDockControl3)
        Me.BarManager1.DockControls.Add(Me.BarDockControl4)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_DSThi1, Me.cmdPrint_DSThi2, Me.cmdAdd_SV, Me.cmdRemove_SV, Me.cmdAdd_SBD, Me.cmdRemove_SVDK, Me.cmdPrint_All_DSThi1, Me.cmdPrint_AllDSThi2, Me.cmdPrint_All_DSThi2, Me.cmdUpdate_SBD, Me.cmdUpdate_GhiChu, Me.cmdEdit_TT_PhongThi, Me.cmdPrint_RapPhach, Me.cmdPrint_RapPhach_All, Me.cmdPrint_RapPhach1, Me.cmdPrint_RapPhach1_All, Me.cmdPrint_DSThi1_TL, Me.cmdPrint_All_DSThi1_TL, Me.cmdPrint_DSDT_CND, Me.cmdPrint_DSDT_CND_All, Me.cmdPrint_DSPT_CND, Me.cmdPrint_DSPT_CND_All, Me.cmdPrint_DSDT_TN, Me.cmdPrint_DSDT_TN_All, Me.cmdPrint_DSDT_TA, Me.cmdPrint_DSDT_TA_All, Me.cmdPrint_M1_Ngat, Me.cmdPrint_M2_All})
        Me.BarManager1.MaxItemId = 28
        '
        'BarDockControl1
        '
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(1176, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 562)
        Me.BarDockControl2.Size = New System.Drawing.Size(1176, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 562)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1176, 0)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 562)
        '
        'cmdAdd_SV
        '
        Me.cmdAdd_SV.Caption = "Thêm sinh viên"
        Me.cmdAdd_SV.Id = 2
        Me.cmdAdd_SV.ImageIndex = 0
        Me.cmdAdd_SV.Name = "cmdAdd_SV"
        '
        'cmdRemove_SV
        '
        Me.cmdRemove_SV.Caption = "Loại sinh viên"
        Me.cmdRemove_SV.Id = 3
        Me.cmdRemove_SV.ImageIndex = 4
        Me.cmdRemove_SV.Name = "cmdRemove_SV"
        '
        'cmdAdd_SBD
        '
        Me.cmdAdd_SBD.Caption = "Lập số báo danh"
        Me.cmdAdd_SBD.Id = 4
        Me.cmdAdd_SBD.ImageIndex = 3
        Me.cmdAdd_SBD.Name = "cmdAdd_SBD"
        '
        'cmdRemove_SVDK
        '
        Me.cmdRemove_SVDK.Caption = "Loại sinh viên không đủ ĐK dự thi"
        Me.cmdRemove_SVDK.Id = 5
        Me.cmdRemove_SVDK.ImageIndex = 8
        Me.cmdRemove_SVDK.Name = "cmdRemove_SVDK"
        '
        'cmdPrint_AllDSThi2
        '
        Me.cmdPrint_AllDSThi2.Caption = "Danh sách thi 2 (Cả đợt)"
        Me.cmdPrint_AllDSThi2.Id = 7
        Me.cmdPrint_AllDSThi2.ImageIndex = 16
        Me.cmdPrint_AllDSThi2.Name = "cmdPrint_AllDSThi2"
        '
        'cmdUpdate_SBD
        '
        Me.cmdUpdate_SBD.Caption = "Sửa số báo danh"
        Me.cmdUpdate_SBD.Id = 9
        Me.cmdUpdate_SBD.ImageIndex = 10
        Me.cmdUpdate_SBD.Name = "cmdUpdate_SBD"
        '
        'cmdUpdate_GhiChu
        '
        Me.cmdUpdate_GhiChu.Caption = "Sửa ghi chú thi"
        Me.cmdUpdate_GhiChu.Id = 10
        Me.cmdUpdate_GhiChu.ImageIndex = 10
        Me.cmdUpdate_GhiChu.Name = "cmdUpdate_GhiChu"
        '
        'cmdEdit_TT_PhongThi
        '
        Me.cmdEdit_TT_PhongThi.Caption = "Sửa thông tin thi Phòng"
        Me.cmdEdit_TT_PhongThi.Id = 11
        Me.cmdEdit_TT_PhongThi.ImageIndex = 10
        Me.cmdEdit_TT_PhongThi.Name = "cmdEdit_TT_PhongThi"
        '
        'cmdPrint_DSThi1_TL
        '
        Me.cmdPrint_DSThi1_TL.Caption = "Danh sách dự thi kết thúc học phần - Kỳ thi phụ"
        Me.cmdPrint_DSThi1_TL.Id = 16
        Me.cmdPrint_DSThi1_TL.ImageIndex = 16
        Me.cmdPrint_DSThi1_TL.Name = "cmdPrint_DSThi1_TL"
        Me.cmdPrint_DSThi1_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_All_DSThi1_TL
        '
        Me.cmdPrint_All_DSThi1_TL.Caption = "Danh sách dự thi kết thúc học phần - Kỳ thi phụ(Cả đợt)"
        Me.cmdPrint_All_DSThi1_TL.Id = 17
        Me.cmdPrint_All_DSThi1_TL.ImageIndex = 16
        Me.cmdPrint_All_DSThi1_TL.Name = "cmdPrint_All_DSThi1_TL"
        Me.cmdPrint_All_DSThi1_TL.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_DSDT_CND
        '
        Me.cmdPrint_DSDT_CND.Caption = "Danh sách sinh viên dự thi  (M1)"
        Me.cmdPrint_DSDT_CND.Id = 18
        Me.cmdPrint_DSDT_CND.ImageIndex = 16
        Me.cmdPrint_DSDT_CND.Name = "cmdPrint_DSDT_CND"
        '
        'cmdPrint_DSDT_CND_All
        '
        Me.cmdPrint_DSDT_CND_All.Caption = "Xem danh sách sinh viên dự thi (M1) (In cả đợt)"
        Me.cmdPrint_DSDT_CND_All.Id = 19
        Me.cmdPrint_DSDT_CND_All.ImageIndex = 16
        Me.cmdPrint_DSDT_CND_All.Name = "cmdPrint_DSDT_CND_All"
        '
        'cmdPrint_DSPT_CND
        '
        Me.cmdPrint_DSPT_CND.Caption = "Danh sách sinh viên phòng thi"
        Me.cmdPrint_DSPT_CND.Id = 20
        Me.cmdPrint_DSPT_CND.ImageIndex = 16
        Me.cmdPrint_DSPT_CND.Name = "cmdPrint_DSPT_CND"
        '
        'cmdPrint_DSPT_CND_All
        '
        Me.cmdPrint_DSPT_CND_All.Caption = "Danh sách sinh viên phòng thi (In cả đợt)"
        Me.cmdPrint_DSPT_CND_All.Id = 21
        Me.cmdPrint_DSPT_CND_All.ImageIndex = 16
        Me.cmdPrint_DSPT_CND_All.Name = "cmdPrint_DSPT_CND_All"
        '
        'cmdPrint_DSDT_TN
        '
        Me.cmdPrint_DSDT_TN.Caption = "Danh sách sinh viên dự thi  (M2)"
        Me.cmdPrint_DSDT_TN.Id = 22
        Me.cmdPrint_DSDT_TN.ImageIndex = 16
        Me.cmdPrint_DSDT_TN.Name = "cmdPrint_DSDT_TN"
        '
        'cmdPrint_DSDT_TN_All
        '
        Me.cmdPrint_DSDT_TN_All.Caption = "Xem danh sách sinh viên dự thi  (M2) (In cả đợt)"
        Me.cmdPrint_DSDT_TN_All.Id = 23
        Me.cmdPrint_DSDT_TN_All.ImageIndex = 16
        Me.cmdPrint_DSDT_TN_All.Name = "cmdPrint_DSDT_TN_All"
        '
        'cmdPrint_DSDT_TA
        '
        Me.cmdPrint_DSDT_TA.Caption = "Danh sách sinh viên dự thi kết thúc học phần (TA)"
        Me.cmdPrint_DSDT_TA.Id = 24
        Me.cmdPrint_DSDT_TA.ImageIndex = 16
        Me.cmdPrint_DSDT_TA.Name = "cmdPrint_DSDT_TA"
        '
        'cmdPrint_DSDT_TA_All
        '
        Me.cmdPrint_DSDT_TA_All.Caption = "Danh sách sinh viên dự thi kết thúc học phần (TA - In cả đợt)"
        Me.cmdPrint_DSDT_TA_All.Id = 25
        Me.cmdPrint_DSDT_TA_All.ImageIndex = 16
        Me.cmdPrint_DSDT_TA_All.Name = "cmdPrint_DSDT_TA_All"
        '
        'cmdPrint_M1_Ngat
        '
        Me.cmdPrint_M1_Ngat.Caption = "In danh sách sinh viên dự thi (M1) (In cả đợt)"
        Me.cmdPrint_M1_Ngat.Id = 26
        Me.cmdPrint_M1_Ngat.ImageIndex = 16
        Me.cmdPrint_M1_Ngat.Name = "cmdPrint_M1_Ngat"
        '
        'cmdPrint_M2_All
        '
        Me.cmdPrint_M2_All.Caption = "In danh sách sinh viên dự thi  (M2) (In cả đợt)"
        Me.cmdPrint_M2_All.Id = 27
        Me.cmdPrint_M2_All.ImageIndex = 16
        Me.cmdPrint_M2_All.Name = "cmdPrint_M2_All"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(1069, 530)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(101, 30)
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
        Me.cmdExport.Location = New System.Drawing.Point(962, 530)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(101, 30)
        Me.cmdExport.TabIndex = 164
        Me.cmdExport.Text = "Xuất Excel"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSDT_CND), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSDT_CND_All), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_M1_Ngat), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSDT_TN), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSDT_TN_All), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_M2_All)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Danh sách lớp"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageIndex = 16
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Danh sách điểm danh"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageIndex = 16
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'barDockControlRight
        '
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1028, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 562)
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_SV), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRemove_SV), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_SBD), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRemove_SVDK), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdUpdate_SBD), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdUpdate_GhiChu)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Location = New System.Drawing.Point(294, 3)
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(94, 23)
        Me.cmbNam_hoc.TabIndex = 173
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Location = New System.Drawing.Point(183, 2)
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(41, 23)
        Me.cmbHoc_ky.TabIndex = 171
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(224, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 24)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Năm học:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLan_cap
        '
        Me.lblLan_cap.BackColor = System.Drawing.Color.Transparent
        Me.lblLan_cap.Location = New System.Drawing.Point(115, 2)
        Me.lblLan_cap.Name = "lblLan_cap"
        Me.lblLan_cap.Size = New System.Drawing.Size(68, 24)
        Me.lblLan_cap.TabIndex = 170
        Me.lblLan_cap.Text = "Học kỳ:"
        Me.lblLan_cap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdDanhSach
        '
        Me.grdDanhSach.AllowUserToAddRows = False
        Me.grdDanhSach.AllowUserToDeleteRows = False
        Me.grdDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDanhSach.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDanhSach.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDanhSach.Location = New System.Drawing.Point(13, 367)
        Me.grdDanhSach.Name = "grdDanhSach"
        Me.grdDanhSach.RowHeadersVisible = False
        Me.grdDanhSach.Size = New System.Drawing.Size(309, 144)
        Me.grdDanhSach.TabIndex = 288
        Me.grdDanhSach.Visible = False
        '
        'optKy_Phu
        '
        Me.optKy_Phu.AutoSize = True
        Me.optKy_Phu.BackColor = System.Drawing.Color.Transparent
        Me.optKy_Phu.Enabled = False
        Me.optKy_Phu.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKy_Phu.Location = New System.Drawing.Point(892, 6)
        Me.optKy_Phu.Name = "optKy_Phu"
        Me.optKy_Phu.Size = New System.Drawing.Size(64, 19)
        Me.optKy_Phu.TabIndex = 297
        Me.optKy_Phu.Text = "Kỳ phụ"
        Me.optKy_Phu.UseVisualStyleBackColor = False
        '
        'cmbKy_dang_ky
        '
        Me.cmbKy_dang_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKy_dang_ky.Location = New System.Drawing.Point(460, 3)
        Me.cmbKy_dang_ky.Name = "cmbKy_dang_ky"
        Me.cmbKy_dang_ky.Size = New System.Drawing.Size(66, 23)
        Me.cmbKy_dang_ky.TabIndex = 294
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(388, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "Đợt học:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdLock
        '
        Me.cmdLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLock.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLock.Appearance.Options.UseFont = True
        Me.cmdLock.Image = My.Resources.Resources.Add
        Me.cmdLock.ImageIndex = 0
        Me.cmdLock.Location = New System.Drawing.Point(585, 531)
        Me.cmdLock.Name = "cmdLock"
        Me.cmdLock.Size = New System.Drawing.Size(101, 30)
        Me.cmdLock.TabIndex = 303
        Me.cmdLock.Text = "Đăng ký"
        '
        'cmdUnLock
        '
        Me.cmdUnLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUnLock.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnLock.Appearance.Options.UseFont = True
        Me.cmdUnLock.Image = My.Resources.Resources.Remove
        Me.cmdUnLock.ImageIndex = 0
        Me.cmdUnLock.Location = New System.Drawing.Point(692, 531)
        Me.cmdUnLock.Name = "cmdUnLock"
        Me.cmdUnLock.Size = New System.Drawing.Size(96, 30)
        Me.cmdUnLock.TabIndex = 302
        Me.cmdUnLock.Text = "Hủy đăng ký"
        '
        'cmdSearch
        '
        Me.cmdSearch.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.Appearance.Options.UseFont = True
        Me.cmdSearch.Image = My.Resources.Resources.Search
        Me.cmdSearch.ImageIndex = 0
        Me.cmdSearch.Location = New System.Drawing.Point(532, 1)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(82, 25)
        Me.cmdSearch.TabIndex = 308
        Me.cmdSearch.Text = "Tìm kiếm"
        '
        'chkView_Trung
        '
        Me.chkView_Trung.AutoSize = True
        Me.chkView_Trung.BackColor = System.Drawing.Color.Transparent
        Me.chkView_Trung.Location = New System.Drawing.Point(610, 43)
        Me.chkView_Trung.Name = "chkView_Trung"
        Me.chkView_Trung.Size = New System.Drawing.Size(193, 20)
        Me.chkView_Trung.TabIndex = 58
        Me.chkView_Trung.Text = "Chỉ hiển thị SV Trùng lịch thi"
        Me.chkView_Trung.UseVisualStyleBackColor = False
        Me.chkView_Trung.Visible = False
        '
        'chkView_Mon
        '
        Me.chkView_Mon.AutoSize = True
        Me.chkView_Mon.BackColor = System.Drawing.Color.Transparent
        Me.chkView_Mon.Location = New System.Drawing.Point(620, 4)
        Me.chkView_Mon.Name = "chkView_Mon"
        Me.chkView_Mon.Size = New System.Drawing.Size(279, 20)
        Me.chkView_Mon.TabIndex = 58
        Me.chkView_Mon.Text = "Xem DSSV đã đăng ký phúc khảo theo môn"
        Me.chkView_Mon.UseVisualStyleBackColor = False
        '
        'cmdView_Thi
        '
        Me.cmdView_Thi.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView_Thi.Appearance.Options.UseFont = True
        Me.cmdView_Thi.Image = My.Resources.Resources.Search
        Me.cmdView_Thi.ImageIndex = 0
        Me.cmdView_Thi.Location = New System.Drawing.Point(962, 1)
        Me.cmdView_Thi.Name = "cmdView_Thi"
        Me.cmdView_Thi.Size = New System.Drawing.Size(208, 25)
        Me.cmdView_Thi.TabIndex = 308
        Me.cmdView_Thi.Text = "Xem thông tin túi thi && số phách"
        '
        'cmdPrint_DS
        '
        Me.cmdPrint_DS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_DS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint_DS.Appearance.Options.UseFont = True
        Me.cmdPrint_DS.ImageIndex = 16
        Me.cmdPrint_DS.ImageList = Me.ImgMain
        Me.cmdPrint_DS.Location = New System.Drawing.Point(794, 531)
        Me.cmdPrint_DS.Name = "cmdPrint_DS"
        Me.cmdPrint_DS.Size = New System.Drawing.Size(162, 30)
        Me.cmdPrint_DS.TabIndex = 164
        Me.cmdPrint_DS.Text = "In danh sách theo môn"
        '
        'colSo_ngay_con_PK
        '
        Me.colSo_ngay_con_PK.Caption = "Số ngày đã nhập điểm"
        Me.colSo_ngay_con_PK.FieldName = "So_ngay_con_PK"
        Me.colSo_ngay_con_PK.Name = "colSo_ngay_con_PK"
        Me.colSo_ngay_con_PK.OptionsColumn.AllowEdit = False
        Me.colSo_ngay_con_PK.Visible = True
        Me.colSo_ngay_con_PK.VisibleIndex = 12
        '
        'frmEDU_ToChucThi_DanhSach_PhucKhao
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1176, 562)
        Me.Controls.Add(Me.cmdView_Thi)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.cmdLock)
        Me.Controls.Add(Me.cmdUnLock)
        Me.Controls.Add(Me.optKy_Phu)
        Me.Controls.Add(Me.cmbKy_dang_ky)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLan_cap)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdPrint_DS)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.chkView_Mon)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.grcDanhSachThi)
        Me.Controls.Add(Me.grdDanhSach)
        Me.Controls.Add(Me.chkView_Trung)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.KeyPreview = True
        Me.Name = "frmEDU_ToChucThi_DanhSach_PhucKhao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUẢN LÝ DANH SÁCH SINH VIÊN ĐĂNG KÝ PHÚC KHẢO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcDanhSachThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents grcDanhSachThi As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten_Group As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDot_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLan_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DSThi1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdAdd_SV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdRemove_SV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAdd_SBD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdRemove_SVDK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_All_DSThi1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_All_DSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_AllDSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdUpdate_SBD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdUpdate_GhiChu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdEdit_TT_PhongThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach1_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLan_cap As System.Windows.Forms.Label
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents grdDanhSach As System.Windows.Forms.DataGridView
    Friend WithEvents optKy_Phu As System.Windows.Forms.CheckBox
    Friend WithEvents cmbKy_dang_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint_DSThi1_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_All_DSThi1_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_CND As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_CND_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSPT_CND As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSPT_CND_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdUnLock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DSDT_TN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_TN_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_TA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_TA_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_M1_Ngat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_M2_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colNhom_tiet As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGio_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoan_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkView_Trung As System.Windows.Forms.CheckBox
    Friend WithEvents chkView_Mon As System.Windows.Forms.CheckBox
    Friend WithEvents colSo_bao_danh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTui_so As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_phach As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdView_Thi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colSo_ngay_con_PK As DevExpress.XtraGrid.Columns.GridColumn
End Class
