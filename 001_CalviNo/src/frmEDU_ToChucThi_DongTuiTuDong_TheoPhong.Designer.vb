<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_ToChucThi_DongTuiTuDong_TheoPhong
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_ToChucThi_DongTuiTuDong_TheoPhong))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdLap_phach = New System.Windows.Forms.ToolStripButton
        Me.cmdXoa_tui = New System.Windows.Forms.ToolStripButton
        Me.Print = New System.Windows.Forms.ToolStripDropDownButton
        Me.cmdPrint_DiemSoChu = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrin_HoiPhach = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrint_Full = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrint_DoiChieu_PhachSBD = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrint_DoiChieu_PhachSBDDiem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrint_SBDDiem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.cmbTui_thi = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkAll2 = New System.Windows.Forms.CheckBox
        Me.trvPhongThi = New CalviNo.TreeViewPhongThi
        Me.grcDanhSachThiChon = New DevExpress.XtraGrid.GridControl
        Me.grvDanhSachThiChon = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colChon1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSo_bao_danh1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSo_phach1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMa_sv1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHo_ten1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colNgay_sinh1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTen_lop1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGhi_chu_thi1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton
        Me.cmdThoat = New DevExpress.XtraEditors.SimpleButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTien_to = New System.Windows.Forms.TextBox
        Me.cmdPrintList = New DevExpress.XtraEditors.DropDownButton
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_BP = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_HDDT = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_PTH = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_KQT_Lan = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_KQT_LanM1 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_KQT_Lan2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.cmdPrint_DSThi1 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DSThi2 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdAdd_SV = New DevExpress.XtraBars.BarButtonItem
        Me.cmdRemove_SV = New DevExpress.XtraBars.BarButtonItem
        Me.cmdAdd_SBD = New DevExpress.XtraBars.BarButtonItem
        Me.cmdRemove_SVDK = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_All_DSThi1 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_AllDSThi2 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_All_DSThi2 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdUpdate_SBD = New DevExpress.XtraBars.BarButtonItem
        Me.cmdUpdate_GhiChu = New DevExpress.XtraBars.BarButtonItem
        Me.cmdEdit_TT_PhongThi = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_RapPhach = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_RapPhach_All = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_RapPhach1 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_RapPhach1_All = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DSThi1_TL = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_All_DSThi1_TL = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DSDT_CND = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DSDT_CND_All = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DSPT_CND = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_DSPT_CND_All = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint_LichThi_All = New DevExpress.XtraBars.BarButtonItem
        Me.txtSophach_tu = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSave_Phong = New DevExpress.XtraEditors.SimpleButton
        Me.radKhongNoiTiep = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTu_tui = New System.Windows.Forms.TextBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLap_phach, Me.cmdXoa_tui, Me.Print, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip.TabIndex = 50
        Me.ToolStrip.Text = "ToolStrip1"
        Me.ToolStrip.Visible = False
        '
        'cmdLap_phach
        '
        Me.cmdLap_phach.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLap_phach.Name = "cmdLap_phach"
        Me.cmdLap_phach.Size = New System.Drawing.Size(98, 22)
        Me.cmdLap_phach.Text = "Lập số phách"
        '
        'cmdXoa_tui
        '
        Me.cmdXoa_tui.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdXoa_tui.Name = "cmdXoa_tui"
        Me.cmdXoa_tui.Size = New System.Drawing.Size(55, 22)
        Me.cmdXoa_tui.Text = "Xoá túi"
        '
        'Print
        '
        Me.Print.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrint_DiemSoChu, Me.cmdPrin_HoiPhach, Me.cmdPrint_Full, Me.cmdPrint_DoiChieu_PhachSBD, Me.cmdPrint_DoiChieu_PhachSBDDiem, Me.cmdPrint_SBDDiem})
        Me.Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(87, 22)
        Me.Print.Text = "In báo cáo"
        '
        'cmdPrint_DiemSoChu
        '
        Me.cmdPrint_DiemSoChu.Name = "cmdPrint_DiemSoChu"
        Me.cmdPrint_DiemSoChu.Size = New System.Drawing.Size(290, 22)
        Me.cmdPrint_DiemSoChu.Text = "Vào điểm số chữ"
        '
        'cmdPrin_HoiPhach
        '
        Me.cmdPrin_HoiPhach.Name = "cmdPrin_HoiPhach"
        Me.cmdPrin_HoiPhach.Size = New System.Drawing.Size(290, 22)
        Me.cmdPrin_HoiPhach.Text = "Hồi phách"
        '
        'cmdPrint_Full
        '
        Me.cmdPrint_Full.Name = "cmdPrint_Full"
        Me.cmdPrint_Full.Size = New System.Drawing.Size(290, 22)
        Me.cmdPrint_Full.Text = "Hồi phách đầy đủ"
        '
        'cmdPrint_DoiChieu_PhachSBD
        '
        Me.cmdPrint_DoiChieu_PhachSBD.Name = "cmdPrint_DoiChieu_PhachSBD"
        Me.cmdPrint_DoiChieu_PhachSBD.Size = New System.Drawing.Size(290, 22)
        Me.cmdPrint_DoiChieu_PhachSBD.Text = "Đối chiếu số phách và SBD"
        '
        'cmdPrint_DoiChieu_PhachSBDDiem
        '
        Me.cmdPrint_DoiChieu_PhachSBDDiem.Name = "cmdPrint_DoiChieu_PhachSBDDiem"
        Me.cmdPrint_DoiChieu_PhachSBDDiem.Size = New System.Drawing.Size(290, 22)
        Me.cmdPrint_DoiChieu_PhachSBDDiem.Text = "Đối chiếu phách và SBD vào điểm"
        '
        'cmdPrint_SBDDiem
        '
        Me.cmdPrint_SBDDiem.Name = "cmdPrint_SBDDiem"
        Me.cmdPrint_SBDDiem.Size = New System.Drawing.Size(290, 22)
        Me.cmdPrint_SBDDiem.Text = "SBD và điểm số - chữ"
        '
        'cmdClose
        '
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(49, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'cmbTui_thi
        '
        Me.cmbTui_thi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTui_thi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTui_thi.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbTui_thi.Location = New System.Drawing.Point(1165, 4)
        Me.cmbTui_thi.Name = "cmbTui_thi"
        Me.cmbTui_thi.Size = New System.Drawing.Size(75, 24)
        Me.cmbTui_thi.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(1083, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 24)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Túi thí số:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAll2
        '
        Me.chkAll2.AutoSize = True
        Me.chkAll2.BackColor = System.Drawing.Color.Transparent
        Me.chkAll2.Location = New System.Drawing.Point(271, 6)
        Me.chkAll2.Name = "chkAll2"
        Me.chkAll2.Size = New System.Drawing.Size(100, 20)
        Me.chkAll2.TabIndex = 104
        Me.chkAll2.Text = "Chọn tất cả"
        Me.chkAll2.UseVisualStyleBackColor = False
        '
        'trvPhongThi
        '
        Me.trvPhongThi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvPhongThi.BackColor = System.Drawing.Color.Transparent
        Me.trvPhongThi.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.trvPhongThi.Location = New System.Drawing.Point(0, 6)
        Me.trvPhongThi.Name = "trvPhongThi"
        Me.trvPhongThi.Size = New System.Drawing.Size(263, 559)
        Me.trvPhongThi.TabIndex = 55
        '
        'grcDanhSachThiChon
        '
        Me.grcDanhSachThiChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachThiChon.Location = New System.Drawing.Point(269, 33)
        Me.grcDanhSachThiChon.MainView = Me.grvDanhSachThiChon
        Me.grcDanhSachThiChon.Name = "grcDanhSachThiChon"
        Me.grcDanhSachThiChon.Size = New System.Drawing.Size(972, 492)
        Me.grcDanhSachThiChon.TabIndex = 154
        Me.grcDanhSachThiChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachThiChon})
        '
        'grvDanhSachThiChon
        '
        Me.grvDanhSachThiChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon1, Me.colSo_bao_danh1, Me.colSo_phach1, Me.colMa_sv1, Me.colHo_ten1, Me.colNgay_sinh1, Me.colTen_lop1, Me.colGhi_chu_thi1, Me.GridColumn1})
        Me.grvDanhSachThiChon.GridControl = Me.grcDanhSachThiChon
        Me.grvDanhSachThiChon.Name = "grvDanhSachThiChon"
        Me.grvDanhSachThiChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachThiChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachThiChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachThiChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachThiChon.ViewCaption = "TỔNG SỐ SINH VIÊN:"
        '
        'colChon1
        '
        Me.colChon1.Caption = "Chọn"
        Me.colChon1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon1.FieldName = "Chon"
        Me.colChon1.Name = "colChon1"
        Me.colChon1.Visible = True
        Me.colChon1.VisibleIndex = 0
        Me.colChon1.Width = 47
        '
        'colSo_bao_danh1
        '
        Me.colSo_bao_danh1.Caption = "Số báo danh"
        Me.colSo_bao_danh1.FieldName = "So_bao_danh"
        Me.colSo_bao_danh1.Name = "colSo_bao_danh1"
        Me.colSo_bao_danh1.Visible = True
        Me.colSo_bao_danh1.VisibleIndex = 1
        Me.colSo_bao_danh1.Width = 80
        '
        'colSo_phach1
        '
        Me.colSo_phach1.Caption = "Số phách"
        Me.colSo_phach1.FieldName = "So_phach"
        Me.colSo_phach1.Name = "colSo_phach1"
        Me.colSo_phach1.Visible = True
        Me.colSo_phach1.VisibleIndex = 2
        Me.colSo_phach1.Width = 85
        '
        'colMa_sv1
        '
        Me.colMa_sv1.Caption = "Mã SV"
        Me.colMa_sv1.FieldName = "Ma_sv"
        Me.colMa_sv1.Name = "colMa_sv1"
        Me.colMa_sv1.OptionsColumn.ReadOnly = True
        Me.colMa_sv1.Visible = True
        Me.colMa_sv1.VisibleIndex = 3
        Me.colMa_sv1.Width = 80
        '
        'colHo_ten1
        '
        Me.colHo_ten1.Caption = "Họ tên"
        Me.colHo_ten1.FieldName = "Ho_ten"
        Me.colHo_ten1.Name = "colHo_ten1"
        Me.colHo_ten1.OptionsColumn.ReadOnly = True
        Me.colHo_ten1.Visible = True
        Me.colHo_ten1.VisibleIndex = 4
        Me.colHo_ten1.Width = 120
        '
        'colNgay_sinh1
        '
        Me.colNgay_sinh1.Caption = "Ngày sinh"
        Me.colNgay_sinh1.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colNgay_sinh1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colNgay_sinh1.FieldName = "Ngay_sinh"
        Me.colNgay_sinh1.Name = "colNgay_sinh1"
        Me.colNgay_sinh1.OptionsColumn.ReadOnly = True
        Me.colNgay_sinh1.Visible = True
        Me.colNgay_sinh1.VisibleIndex = 5
        Me.colNgay_sinh1.Width = 100
        '
        'colTen_lop1
        '
        Me.colTen_lop1.Caption = "Tên lớp"
        Me.colTen_lop1.FieldName = "Ten_lop"
        Me.colTen_lop1.Name = "colTen_lop1"
        Me.colTen_lop1.OptionsColumn.ReadOnly = True
        Me.colTen_lop1.Visible = True
        Me.colTen_lop1.VisibleIndex = 6
        Me.colTen_lop1.Width = 61
        '
        'colGhi_chu_thi1
        '
        Me.colGhi_chu_thi1.Caption = "Ghi chú "
        Me.colGhi_chu_thi1.FieldName = "Ghi_chu_thi"
        Me.colGhi_chu_thi1.Name = "colGhi_chu_thi1"
        Me.colGhi_chu_thi1.Visible = True
        Me.colGhi_chu_thi1.VisibleIndex = 7
        Me.colGhi_chu_thi1.Width = 83
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID_sv"
        Me.GridColumn1.FieldName = "ID_sv"
        Me.GridColumn1.Name = "GridColumn1"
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
        Me.ImgMain.Images.SetKeyName(22, "1665.ico")
        Me.ImgMain.Images.SetKeyName(23, "1669.ico")
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Appearance.Options.UseFont = True
        Me.cmdPrint.ImageIndex = 16
        Me.cmdPrint.ImageList = Me.ImgMain
        Me.cmdPrint.Location = New System.Drawing.Point(996, 531)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(118, 30)
        Me.cmdPrint.TabIndex = 207
        Me.cmdPrint.Text = "In báo cáo"
        Me.cmdPrint.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Appearance.Options.UseFont = True
        Me.cmdDelete.ImageIndex = 4
        Me.cmdDelete.ImageList = Me.ImgMain
        Me.cmdDelete.Location = New System.Drawing.Point(996, 531)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(118, 30)
        Me.cmdDelete.TabIndex = 206
        Me.cmdDelete.Text = "Xóa túi"
        '
        'cmdThoat
        '
        Me.cmdThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdThoat.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Appearance.Options.UseFont = True
        Me.cmdThoat.ImageIndex = 7
        Me.cmdThoat.ImageList = Me.ImgMain
        Me.cmdThoat.Location = New System.Drawing.Point(1122, 531)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(118, 30)
        Me.cmdThoat.TabIndex = 205
        Me.cmdThoat.Text = "Thoát"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(371, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 24)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Tiền tố:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTien_to
        '
        Me.txtTien_to.Location = New System.Drawing.Point(439, 5)
        Me.txtTien_to.MaxLength = 8
        Me.txtTien_to.Name = "txtTien_to"
        Me.txtTien_to.Size = New System.Drawing.Size(87, 23)
        Me.txtTien_to.TabIndex = 59
        Me.txtTien_to.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdPrintList
        '
        Me.cmdPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintList.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintList.Appearance.Options.UseFont = True
        Me.cmdPrintList.DropDownControl = Me.PopupMenu1
        Me.cmdPrintList.ImageIndex = 16
        Me.cmdPrintList.ImageList = Me.ImgMain
        Me.cmdPrintList.Location = New System.Drawing.Point(832, 531)
        Me.cmdPrintList.Name = "cmdPrintList"
        Me.cmdPrintList.Size = New System.Drawing.Size(158, 30)
        Me.cmdPrintList.TabIndex = 208
        Me.cmdPrintList.Text = "In danh sách"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_BP), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_HDDT), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.cmdPrint_PTH, False), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQT_Lan), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQT_LanM1), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_KQT_Lan2)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdPrint_BP
        '
        Me.cmdPrint_BP.Caption = "HƯỚNG DẪN ĐÁNH PHÁCH"
        Me.cmdPrint_BP.Id = 24
        Me.cmdPrint_BP.ImageIndex = 16
        Me.cmdPrint_BP.Name = "cmdPrint_BP"
        '
        'cmdPrint_HDDT
        '
        Me.cmdPrint_HDDT.Caption = "BẢN HƯỚNG DẪN DỒN TÚI"
        Me.cmdPrint_HDDT.Id = 25
        Me.cmdPrint_HDDT.ImageIndex = 16
        Me.cmdPrint_HDDT.Name = "cmdPrint_HDDT"
        '
        'cmdPrint_PTH
        '
        Me.cmdPrint_PTH.Caption = "PHIẾU TỔNG HỢP ĐIỂM THI KẾT THÚC HỌC PHẦN"
        Me.cmdPrint_PTH.Id = 23
        Me.cmdPrint_PTH.ImageIndex = 16
        Me.cmdPrint_PTH.Name = "cmdPrint_PTH"
        '
        'cmdPrint_KQT_Lan
        '
        Me.cmdPrint_KQT_Lan.Caption = "KẾT QUẢ THI LẦN (M1.1)"
        Me.cmdPrint_KQT_Lan.Id = 26
        Me.cmdPrint_KQT_Lan.ImageIndex = 16
        Me.cmdPrint_KQT_Lan.Name = "cmdPrint_KQT_Lan"
        '
        'cmdPrint_KQT_LanM1
        '
        Me.cmdPrint_KQT_LanM1.Caption = "KẾT QUẢ THI LẦN (M1.2)"
        Me.cmdPrint_KQT_LanM1.Id = 28
        Me.cmdPrint_KQT_LanM1.ImageIndex = 16
        Me.cmdPrint_KQT_LanM1.Name = "cmdPrint_KQT_LanM1"
        '
        'cmdPrint_KQT_Lan2
        '
        Me.cmdPrint_KQT_Lan2.Caption = "KẾT QUẢ THI LẦN (M2)"
        Me.cmdPrint_KQT_Lan2.Id = 27
        Me.cmdPrint_KQT_Lan2.ImageIndex = 16
        Me.cmdPrint_KQT_Lan2.Name = "cmdPrint_KQT_Lan2"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.DockControls.Add(Me.BarDockControl2)
        Me.BarManager1.DockControls.Add(Me.BarDockControl3)
        Me.BarManager1.DockControls.Add(Me.BarDockControl4)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint_DSThi1, Me.cmdPrint_DSThi2, Me.cmdAdd_SV, Me.cmdRemove_SV, Me.cmdAdd_SBD, Me.cmdRemove_SVDK, Me.cmdPrint_All_DSThi1, Me.cmdPrint_AllDSThi2, Me.cmdPrint_All_DSThi2, Me.cmdUpdate_SBD, Me.cmdUpdate_GhiChu, Me.cmdEdit_TT_PhongThi, Me.cmdPrint_RapPhach, Me.cmdPrint_RapPhach_All, Me.cmdPrint_RapPhach1, Me.cmdPrint_RapPhach1_All, Me.cmdPrint_DSThi1_TL, Me.cmdPrint_All_DSThi1_TL, Me.cmdPrint_DSDT_CND, Me.cmdPrint_DSDT_CND_All, Me.cmdPrint_DSPT_CND, Me.cmdPrint_DSPT_CND_All, Me.cmdPrint_LichThi_All, Me.cmdPrint_PTH, Me.cmdPrint_BP, Me.cmdPrint_HDDT, Me.cmdPrint_KQT_Lan, Me.cmdPrint_KQT_Lan2, Me.cmdPrint_KQT_LanM1})
        Me.BarManager1.MaxItemId = 29
        '
        'BarDockControl1
        '
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(1242, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 566)
        Me.BarDockControl2.Size = New System.Drawing.Size(1242, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 566)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1242, 0)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 566)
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
        'cmdPrint_All_DSThi1
        '
        Me.cmdPrint_All_DSThi1.Caption = "Danh sách dự thi kết thúc học phần(Cả đợt)"
        Me.cmdPrint_All_DSThi1.Id = 6
        Me.cmdPrint_All_DSThi1.ImageIndex = 16
        Me.cmdPrint_All_DSThi1.Name = "cmdPrint_All_DSThi1"
        Me.cmdPrint_All_DSThi1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_AllDSThi2
        '
        Me.cmdPrint_AllDSThi2.Caption = "Danh sách thi 2 (Cả đợt)"
        Me.cmdPrint_AllDSThi2.Id = 7
        Me.cmdPrint_AllDSThi2.ImageIndex = 16
        Me.cmdPrint_AllDSThi2.Name = "cmdPrint_AllDSThi2"
        '
        'cmdPrint_All_DSThi2
        '
        Me.cmdPrint_All_DSThi2.Caption = "Danh sách kiểm tra giữa kỳ học phần(Cả đợt)"
        Me.cmdPrint_All_DSThi2.Id = 8
        Me.cmdPrint_All_DSThi2.ImageIndex = 16
        Me.cmdPrint_All_DSThi2.Name = "cmdPrint_All_DSThi2"
        Me.cmdPrint_All_DSThi2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdUpdate_SBD
        '
        Me.cmdUpdate_SBD.Caption = "Cập nhật số báo danh"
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
        'cmdPrint_RapPhach
        '
        Me.cmdPrint_RapPhach.Caption = "Biên bản ráp phách thi kết thúc học phần (TA)"
        Me.cmdPrint_RapPhach.Id = 12
        Me.cmdPrint_RapPhach.ImageIndex = 16
        Me.cmdPrint_RapPhach.Name = "cmdPrint_RapPhach"
        Me.cmdPrint_RapPhach.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach_All
        '
        Me.cmdPrint_RapPhach_All.Caption = "Biên bản ráp phách thi kết thúc học phần (TA) (Cả đợt)"
        Me.cmdPrint_RapPhach_All.Id = 13
        Me.cmdPrint_RapPhach_All.ImageIndex = 16
        Me.cmdPrint_RapPhach_All.Name = "cmdPrint_RapPhach_All"
        Me.cmdPrint_RapPhach_All.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach1
        '
        Me.cmdPrint_RapPhach1.Caption = "Biên bản ráp phách thi kết thúc học phần"
        Me.cmdPrint_RapPhach1.Id = 14
        Me.cmdPrint_RapPhach1.ImageIndex = 16
        Me.cmdPrint_RapPhach1.Name = "cmdPrint_RapPhach1"
        Me.cmdPrint_RapPhach1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_RapPhach1_All
        '
        Me.cmdPrint_RapPhach1_All.Caption = "Biên bản ráp phác thi kết thúc học phần (Cả đợt)"
        Me.cmdPrint_RapPhach1_All.Id = 15
        Me.cmdPrint_RapPhach1_All.ImageIndex = 16
        Me.cmdPrint_RapPhach1_All.Name = "cmdPrint_RapPhach1_All"
        Me.cmdPrint_RapPhach1_All.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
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
        Me.cmdPrint_DSDT_CND.Caption = "Danh sách sinh viên dự thi kết thúc học phần"
        Me.cmdPrint_DSDT_CND.Id = 18
        Me.cmdPrint_DSDT_CND.ImageIndex = 16
        Me.cmdPrint_DSDT_CND.Name = "cmdPrint_DSDT_CND"
        '
        'cmdPrint_DSDT_CND_All
        '
        Me.cmdPrint_DSDT_CND_All.Caption = "Danh sách sinh viên dự thi kết thúc học phần (In cả đợt)"
        Me.cmdPrint_DSDT_CND_All.Id = 19
        Me.cmdPrint_DSDT_CND_All.ImageIndex = 16
        Me.cmdPrint_DSDT_CND_All.Name = "cmdPrint_DSDT_CND_All"
        '
        'cmdPrint_DSPT_CND
        '
        Me.cmdPrint_DSPT_CND.Caption = "In lịch thi toàn trường (Cuốn chiếu)"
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
        Me.cmdPrint_DSPT_CND_All.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint_LichThi_All
        '
        Me.cmdPrint_LichThi_All.Caption = "In lịch thi toàn trường"
        Me.cmdPrint_LichThi_All.Id = 22
        Me.cmdPrint_LichThi_All.ImageIndex = 16
        Me.cmdPrint_LichThi_All.Name = "cmdPrint_LichThi_All"
        '
        'txtSophach_tu
        '
        Me.txtSophach_tu.Location = New System.Drawing.Point(616, 5)
        Me.txtSophach_tu.MaxLength = 8
        Me.txtSophach_tu.Name = "txtSophach_tu"
        Me.txtSophach_tu.Size = New System.Drawing.Size(42, 23)
        Me.txtSophach_tu.TabIndex = 218
        Me.txtSophach_tu.Text = "1"
        Me.txtSophach_tu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(526, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 24)
        Me.Label2.TabIndex = 217
        Me.Label2.Text = "Số phách từ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Appearance.Options.UseFont = True
        Me.cmdUpdate.Image = My.Resources.Resources.Save
        Me.cmdUpdate.ImageIndex = 10
        Me.cmdUpdate.ImageList = Me.ImgMain
        Me.cmdUpdate.Location = New System.Drawing.Point(511, 531)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(145, 30)
        Me.cmdUpdate.TabIndex = 204
        Me.cmdUpdate.Text = "Cập nhật Số phách"
        Me.cmdUpdate.Visible = True
        '
        'cmdSave_Phong
        '
        Me.cmdSave_Phong.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_Phong.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_Phong.Appearance.Options.UseFont = True
        Me.cmdSave_Phong.Image = My.Resources.Resources.Save
        Me.cmdSave_Phong.ImageIndex = 10
        Me.cmdSave_Phong.Location = New System.Drawing.Point(662, 531)
        Me.cmdSave_Phong.Name = "cmdSave_Phong"
        Me.cmdSave_Phong.Size = New System.Drawing.Size(164, 30)
        Me.cmdSave_Phong.TabIndex = 204
        Me.cmdSave_Phong.Text = "Đóng túi tự động"
        '
        'radKhongNoiTiep
        '
        Me.radKhongNoiTiep.AutoSize = True
        Me.radKhongNoiTiep.BackColor = System.Drawing.Color.Transparent
        Me.radKhongNoiTiep.Location = New System.Drawing.Point(787, 5)
        Me.radKhongNoiTiep.Name = "radKhongNoiTiep"
        Me.radKhongNoiTiep.Size = New System.Drawing.Size(302, 20)
        Me.radKhongNoiTiep.TabIndex = 104
        Me.radKhongNoiTiep.Text = "Số phách quay trở về 01 khi hết  giải phách"
        Me.radKhongNoiTiep.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(664, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 24)
        Me.Label3.TabIndex = 217
        Me.Label3.Text = "Từ túi:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTu_tui
        '
        Me.txtTu_tui.Location = New System.Drawing.Point(723, 4)
        Me.txtTu_tui.MaxLength = 8
        Me.txtTu_tui.Name = "txtTu_tui"
        Me.txtTu_tui.Size = New System.Drawing.Size(42, 23)
        Me.txtTu_tui.TabIndex = 218
        Me.txtTu_tui.Text = "1"
        Me.txtTu_tui.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmEDU_ToChucThi_DongTuiTuDong_TheoPhong
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1242, 566)
        Me.Controls.Add(Me.txtTu_tui)
        Me.Controls.Add(Me.txtSophach_tu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdPrintList)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdSave_Phong)
        Me.Controls.Add(Me.grcDanhSachThiChon)
        Me.Controls.Add(Me.radKhongNoiTiep)
        Me.Controls.Add(Me.chkAll2)
        Me.Controls.Add(Me.txtTien_to)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbTui_thi)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.trvPhongThi)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.KeyPreview = True
        Me.Name = "frmEDU_ToChucThi_DongTuiTuDong_TheoPhong"
        Me.Text = "DONG TUI TO CHUC THI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grcDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachThiChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdLap_phach As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdXoa_tui As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents trvPhongThi As CalviNo.TreeViewPhongThi
    Friend WithEvents cmbTui_thi As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkAll2 As System.Windows.Forms.CheckBox
    Friend WithEvents Print As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdPrint_DiemSoChu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrin_HoiPhach As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrint_Full As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrint_DoiChieu_PhachSBD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrint_DoiChieu_PhachSBDDiem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrint_SBDDiem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grcDanhSachThiChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThiChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_bao_danh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_phach1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGhi_chu_thi1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTien_to As System.Windows.Forms.TextBox
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cmdPrint_DSThi1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAdd_SV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdRemove_SV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAdd_SBD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdRemove_SVDK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_All_DSThi1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_AllDSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_All_DSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdUpdate_SBD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdUpdate_GhiChu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdEdit_TT_PhongThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_RapPhach1_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSThi1_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_All_DSThi1_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_CND As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSDT_CND_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSPT_CND As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSPT_CND_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_LichThi_All As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_PTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtSophach_tu As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_HDDT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSave_Phong As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents radKhongNoiTiep As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint_KQT_Lan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQT_Lan2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_KQT_LanM1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtTu_tui As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
