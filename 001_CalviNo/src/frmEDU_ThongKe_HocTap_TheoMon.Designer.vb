<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_ThongKe_HocTap_TheoMon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_ThongKe_HocTap_TheoMon))
        Me.grcDanhSachHP = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachHP = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_tieng_anh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_nhom_hp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lukNhom_hp = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colID_he = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lukTrinhDo = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colID_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintList = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_Diem_TOEIC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_Thi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQThi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_ThucHanh = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_GDTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_BDKT_ChonLop = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQDG_ChonLop = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQThi_ChonLop = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KQTT_ChonLop = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_KTHP_LopHC = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.cmdExport_DS_Toeic = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdExport_Dat_TheoHP = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdExport_TOEIC_KDat = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdExport_ChuaHoc_Toeic = New DevExpress.XtraBars.BarButtonItem()
        Me.txtTuDiem_TOEIC = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTuDiem = New System.Windows.Forms.TextBox()
        Me.trvLop = New CalviNo.TreeViewLop()
        Me.cmdExport_list = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.grdViewDiem = New System.Windows.Forms.DataGridView()
        Me.cmdExport_ChuaDat_TOEIC = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.grcDanhSachHP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachHP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lukNhom_hp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lukTrinhDo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewDiem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grcDanhSachHP
        '
        Me.grcDanhSachHP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachHP.Location = New System.Drawing.Point(309, 3)
        Me.grcDanhSachHP.MainView = Me.grvDanhSachHP
        Me.grcDanhSachHP.Name = "grcDanhSachHP"
        Me.grcDanhSachHP.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lukNhom_hp, Me.lukTrinhDo})
        Me.grcDanhSachHP.Size = New System.Drawing.Size(625, 384)
        Me.grcDanhSachHP.TabIndex = 153
        Me.grcDanhSachHP.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachHP})
        '
        'grvDanhSachHP
        '
        Me.grvDanhSachHP.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colKy_hieu, Me.colTen_mon, Me.colTen_tieng_anh, Me.colID_nhom_hp, Me.colID_he, Me.colID_mon})
        Me.grvDanhSachHP.GridControl = Me.grcDanhSachHP
        Me.grvDanhSachHP.Name = "grvDanhSachHP"
        Me.grvDanhSachHP.OptionsSelection.MultiSelect = True
        Me.grvDanhSachHP.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachHP.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachHP.OptionsView.ShowViewCaption = True
        Me.grvDanhSachHP.ViewCaption = "CHỌN HỌC PHẦN CẦN THỐNG KÊ"
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Ký hiệu"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.OptionsColumn.ReadOnly = True
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 0
        Me.colKy_hieu.Width = 62
        '
        'colTen_mon
        '
        Me.colTen_mon.Caption = "Tên Học phần"
        Me.colTen_mon.FieldName = "Ten_mon"
        Me.colTen_mon.Name = "colTen_mon"
        Me.colTen_mon.OptionsColumn.ReadOnly = True
        Me.colTen_mon.Visible = True
        Me.colTen_mon.VisibleIndex = 1
        Me.colTen_mon.Width = 94
        '
        'colTen_tieng_anh
        '
        Me.colTen_tieng_anh.Caption = "Tên tiếng anh"
        Me.colTen_tieng_anh.FieldName = "Ten_tieng_anh"
        Me.colTen_tieng_anh.Name = "colTen_tieng_anh"
        Me.colTen_tieng_anh.Visible = True
        Me.colTen_tieng_anh.VisibleIndex = 2
        '
        'colID_nhom_hp
        '
        Me.colID_nhom_hp.Caption = "Nhóm học phần"
        Me.colID_nhom_hp.ColumnEdit = Me.lukNhom_hp
        Me.colID_nhom_hp.FieldName = "ID_nhom_hp"
        Me.colID_nhom_hp.Name = "colID_nhom_hp"
        Me.colID_nhom_hp.Visible = True
        Me.colID_nhom_hp.VisibleIndex = 3
        '
        'lukNhom_hp
        '
        Me.lukNhom_hp.AutoHeight = False
        Me.lukNhom_hp.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.lukNhom_hp.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_nhom", "Tên nhóm")})
        Me.lukNhom_hp.DisplayMember = "Ten_nhom"
        Me.lukNhom_hp.Name = "lukNhom_hp"
        Me.lukNhom_hp.ValueMember = "ID_nhom_hp"
        '
        'colID_he
        '
        Me.colID_he.Caption = "Trình độ đào tạo"
        Me.colID_he.ColumnEdit = Me.lukTrinhDo
        Me.colID_he.FieldName = "ID_he"
        Me.colID_he.Name = "colID_he"
        Me.colID_he.Visible = True
        Me.colID_he.VisibleIndex = 4
        '
        'lukTrinhDo
        '
        Me.lukTrinhDo.AutoHeight = False
        Me.lukTrinhDo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.lukTrinhDo.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_he", "Trình độ đào tạo")})
        Me.lukTrinhDo.DisplayMember = "Ten_he"
        Me.lukTrinhDo.Name = "lukTrinhDo"
        Me.lukTrinhDo.ValueMember = "ID_he"
        '
        'colID_mon
        '
        Me.colID_mon.Caption = "ID_mon"
        Me.colID_mon.FieldName = "ID_mon"
        Me.colID_mon.Name = "colID_mon"
        Me.colID_mon.OptionsColumn.ReadOnly = True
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
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(847, 670)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 30)
        Me.cmdClose.TabIndex = 154
        Me.cmdClose.Text = "Thoát"
        '
        'cmdPrintList
        '
        Me.cmdPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintList.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintList.Appearance.Options.UseFont = True
        Me.cmdPrintList.DropDownControl = Me.PopupMenu1
        Me.cmdPrintList.ImageIndex = 16
        Me.cmdPrintList.ImageList = Me.ImgMain
        Me.cmdPrintList.Location = New System.Drawing.Point(723, 670)
        Me.cmdPrintList.Name = "cmdPrintList"
        Me.cmdPrintList.Size = New System.Drawing.Size(118, 30)
        Me.cmdPrintList.TabIndex = 275
        Me.cmdPrintList.Text = "In danh sách"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_Diem_TOEIC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_Thi), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQThi), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_ThucHanh), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_GDTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BDKT_ChonLop), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQDG_ChonLop), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQThi_ChonLop), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQTT_ChonLop), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KTHP_LopHC)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdPrint_Diem_TOEIC
        '
        Me.cmdPrint_Diem_TOEIC.Caption = "Thống kê SV đạt/không đạt theo học phần TOEIC "
        Me.cmdPrint_Diem_TOEIC.Id = 0
        Me.cmdPrint_Diem_TOEIC.ImageIndex = 16
        Me.cmdPrint_Diem_TOEIC.Name = "cmdPrint_Diem_TOEIC"
        '
        'cmdPrint_Thi
        '
        Me.cmdPrint_Thi.Caption = "Thống kê SV đạt/không đạt theo học phần"
        Me.cmdPrint_Thi.Id = 13
        Me.cmdPrint_Thi.ImageIndex = 16
        Me.cmdPrint_Thi.Name = "cmdPrint_Thi"
        '
        'cmdPrint_KQThi
        '
        Me.cmdPrint_KQThi.Caption = "Thống kê 3"
        Me.cmdPrint_KQThi.Id = 19
        Me.cmdPrint_KQThi.ImageIndex = 16
        Me.cmdPrint_KQThi.Name = "cmdPrint_KQThi"
        Me.cmdPrint_KQThi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_ThucHanh
        '
        Me.cmdPrint_ThucHanh.Caption = "Thống kê 4"
        Me.cmdPrint_ThucHanh.Id = 14
        Me.cmdPrint_ThucHanh.ImageIndex = 16
        Me.cmdPrint_ThucHanh.Name = "cmdPrint_ThucHanh"
        Me.cmdPrint_ThucHanh.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_GDTC
        '
        Me.cmdPrint_GDTC.Caption = "Thống kê 5"
        Me.cmdPrint_GDTC.Id = 15
        Me.cmdPrint_GDTC.ImageIndex = 16
        Me.cmdPrint_GDTC.Name = "cmdPrint_GDTC"
        Me.cmdPrint_GDTC.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_BDKT_ChonLop
        '
        Me.cmdPrint_BDKT_ChonLop.Caption = "Thống kê 6"
        Me.cmdPrint_BDKT_ChonLop.Id = 16
        Me.cmdPrint_BDKT_ChonLop.ImageIndex = 16
        Me.cmdPrint_BDKT_ChonLop.Name = "cmdPrint_BDKT_ChonLop"
        Me.cmdPrint_BDKT_ChonLop.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQDG_ChonLop
        '
        Me.cmdPrint_KQDG_ChonLop.Caption = "Thống kê 7"
        Me.cmdPrint_KQDG_ChonLop.Id = 17
        Me.cmdPrint_KQDG_ChonLop.ImageIndex = 16
        Me.cmdPrint_KQDG_ChonLop.Name = "cmdPrint_KQDG_ChonLop"
        Me.cmdPrint_KQDG_ChonLop.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQThi_ChonLop
        '
        Me.cmdPrint_KQThi_ChonLop.Caption = "Thống kê 8"
        Me.cmdPrint_KQThi_ChonLop.Id = 20
        Me.cmdPrint_KQThi_ChonLop.ImageIndex = 16
        Me.cmdPrint_KQThi_ChonLop.Name = "cmdPrint_KQThi_ChonLop"
        Me.cmdPrint_KQThi_ChonLop.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KQTT_ChonLop
        '
        Me.cmdPrint_KQTT_ChonLop.Caption = "Thống kê 9"
        Me.cmdPrint_KQTT_ChonLop.Id = 18
        Me.cmdPrint_KQTT_ChonLop.ImageIndex = 16
        Me.cmdPrint_KQTT_ChonLop.Name = "cmdPrint_KQTT_ChonLop"
        Me.cmdPrint_KQTT_ChonLop.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_KTHP_LopHC
        '
        Me.cmdPrint_KTHP_LopHC.Caption = "Thống kê 10"
        Me.cmdPrint_KTHP_LopHC.Id = 21
        Me.cmdPrint_KTHP_LopHC.ImageIndex = 16
        Me.cmdPrint_KTHP_LopHC.Name = "cmdPrint_KTHP_LopHC"
        Me.cmdPrint_KTHP_LopHC.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.DockControls.Add(Me.BarDockControl2)
        Me.BarManager1.DockControls.Add(Me.BarDockControl3)
        Me.BarManager1.DockControls.Add(Me.BarDockControl4)
        Me.BarManager1.DockWindowTabFont = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_Diem_TOEIC, Me.cmdPrint_Thi, Me.cmdPrint_ThucHanh, Me.cmdPrint_GDTC, Me.cmdPrint_BDKT_ChonLop, Me.cmdPrint_KQDG_ChonLop, Me.cmdPrint_KQTT_ChonLop, Me.cmdPrint_KQThi, Me.cmdPrint_KQThi_ChonLop, Me.cmdPrint_KTHP_LopHC, Me.cmdExport_DS_Toeic, Me.cmdExport_Dat_TheoHP, Me.cmdExport_TOEIC_KDat, Me.cmdExport_ChuaHoc_Toeic, Me.cmdExport_ChuaDat_TOEIC})
        Me.BarManager1.MaxItemId = 27
        '
        'BarDockControl1
        '
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(937, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 705)
        Me.BarDockControl2.Size = New System.Drawing.Size(937, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 705)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(937, 0)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 705)
        '
        'cmdExport_DS_Toeic
        '
        Me.cmdExport_DS_Toeic.Caption = "Xuất danh sách sinh viên đạt chuẩn TOEIC"
        Me.cmdExport_DS_Toeic.Id = 22
        Me.cmdExport_DS_Toeic.ImageIndex = 6
        Me.cmdExport_DS_Toeic.Name = "cmdExport_DS_Toeic"
        '
        'cmdExport_Dat_TheoHP
        '
        Me.cmdExport_Dat_TheoHP.Caption = "Xuất Danh sách SV đạt theo học phần"
        Me.cmdExport_Dat_TheoHP.Id = 23
        Me.cmdExport_Dat_TheoHP.ImageIndex = 6
        Me.cmdExport_Dat_TheoHP.Name = "cmdExport_Dat_TheoHP"
        '
        'cmdExport_TOEIC_KDat
        '
        Me.cmdExport_TOEIC_KDat.Caption = "Xuất danh sách snh viên không đạt chuẩn TOEIC"
        Me.cmdExport_TOEIC_KDat.Id = 24
        Me.cmdExport_TOEIC_KDat.ImageIndex = 6
        Me.cmdExport_TOEIC_KDat.Name = "cmdExport_TOEIC_KDat"
        '
        'cmdExport_ChuaHoc_Toeic
        '
        Me.cmdExport_ChuaHoc_Toeic.Caption = "Xuất danh sách snh viên chưa hoc môn chuẩn TOEIC"
        Me.cmdExport_ChuaHoc_Toeic.Id = 25
        Me.cmdExport_ChuaHoc_Toeic.ImageIndex = 6
        Me.cmdExport_ChuaHoc_Toeic.Name = "cmdExport_ChuaHoc_Toeic"
        '
        'txtTuDiem_TOEIC
        '
        Me.txtTuDiem_TOEIC.Location = New System.Drawing.Point(238, 22)
        Me.txtTuDiem_TOEIC.Name = "txtTuDiem_TOEIC"
        Me.txtTuDiem_TOEIC.Size = New System.Drawing.Size(80, 23)
        Me.txtTuDiem_TOEIC.TabIndex = 280
        Me.txtTuDiem_TOEIC.Text = "450"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 16)
        Me.Label1.TabIndex = 285
        Me.Label1.Text = "Điểm TOEIC đạt chuẩn từ:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTuDiem)
        Me.GroupBox1.Controls.Add(Me.txtTuDiem_TOEIC)
        Me.GroupBox1.Location = New System.Drawing.Point(309, 393)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(623, 266)
        Me.GroupBox1.TabIndex = 290
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "THÔNG TIN THỐNG KÊ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 16)
        Me.Label2.TabIndex = 285
        Me.Label2.Text = "Điểm học phần đạt chuẩn từ:"
        '
        'txtTuDiem
        '
        Me.txtTuDiem.Location = New System.Drawing.Point(238, 63)
        Me.txtTuDiem.Name = "txtTuDiem"
        Me.txtTuDiem.Size = New System.Drawing.Size(80, 23)
        Me.txtTuDiem.TabIndex = 280
        Me.txtTuDiem.Text = "5.5"
        '
        'trvLop
        '
        Me.trvLop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLop.BackColor = System.Drawing.Color.Transparent
        Me.trvLop.dtLop = Nothing
        Me.trvLop.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.trvLop.Location = New System.Drawing.Point(3, 3)
        Me.trvLop.Name = "trvLop"
        Me.trvLop.Size = New System.Drawing.Size(300, 697)
        Me.trvLop.TabIndex = 295
        '
        'cmdExport_list
        '
        Me.cmdExport_list.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport_list.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport_list.Appearance.Options.UseFont = True
        Me.cmdExport_list.DropDownControl = Me.PopupMenu2
        Me.cmdExport_list.ImageIndex = 6
        Me.cmdExport_list.ImageList = Me.ImgMain
        Me.cmdExport_list.Location = New System.Drawing.Point(599, 670)
        Me.cmdExport_list.Name = "cmdExport_list"
        Me.cmdExport_list.Size = New System.Drawing.Size(118, 30)
        Me.cmdExport_list.TabIndex = 300
        Me.cmdExport_list.Text = "Xuất dữ liệu"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport_DS_Toeic), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport_TOEIC_KDat), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport_ChuaHoc_Toeic), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport_ChuaDat_TOEIC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport_Dat_TheoHP)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'grdViewDiem
        '
        Me.grdViewDiem.AllowUserToAddRows = False
        Me.grdViewDiem.AllowUserToDeleteRows = False
        Me.grdViewDiem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdViewDiem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewDiem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdViewDiem.Location = New System.Drawing.Point(652, 487)
        Me.grdViewDiem.Name = "grdViewDiem"
        Me.grdViewDiem.RowHeadersVisible = False
        Me.grdViewDiem.Size = New System.Drawing.Size(231, 159)
        Me.grdViewDiem.TabIndex = 301
        Me.grdViewDiem.Visible = False
        '
        'cmdExport_ChuaDat_TOEIC
        '
        Me.cmdExport_ChuaDat_TOEIC.Caption = "Xuất danh sách sinh viên Chưa đạt chuẩn TOEIC"
        Me.cmdExport_ChuaDat_TOEIC.Id = 26
        Me.cmdExport_ChuaDat_TOEIC.ImageIndex = 6
        Me.cmdExport_ChuaDat_TOEIC.Name = "cmdExport_ChuaDat_TOEIC"
        '
        'frmEDU_ThongKe_HocTap_TheoMon
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(937, 705)
        Me.Controls.Add(Me.cmdExport_list)
        Me.Controls.Add(Me.trvLop)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdPrintList)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grcDanhSachHP)
        Me.Controls.Add(Me.grdViewDiem)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.KeyPreview = True
        Me.Name = "frmEDU_ThongKe_HocTap_TheoMon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Danh sách Học phần"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcDanhSachHP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachHP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lukNhom_hp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lukTrinhDo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewDiem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grcDanhSachHP As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachHP As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents colID_nhom_hp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_he As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lukNhom_hp As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents lukTrinhDo As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colTen_tieng_anh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_Diem_TOEIC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_Thi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_ThucHanh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_GDTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BDKT_ChonLop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQDG_ChonLop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQThi_ChonLop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQTT_ChonLop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KTHP_LopHC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents txtTuDiem_TOEIC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents trvLop As CalviNo.TreeViewLop
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTuDiem As System.Windows.Forms.TextBox
    Friend WithEvents cmdExport_list As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdExport_DS_Toeic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grdViewDiem As System.Windows.Forms.DataGridView
    Friend WithEvents cmdExport_Dat_TheoHP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExport_TOEIC_KDat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExport_ChuaHoc_Toeic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExport_ChuaDat_TOEIC As DevExpress.XtraBars.BarButtonItem
End Class
