<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_InThoiKhoaBieuSinhVien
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_InThoiKhoaBieuSinhVien))
        Dim C1DocEngine1 As C1.C1PrintDocument.C1DocEngine = New C1.C1PrintDocument.C1DocEngine()
        Dim Root1 As C1.C1PrintDocument.DocEngine.Render.Root = New C1.C1PrintDocument.DocEngine.Render.Root()
        Dim DrawelRoot1 As C1.C1PrintDocument.DocEngine.Src.DrawelRoot = New C1.C1PrintDocument.DocEngine.Src.DrawelRoot()
        Dim DrawelText1 As C1.C1PrintDocument.DocEngine.Src.DrawelText = New C1.C1PrintDocument.DocEngine.Src.DrawelText()
        Dim C1DColors1 As C1.C1PrintDocument.DocEngine.Src.C1DColors = New C1.C1PrintDocument.DocEngine.Src.C1DColors()
        Dim Widths1 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths()
        Dim Widths2 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths()
        Dim DrawelText2 As C1.C1PrintDocument.DocEngine.Src.DrawelText = New C1.C1PrintDocument.DocEngine.Src.DrawelText()
        Dim C1DColors2 As C1.C1PrintDocument.DocEngine.Src.C1DColors = New C1.C1PrintDocument.DocEngine.Src.C1DColors()
        Dim Widths3 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths()
        Dim Widths4 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths()
        Dim C1DPageSettings1 As C1.C1PrintDocument.Util.C1DPageSettings = New C1.C1PrintDocument.Util.C1DPageSettings()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.TreeViewLop1 = New Global.CalviNo.TreeViewLop()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGioi_tinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNoi_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcDanhSachChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colHoc_lai1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop_tc1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThoi_gian1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGiao_vien1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCon_trong1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintAll = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.c1r = New C1.Win.C1Report.C1Report()
        Me.C1Prev = New C1.Win.C1PrintPreview.C1PrintPreview()
        Me.PreviewToolBarButton1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton2 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton3 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton4 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton5 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton6 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton7 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton8 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton9 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton10 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton11 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton12 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton13 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton14 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton15 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton16 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton17 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton18 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton19 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton20 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton21 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton22 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton23 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton24 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton25 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton26 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton27 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton28 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton29 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton30 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton31 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton32 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.PreviewToolBarButton33 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.EssToolBarTC1 = New Global.CalviNo.ESSToolBarTC()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Prev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(889, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 14)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Mã sv:"
        '
        'txtMa_sv
        '
        Me.txtMa_sv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMa_sv.Location = New System.Drawing.Point(946, 36)
        Me.txtMa_sv.Name = "txtMa_sv"
        Me.txtMa_sv.Size = New System.Drawing.Size(133, 20)
        Me.txtMa_sv.TabIndex = 55
        '
        'TreeViewLop1
        '
        Me.TreeViewLop1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeViewLop1.BackColor = System.Drawing.Color.Transparent
        Me.TreeViewLop1.dtLop = Nothing
        Me.TreeViewLop1.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.TreeViewLop1.Location = New System.Drawing.Point(3, 36)
        Me.TreeViewLop1.Name = "TreeViewLop1"
        Me.TreeViewLop1.Size = New System.Drawing.Size(264, 532)
        Me.TreeViewLop1.TabIndex = 139
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Location = New System.Drawing.Point(266, 65)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(871, 224)
        Me.grcDanhSach.TabIndex = 216
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSach.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvDanhSach.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSach.Appearance.Row.Options.UseFont = True
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colMa_sv, Me.colHo_ten, Me.colNgay_sinh, Me.colGioi_tinh, Me.colNoi_sinh})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "DANH SÁCH SINH VIÊN"
        '
        'colMa_sv
        '
        Me.colMa_sv.Caption = "Mã SV"
        Me.colMa_sv.FieldName = "Ma_sv"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 0
        Me.colMa_sv.Width = 80
        '
        'colHo_ten
        '
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.ReadOnly = True
        Me.colHo_ten.Visible = True
        Me.colHo_ten.VisibleIndex = 1
        Me.colHo_ten.Width = 120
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
        Me.colNgay_sinh.VisibleIndex = 2
        Me.colNgay_sinh.Width = 100
        '
        'colGioi_tinh
        '
        Me.colGioi_tinh.Caption = "Giới tính"
        Me.colGioi_tinh.FieldName = "Gioi_tinh"
        Me.colGioi_tinh.Name = "colGioi_tinh"
        Me.colGioi_tinh.Visible = True
        Me.colGioi_tinh.VisibleIndex = 3
        '
        'colNoi_sinh
        '
        Me.colNoi_sinh.Caption = "Nơi sinh"
        Me.colNoi_sinh.FieldName = "Noi_sinh"
        Me.colNoi_sinh.Name = "colNoi_sinh"
        Me.colNoi_sinh.Visible = True
        Me.colNoi_sinh.VisibleIndex = 4
        '
        'grcDanhSachChon
        '
        Me.grcDanhSachChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachChon.Location = New System.Drawing.Point(266, 291)
        Me.grcDanhSachChon.MainView = Me.grvDanhSachChon
        Me.grcDanhSachChon.Name = "grcDanhSachChon"
        Me.grcDanhSachChon.Size = New System.Drawing.Size(871, 237)
        Me.grcDanhSachChon.TabIndex = 217
        Me.grcDanhSachChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachChon})
        '
        'grvDanhSachChon
        '
        Me.grvDanhSachChon.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSachChon.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvDanhSachChon.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSachChon.Appearance.Row.Options.UseFont = True
        Me.grvDanhSachChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colHoc_lai1, Me.colKy_hieu1, Me.colTen_mon1, Me.colSo_hoc_trinh1, Me.colTen_lop_tc1, Me.colThoi_gian1, Me.colGiao_vien1, Me.colTen_phong1, Me.colCon_trong1})
        Me.grvDanhSachChon.GridControl = Me.grcDanhSachChon
        Me.grvDanhSachChon.Name = "grvDanhSachChon"
        Me.grvDanhSachChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachChon.OptionsView.ShowGroupPanel = False
        '
        'colHoc_lai1
        '
        Me.colHoc_lai1.Caption = "Học lại"
        Me.colHoc_lai1.FieldName = "Hoc_lai"
        Me.colHoc_lai1.Name = "colHoc_lai1"
        Me.colHoc_lai1.OptionsColumn.ReadOnly = True
        Me.colHoc_lai1.Visible = True
        Me.colHoc_lai1.VisibleIndex = 3
        Me.colHoc_lai1.Width = 32
        '
        'colKy_hieu1
        '
        Me.colKy_hieu1.Caption = "Mã học phần"
        Me.colKy_hieu1.FieldName = "Ky_hieu"
        Me.colKy_hieu1.Name = "colKy_hieu1"
        Me.colKy_hieu1.OptionsColumn.ReadOnly = True
        Me.colKy_hieu1.Visible = True
        Me.colKy_hieu1.VisibleIndex = 0
        Me.colKy_hieu1.Width = 63
        '
        'colTen_mon1
        '
        Me.colTen_mon1.Caption = "Tên học phần"
        Me.colTen_mon1.FieldName = "Ten_mon"
        Me.colTen_mon1.Name = "colTen_mon1"
        Me.colTen_mon1.OptionsColumn.ReadOnly = True
        Me.colTen_mon1.Visible = True
        Me.colTen_mon1.VisibleIndex = 1
        Me.colTen_mon1.Width = 155
        '
        'colSo_hoc_trinh1
        '
        Me.colSo_hoc_trinh1.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh1.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh1.Name = "colSo_hoc_trinh1"
        Me.colSo_hoc_trinh1.OptionsColumn.ReadOnly = True
        Me.colSo_hoc_trinh1.Visible = True
        Me.colSo_hoc_trinh1.VisibleIndex = 4
        Me.colSo_hoc_trinh1.Width = 48
        '
        'colTen_lop_tc1
        '
        Me.colTen_lop_tc1.Caption = "Lớp sinh hoạt tín chỉ"
        Me.colTen_lop_tc1.FieldName = "Ten_lop_tc"
        Me.colTen_lop_tc1.Name = "colTen_lop_tc1"
        Me.colTen_lop_tc1.OptionsColumn.ReadOnly = True
        Me.colTen_lop_tc1.Visible = True
        Me.colTen_lop_tc1.VisibleIndex = 2
        Me.colTen_lop_tc1.Width = 78
        '
        'colThoi_gian1
        '
        Me.colThoi_gian1.Caption = "Thời gian"
        Me.colThoi_gian1.FieldName = "Thoi_gian"
        Me.colThoi_gian1.Name = "colThoi_gian1"
        Me.colThoi_gian1.OptionsColumn.ReadOnly = True
        Me.colThoi_gian1.Visible = True
        Me.colThoi_gian1.VisibleIndex = 5
        Me.colThoi_gian1.Width = 130
        '
        'colGiao_vien1
        '
        Me.colGiao_vien1.Caption = "Giáo viên"
        Me.colGiao_vien1.FieldName = "Ho_ten"
        Me.colGiao_vien1.Name = "colGiao_vien1"
        Me.colGiao_vien1.OptionsColumn.ReadOnly = True
        Me.colGiao_vien1.Visible = True
        Me.colGiao_vien1.VisibleIndex = 6
        Me.colGiao_vien1.Width = 44
        '
        'colTen_phong1
        '
        Me.colTen_phong1.Caption = "Tên phòng"
        Me.colTen_phong1.FieldName = "Ten_phong"
        Me.colTen_phong1.Name = "colTen_phong1"
        Me.colTen_phong1.OptionsColumn.ReadOnly = True
        Me.colTen_phong1.Visible = True
        Me.colTen_phong1.VisibleIndex = 7
        Me.colTen_phong1.Width = 37
        '
        'colCon_trong1
        '
        Me.colCon_trong1.Caption = "Trống"
        Me.colCon_trong1.FieldName = "Con_trong"
        Me.colCon_trong1.Name = "colCon_trong1"
        Me.colCon_trong1.OptionsColumn.ReadOnly = True
        Me.colCon_trong1.Visible = True
        Me.colCon_trong1.VisibleIndex = 8
        Me.colCon_trong1.Width = 38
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
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Appearance.Options.UseFont = True
        Me.btnSearch.ImageIndex = 19
        Me.btnSearch.ImageList = Me.ImgMain
        Me.btnSearch.Location = New System.Drawing.Point(1087, 34)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(49, 26)
        Me.btnSearch.TabIndex = 218
        Me.btnSearch.Text = "Tìm"
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Appearance.Options.UseFont = True
        Me.cmdPrint.ImageIndex = 16
        Me.cmdPrint.ImageList = Me.ImgMain
        Me.cmdPrint.Location = New System.Drawing.Point(916, 532)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(126, 30)
        Me.cmdPrint.TabIndex = 220
        Me.cmdPrint.Text = "In phiếu đăng ký"
        '
        'cmdPrintAll
        '
        Me.cmdPrintAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintAll.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintAll.Appearance.Options.UseFont = True
        Me.cmdPrintAll.ImageIndex = 16
        Me.cmdPrintAll.ImageList = Me.ImgMain
        Me.cmdPrintAll.Location = New System.Drawing.Point(771, 532)
        Me.cmdPrintAll.Name = "cmdPrintAll"
        Me.cmdPrintAll.Size = New System.Drawing.Size(137, 30)
        Me.cmdPrintAll.TabIndex = 221
        Me.cmdPrintAll.Text = "In phiếu theo lớp"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.ImageIndex = 7
        Me.SimpleButton2.ImageList = Me.ImgMain
        Me.SimpleButton2.Location = New System.Drawing.Point(1049, 532)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(87, 30)
        Me.SimpleButton2.TabIndex = 219
        Me.SimpleButton2.Text = "Thoát"
        '
        'C1Prev
        '
        Me.C1Prev.AutoSize = True
        Me.C1Prev.C1DPageSettings = "color:False;landscape:False;margins:100,100,100,100;papersize:850,1100,TABlAHQAd" &
    "ABlAHIA"
        C1DocEngine1.DisplayName = ""
        C1DocEngine1.Name = ""
        C1DocEngine1.rnd = Root1
        DrawelRoot1.bc = Nothing
        DrawelRoot1.bo = Nothing
        DrawelRoot1.dct = Nothing
        DrawelRoot1.f = New System.Drawing.Font("Times New Roman", 20.0!)
        DrawelRoot1.hh = Nothing
        DrawelRoot1.i = CType(1, Long)
        DrawelRoot1.ib = Nothing
        DrawelRoot1.iba = Nothing
        DrawelRoot1.mi = Nothing
        DrawelRoot1.n = "root"
        DrawelRoot1.oi = Nothing
        DrawelRoot1.pa = Nothing
        C1DColors1.Bottom = System.Drawing.Color.LightGreen
        C1DColors1.Left = System.Drawing.Color.LightGreen
        C1DColors1.Right = System.Drawing.Color.LightGreen
        C1DColors1.Top = System.Drawing.Color.Gray
        DrawelText1.bc = C1DColors1
        DrawelText1.bl = 1
        DrawelText1.bo = Widths1
        DrawelText1.cb = System.Drawing.Color.GhostWhite
        DrawelText1.cf = System.Drawing.Color.Blue
        DrawelText1.f = New System.Drawing.Font("Times New Roman", 18.0!)
        DrawelText1.gn = Nothing
        DrawelText1.gt = Nothing
        DrawelText1.hh = Nothing
        DrawelText1.i = CType(3, Long)
        DrawelText1.ib = Nothing
        DrawelText1.iba = Nothing
        DrawelText1.mi = Nothing
        DrawelText1.n = "text"
        DrawelText1.oi = Nothing
        DrawelText1.pa = Widths2
        DrawelText1.s = Nothing
        DrawelText1.sp = Nothing
        DrawelText1.t = "Generated on Saturday, October 18, 2011"
        DrawelText1.th = C1.C1PrintDocument.DocEngine.Src.Names.HorzTextAlignment.Far
        DrawelText1.ud = Nothing
        DrawelText1.ww = Nothing
        DrawelText1.xx = Nothing
        DrawelText1.yy = Nothing
        DrawelRoot1.pf = DrawelText1
        C1DColors2.Bottom = System.Drawing.Color.Gray
        C1DColors2.Left = System.Drawing.Color.LightGreen
        C1DColors2.Right = System.Drawing.Color.LightGreen
        C1DColors2.Top = System.Drawing.Color.LightGreen
        DrawelText2.bc = C1DColors2
        DrawelText2.bl = 1
        DrawelText2.bo = Widths3
        DrawelText2.cb = System.Drawing.Color.GhostWhite
        DrawelText2.cf = System.Drawing.Color.Blue
        DrawelText2.f = New System.Drawing.Font("Times New Roman", 18.0!)
        DrawelText2.gn = "#p"
        DrawelText2.gt = "#P"
        DrawelText2.hh = Nothing
        DrawelText2.i = CType(2, Long)
        DrawelText2.ib = Nothing
        DrawelText2.iba = Nothing
        DrawelText2.mi = Nothing
        DrawelText2.n = "text"
        DrawelText2.oi = Nothing
        DrawelText2.pa = Widths4
        DrawelText2.s = Nothing
        DrawelText2.sp = Nothing
        DrawelText2.t = "Page #p of #P"
        DrawelText2.th = C1.C1PrintDocument.DocEngine.Src.Names.HorzTextAlignment.Far
        DrawelText2.ud = Nothing
        DrawelText2.ww = Nothing
        DrawelText2.xx = Nothing
        DrawelText2.yy = Nothing
        DrawelRoot1.ph = DrawelText2
        DrawelRoot1.ps = C1DPageSettings1
        DrawelRoot1.rf = True
        DrawelRoot1.s = "block,ttb"
        DrawelRoot1.sp = Nothing
        DrawelRoot1.ud = Nothing
        DrawelRoot1.ww = Nothing
        DrawelRoot1.xx = Nothing
        DrawelRoot1.yy = Nothing
        C1DocEngine1.src = DrawelRoot1
        Me.C1Prev.Document = C1DocEngine1
        Me.C1Prev.Location = New System.Drawing.Point(332, 365)
        Me.C1Prev.Name = "C1Prev"
        Me.C1Prev.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1Prev.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Prev.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1Prev.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Prev.NavigationBar.OutlineView.Indent = 19
        Me.C1Prev.NavigationBar.OutlineView.ItemHeight = 16
        Me.C1Prev.NavigationBar.OutlineView.TabIndex = 0
        Me.C1Prev.NavigationBar.OutlineView.Visible = False
        Me.C1Prev.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.C1Prev.NavigationBar.TabIndex = 2
        Me.C1Prev.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.C1Prev.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1Prev.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Prev.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.C1Prev.NavigationBar.ThumbnailsView.Visible = False
        Me.C1Prev.NavigationBar.Visible = False
        Me.C1Prev.NavigationBar.Width = 160
        Me.C1Prev.PreviewPane.StartPageIdx = 0
        Me.C1Prev.PreviewPane.ZoomFactor = CType(0.04997979!, Single)
        Me.C1Prev.PreviewPane.ZoomPercent = 5
        Me.C1Prev.PreviewPane.ZoomSteps = New Single() {CType(0.05!, Single), CType(0.125!, Single), CType(0.25!, Single), CType(0.3333!, Single), CType(0.5!, Single), CType(0.6667!, Single), CType(0.75!, Single), CType(1.0!, Single), CType(1.25!, Single), CType(1.5!, Single), CType(2.0!, Single), CType(3.0!, Single), CType(4.0!, Single), CType(6.0!, Single), CType(8.0!, Single), CType(10.0!, Single)}
        Me.C1Prev.Size = New System.Drawing.Size(443, 93)
        Me.C1Prev.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.C1Prev.Splitter.Width = 3
        Me.C1Prev.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1Prev.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Prev.StatusBar.TabIndex = 4
        Me.C1Prev.StatusBar.Text = "Ready"
        Me.C1Prev.TabIndex = 222
        Me.C1Prev.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.PreviewToolBarButton1, Me.PreviewToolBarButton2, Me.PreviewToolBarButton3, Me.PreviewToolBarButton4, Me.PreviewToolBarButton5, Me.PreviewToolBarButton6, Me.PreviewToolBarButton7, Me.PreviewToolBarButton8, Me.PreviewToolBarButton9, Me.PreviewToolBarButton10, Me.PreviewToolBarButton11, Me.PreviewToolBarButton12, Me.PreviewToolBarButton13, Me.PreviewToolBarButton14, Me.PreviewToolBarButton15, Me.PreviewToolBarButton16, Me.PreviewToolBarButton17, Me.PreviewToolBarButton18, Me.PreviewToolBarButton19, Me.PreviewToolBarButton20, Me.PreviewToolBarButton21, Me.PreviewToolBarButton22, Me.PreviewToolBarButton23, Me.PreviewToolBarButton24, Me.PreviewToolBarButton25, Me.PreviewToolBarButton26, Me.PreviewToolBarButton27, Me.PreviewToolBarButton28, Me.PreviewToolBarButton29, Me.PreviewToolBarButton30, Me.PreviewToolBarButton31, Me.PreviewToolBarButton32, Me.PreviewToolBarButton33})
        Me.C1Prev.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1Prev.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'PreviewToolBarButton1
        '
        Me.PreviewToolBarButton1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FileOpen
        Me.PreviewToolBarButton1.ImageIndex = 0
        Me.PreviewToolBarButton1.Name = "PreviewToolBarButton1"
        Me.PreviewToolBarButton1.ToolTipText = "File Open"
        '
        'PreviewToolBarButton2
        '
        Me.PreviewToolBarButton2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FileSave
        Me.PreviewToolBarButton2.Enabled = False
        Me.PreviewToolBarButton2.ImageIndex = 1
        Me.PreviewToolBarButton2.Name = "PreviewToolBarButton2"
        Me.PreviewToolBarButton2.ToolTipText = "File Save"
        '
        'PreviewToolBarButton3
        '
        Me.PreviewToolBarButton3.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Print
        Me.PreviewToolBarButton3.Enabled = False
        Me.PreviewToolBarButton3.ImageIndex = 2
        Me.PreviewToolBarButton3.Name = "PreviewToolBarButton3"
        Me.PreviewToolBarButton3.ToolTipText = "Print"
        '
        'PreviewToolBarButton4
        '
        Me.PreviewToolBarButton4.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.PageSetup
        Me.PreviewToolBarButton4.ImageIndex = 3
        Me.PreviewToolBarButton4.Name = "PreviewToolBarButton4"
        Me.PreviewToolBarButton4.ToolTipText = "Page Setup"
        '
        'PreviewToolBarButton5
        '
        Me.PreviewToolBarButton5.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Reflow
        Me.PreviewToolBarButton5.Enabled = False
        Me.PreviewToolBarButton5.ImageIndex = 4
        Me.PreviewToolBarButton5.Name = "PreviewToolBarButton5"
        Me.PreviewToolBarButton5.ToolTipText = "Reflow"
        '
        'PreviewToolBarButton6
        '
        Me.PreviewToolBarButton6.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Stop
        Me.PreviewToolBarButton6.ImageIndex = 5
        Me.PreviewToolBarButton6.Name = "PreviewToolBarButton6"
        Me.PreviewToolBarButton6.ToolTipText = "Stop"
        Me.PreviewToolBarButton6.Visible = False
        '
        'PreviewToolBarButton7
        '
        Me.PreviewToolBarButton7.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton7.Name = "PreviewToolBarButton7"
        Me.PreviewToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'PreviewToolBarButton8
        '
        Me.PreviewToolBarButton8.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GroupShowHide
        Me.PreviewToolBarButton8.ImageIndex = 6
        Me.PreviewToolBarButton8.Name = "PreviewToolBarButton8"
        Me.PreviewToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton8.ToolTipText = "Show Navigation Bar"
        '
        'PreviewToolBarButton9
        '
        Me.PreviewToolBarButton9.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton9.Name = "PreviewToolBarButton9"
        Me.PreviewToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'PreviewToolBarButton10
        '
        Me.PreviewToolBarButton10.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Pan
        Me.PreviewToolBarButton10.Enabled = False
        Me.PreviewToolBarButton10.ImageIndex = 7
        Me.PreviewToolBarButton10.Name = "PreviewToolBarButton10"
        Me.PreviewToolBarButton10.Pushed = True
        Me.PreviewToolBarButton10.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton10.ToolTipText = "Hand Tool"
        '
        'PreviewToolBarButton11
        '
        Me.PreviewToolBarButton11.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomTool
        Me.PreviewToolBarButton11.Enabled = False
        Me.PreviewToolBarButton11.ImageIndex = 8
        Me.PreviewToolBarButton11.Name = "PreviewToolBarButton11"
        Me.PreviewToolBarButton11.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.PreviewToolBarButton11.ToolTipText = "Zoom Tool"
        '
        'PreviewToolBarButton12
        '
        Me.PreviewToolBarButton12.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomOutTool
        Me.PreviewToolBarButton12.Enabled = False
        Me.PreviewToolBarButton12.ImageIndex = 25
        Me.PreviewToolBarButton12.Name = "PreviewToolBarButton12"
        Me.PreviewToolBarButton12.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.PreviewToolBarButton12.ToolTipText = "Zoom Out Tool"
        Me.PreviewToolBarButton12.Visible = False
        '
        'PreviewToolBarButton13
        '
        Me.PreviewToolBarButton13.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.TextTool
        Me.PreviewToolBarButton13.Enabled = False
        Me.PreviewToolBarButton13.ImageIndex = 9
        Me.PreviewToolBarButton13.Name = "PreviewToolBarButton13"
        Me.PreviewToolBarButton13.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton13.ToolTipText = "Select Text"
        Me.PreviewToolBarButton13.Visible = False
        '
        'PreviewToolBarButton14
        '
        Me.PreviewToolBarButton14.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Find
        Me.PreviewToolBarButton14.Enabled = False
        Me.PreviewToolBarButton14.ImageIndex = 10
        Me.PreviewToolBarButton14.Name = "PreviewToolBarButton14"
        Me.PreviewToolBarButton14.ToolTipText = "Find Text"
        '
        'PreviewToolBarButton15
        '
        Me.PreviewToolBarButton15.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton15.Name = "PreviewToolBarButton15"
        Me.PreviewToolBarButton15.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'PreviewToolBarButton16
        '
        Me.PreviewToolBarButton16.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.FirstPage
        Me.PreviewToolBarButton16.Enabled = False
        Me.PreviewToolBarButton16.ImageIndex = 11
        Me.PreviewToolBarButton16.Name = "PreviewToolBarButton16"
        Me.PreviewToolBarButton16.ToolTipText = "First Page"
        '
        'PreviewToolBarButton17
        '
        Me.PreviewToolBarButton17.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.PreviousPage
        Me.PreviewToolBarButton17.Enabled = False
        Me.PreviewToolBarButton17.ImageIndex = 12
        Me.PreviewToolBarButton17.Name = "PreviewToolBarButton17"
        Me.PreviewToolBarButton17.ToolTipText = "Previous Page"
        '
        'PreviewToolBarButton18
        '
        Me.PreviewToolBarButton18.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.NextPage
        Me.PreviewToolBarButton18.Enabled = False
        Me.PreviewToolBarButton18.ImageIndex = 13
        Me.PreviewToolBarButton18.Name = "PreviewToolBarButton18"
        Me.PreviewToolBarButton18.ToolTipText = "Next Page"
        '
        'PreviewToolBarButton19
        '
        Me.PreviewToolBarButton19.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.LastPage
        Me.PreviewToolBarButton19.Enabled = False
        Me.PreviewToolBarButton19.ImageIndex = 14
        Me.PreviewToolBarButton19.Name = "PreviewToolBarButton19"
        Me.PreviewToolBarButton19.ToolTipText = "Last Page"
        '
        'PreviewToolBarButton20
        '
        Me.PreviewToolBarButton20.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton20.Name = "PreviewToolBarButton20"
        Me.PreviewToolBarButton20.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'PreviewToolBarButton21
        '
        Me.PreviewToolBarButton21.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.PrevView
        Me.PreviewToolBarButton21.Enabled = False
        Me.PreviewToolBarButton21.ImageIndex = 15
        Me.PreviewToolBarButton21.Name = "PreviewToolBarButton21"
        Me.PreviewToolBarButton21.ToolTipText = "Previous View"
        Me.PreviewToolBarButton21.Visible = False
        '
        'PreviewToolBarButton22
        '
        Me.PreviewToolBarButton22.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.NextView
        Me.PreviewToolBarButton22.Enabled = False
        Me.PreviewToolBarButton22.ImageIndex = 16
        Me.PreviewToolBarButton22.Name = "PreviewToolBarButton22"
        Me.PreviewToolBarButton22.ToolTipText = "Next View"
        Me.PreviewToolBarButton22.Visible = False
        '
        'PreviewToolBarButton23
        '
        Me.PreviewToolBarButton23.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton23.Name = "PreviewToolBarButton23"
        Me.PreviewToolBarButton23.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.PreviewToolBarButton23.Visible = False
        '
        'PreviewToolBarButton24
        '
        Me.PreviewToolBarButton24.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomOut
        Me.PreviewToolBarButton24.Enabled = False
        Me.PreviewToolBarButton24.ImageIndex = 17
        Me.PreviewToolBarButton24.Name = "PreviewToolBarButton24"
        Me.PreviewToolBarButton24.ToolTipText = "Zoom Out"
        Me.PreviewToolBarButton24.Visible = False
        '
        'PreviewToolBarButton25
        '
        Me.PreviewToolBarButton25.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomIn
        Me.PreviewToolBarButton25.Enabled = False
        Me.PreviewToolBarButton25.ImageIndex = 18
        Me.PreviewToolBarButton25.Name = "PreviewToolBarButton25"
        Me.PreviewToolBarButton25.ToolTipText = "Zoom In"
        Me.PreviewToolBarButton25.Visible = False
        '
        'PreviewToolBarButton26
        '
        Me.PreviewToolBarButton26.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton26.Name = "PreviewToolBarButton26"
        Me.PreviewToolBarButton26.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.PreviewToolBarButton26.Visible = False
        '
        'PreviewToolBarButton27
        '
        Me.PreviewToolBarButton27.Action = CType(22, C1.Win.C1PrintPreview.ToolBarButtonActionEnum)
        Me.PreviewToolBarButton27.Enabled = False
        Me.PreviewToolBarButton27.ImageIndex = 19
        Me.PreviewToolBarButton27.Name = "PreviewToolBarButton27"
        Me.PreviewToolBarButton27.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton27.ToolTipText = "Actual Size"
        '
        'PreviewToolBarButton28
        '
        Me.PreviewToolBarButton28.Action = CType(23, C1.Win.C1PrintPreview.ToolBarButtonActionEnum)
        Me.PreviewToolBarButton28.Enabled = False
        Me.PreviewToolBarButton28.ImageIndex = 20
        Me.PreviewToolBarButton28.Name = "PreviewToolBarButton28"
        Me.PreviewToolBarButton28.Pushed = True
        Me.PreviewToolBarButton28.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton28.ToolTipText = "Full Page"
        '
        'PreviewToolBarButton29
        '
        Me.PreviewToolBarButton29.Action = CType(24, C1.Win.C1PrintPreview.ToolBarButtonActionEnum)
        Me.PreviewToolBarButton29.Enabled = False
        Me.PreviewToolBarButton29.ImageIndex = 21
        Me.PreviewToolBarButton29.Name = "PreviewToolBarButton29"
        Me.PreviewToolBarButton29.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton29.ToolTipText = "Page Width"
        '
        'PreviewToolBarButton30
        '
        Me.PreviewToolBarButton30.Action = CType(25, C1.Win.C1PrintPreview.ToolBarButtonActionEnum)
        Me.PreviewToolBarButton30.Enabled = False
        Me.PreviewToolBarButton30.ImageIndex = 22
        Me.PreviewToolBarButton30.Name = "PreviewToolBarButton30"
        Me.PreviewToolBarButton30.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.PreviewToolBarButton30.ToolTipText = "Two Pages"
        '
        'PreviewToolBarButton31
        '
        Me.PreviewToolBarButton31.Action = CType(26, C1.Win.C1PrintPreview.ToolBarButtonActionEnum)
        Me.PreviewToolBarButton31.Enabled = False
        Me.PreviewToolBarButton31.ImageIndex = 23
        Me.PreviewToolBarButton31.Name = "PreviewToolBarButton31"
        Me.PreviewToolBarButton31.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.PreviewToolBarButton31.ToolTipText = "Four Pages"
        '
        'PreviewToolBarButton32
        '
        Me.PreviewToolBarButton32.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.PreviewToolBarButton32.Name = "PreviewToolBarButton32"
        Me.PreviewToolBarButton32.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.PreviewToolBarButton32.Visible = False
        '
        'PreviewToolBarButton33
        '
        Me.PreviewToolBarButton33.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Help
        Me.PreviewToolBarButton33.ImageIndex = 24
        Me.PreviewToolBarButton33.Name = "PreviewToolBarButton33"
        Me.PreviewToolBarButton33.ToolTipText = "Help"
        Me.PreviewToolBarButton33.Visible = False
        '
        'EssToolBarTC1
        '
        Me.EssToolBarTC1.BackColor = System.Drawing.Color.Transparent
        Me.EssToolBarTC1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EssToolBarTC1.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssToolBarTC1.Location = New System.Drawing.Point(0, 0)
        Me.EssToolBarTC1.Name = "EssToolBarTC1"
        Me.EssToolBarTC1.Size = New System.Drawing.Size(1139, 33)
        Me.EssToolBarTC1.TabIndex = 223
        '
        'lorlaVia_InThoiKhoaBieuSinhVien
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1139, 566)
        Me.Controls.Add(Me.EssToolBarTC1)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdPrintAll)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.grcDanhSachChon)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.TreeViewLop1)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1Prev)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.Name = "lorlaVia_InThoiKhoaBieuSinhVien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "THỜI KHÓA BIỂU SINH VIÊN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Prev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents TreeViewLop1 As Global.CalviNo.TreeViewLop
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNoi_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGioi_tinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcDanhSachChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colHoc_lai1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop_tc1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThoi_gian1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGiao_vien1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_phong1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCon_trong1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrintAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents c1r As C1.Win.C1Report.C1Report
    Public WithEvents C1Prev As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents PreviewToolBarButton1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton2 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton3 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton4 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton5 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton6 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton7 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton8 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton9 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton10 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton11 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton12 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton13 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton14 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton15 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton16 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton17 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton18 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton19 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton20 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton21 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton22 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton23 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton24 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton25 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton26 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton27 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton28 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton29 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton30 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton31 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton32 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents PreviewToolBarButton33 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents EssToolBarTC1 As Global.CalviNo.ESSToolBarTC
End Class
