<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_VanBangChungChi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_VanBangChungChi))
        Me.optAllNganh12 = New System.Windows.Forms.CheckBox()
        Me.optAllNganh11 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbLan_xet1 = New System.Windows.Forms.ComboBox()
        Me.trvLop1 = New CalviNo.TreeViewLop()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_Dem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTBCHT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colXep_hang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNoi_sinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_do = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcDanhSachChon = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSachChon = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMa_sv1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_Dem1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNgay_sinh1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTBCHT1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colXep_hang1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNoi_sinh1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSCap = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdExport1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdExport2 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSThi = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrint_DSThi2 = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdTongHop = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbLoaiChungChi = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkKhong_Dat = New System.Windows.Forms.CheckBox()
        Me.txtTBCMH = New DevExpress.XtraEditors.TextEdit()
        Me.lblTBCMH = New System.Windows.Forms.Label()
        Me.lblTBCHT = New System.Windows.Forms.Label()
        Me.txtTBCHT = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDo_dai_So_van_bang = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTien_to_SoVaoSo = New System.Windows.Forms.TextBox()
        Me.btnSave_SoVaoSo = New System.Windows.Forms.Button()
        Me.txtTu_So_SoVaoSo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdUpdate_TT = New System.Windows.Forms.Button()
        Me.dtmDen_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHoi_dong_thi = New System.Windows.Forms.TextBox()
        Me.dtmTu_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.lblHo_ten = New System.Windows.Forms.Label()
        Me.cmdPrint_ChungChi = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpNgayQD = New System.Windows.Forms.DateTimePicker()
        Me.colSo_vao_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoi_dong_thi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_ngay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_ngay = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSachChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSachChon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTBCHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optAllNganh12
        '
        Me.optAllNganh12.BackColor = System.Drawing.Color.Transparent
        Me.optAllNganh12.Location = New System.Drawing.Point(277, 114)
        Me.optAllNganh12.Name = "optAllNganh12"
        Me.optAllNganh12.Size = New System.Drawing.Size(102, 19)
        Me.optAllNganh12.TabIndex = 144
        Me.optAllNganh12.Text = "Chọn tất cả "
        Me.optAllNganh12.UseVisualStyleBackColor = False
        '
        'optAllNganh11
        '
        Me.optAllNganh11.BackColor = System.Drawing.Color.Transparent
        Me.optAllNganh11.Location = New System.Drawing.Point(281, 167)
        Me.optAllNganh11.Name = "optAllNganh11"
        Me.optAllNganh11.Size = New System.Drawing.Size(102, 19)
        Me.optAllNganh11.TabIndex = 143
        Me.optAllNganh11.Text = "Chọn tất cả "
        Me.optAllNganh11.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1097, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 23)
        Me.Label11.TabIndex = 138
        Me.Label11.Text = "Lần xét:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLan_xet1
        '
        Me.cmbLan_xet1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLan_xet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLan_xet1.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbLan_xet1.Location = New System.Drawing.Point(1157, 29)
        Me.cmbLan_xet1.Name = "cmbLan_xet1"
        Me.cmbLan_xet1.Size = New System.Drawing.Size(41, 23)
        Me.cmbLan_xet1.TabIndex = 148
        '
        'trvLop1
        '
        Me.trvLop1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLop1.BackColor = System.Drawing.Color.Transparent
        Me.trvLop1.dtLop = Nothing
        Me.trvLop1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.trvLop1.Location = New System.Drawing.Point(-1, 7)
        Me.trvLop1.Name = "trvLop1"
        Me.trvLop1.Size = New System.Drawing.Size(250, 556)
        Me.trvLop1.TabIndex = 139
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(258, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(704, 19)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Chứng chỉ GDQP thì điểm các môn có TBCMH>=4.0, Điểm TBC >=5.0; Chứng chỉ GDTC thì" & _
            " điểm các môn có TBCMH>=4.0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Location = New System.Drawing.Point(252, 189)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(946, 164)
        Me.grcDanhSach.TabIndex = 236
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colMa_sv, Me.colHo_ten, Me.colHo_Dem, Me.colTen, Me.colNgay_sinh, Me.colTen_lop, Me.colTBCHT, Me.colXep_hang, Me.colNoi_sinh, Me.colLy_do})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 48
        '
        'colMa_sv
        '
        Me.colMa_sv.Caption = "Mã SV"
        Me.colMa_sv.FieldName = "Ma_sv"
        Me.colMa_sv.Name = "colMa_sv"
        Me.colMa_sv.OptionsColumn.ReadOnly = True
        Me.colMa_sv.Visible = True
        Me.colMa_sv.VisibleIndex = 1
        Me.colMa_sv.Width = 83
        '
        'colHo_ten
        '
        Me.colHo_ten.Caption = "Họ tên"
        Me.colHo_ten.FieldName = "Ho_ten"
        Me.colHo_ten.Name = "colHo_ten"
        Me.colHo_ten.OptionsColumn.ReadOnly = True
        Me.colHo_ten.Width = 166
        '
        'colHo_Dem
        '
        Me.colHo_Dem.Caption = "Họ đệm"
        Me.colHo_Dem.FieldName = "Ho_Dem"
        Me.colHo_Dem.Name = "colHo_Dem"
        Me.colHo_Dem.Visible = True
        Me.colHo_Dem.VisibleIndex = 2
        Me.colHo_Dem.Width = 102
        '
        'colTen
        '
        Me.colTen.Caption = "Tên"
        Me.colTen.FieldName = "Ten"
        Me.colTen.Name = "colTen"
        Me.colTen.Visible = True
        Me.colTen.VisibleIndex = 3
        Me.colTen.Width = 66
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
        Me.colNgay_sinh.VisibleIndex = 4
        Me.colNgay_sinh.Width = 88
        '
        'colTen_lop
        '
        Me.colTen_lop.Caption = "Lớp"
        Me.colTen_lop.FieldName = "Ten_lop"
        Me.colTen_lop.Name = "colTen_lop"
        Me.colTen_lop.Visible = True
        Me.colTen_lop.VisibleIndex = 5
        Me.colTen_lop.Width = 43
        '
        'colTBCHT
        '
        Me.colTBCHT.Caption = "TBCHT"
        Me.colTBCHT.FieldName = "TBCHT"
        Me.colTBCHT.Name = "colTBCHT"
        Me.colTBCHT.Visible = True
        Me.colTBCHT.VisibleIndex = 6
        Me.colTBCHT.Width = 43
        '
        'colXep_hang
        '
        Me.colXep_hang.Caption = "Xếp loại"
        Me.colXep_hang.FieldName = "Xep_hang"
        Me.colXep_hang.Name = "colXep_hang"
        Me.colXep_hang.Visible = True
        Me.colXep_hang.VisibleIndex = 7
        Me.colXep_hang.Width = 63
        '
        'colNoi_sinh
        '
        Me.colNoi_sinh.Caption = "Nơi sinh"
        Me.colNoi_sinh.FieldName = "Noi_sinh"
        Me.colNoi_sinh.Name = "colNoi_sinh"
        Me.colNoi_sinh.Visible = True
        Me.colNoi_sinh.VisibleIndex = 8
        Me.colNoi_sinh.Width = 50
        '
        'colLy_do
        '
        Me.colLy_do.Caption = "Ghi chú"
        Me.colLy_do.FieldName = "Ly_do"
        Me.colLy_do.Name = "colLy_do"
        Me.colLy_do.Visible = True
        Me.colLy_do.VisibleIndex = 9
        Me.colLy_do.Width = 117
        '
        'grcDanhSachChon
        '
        Me.grcDanhSachChon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSachChon.Location = New System.Drawing.Point(252, 389)
        Me.grcDanhSachChon.MainView = Me.grvDanhSachChon
        Me.grcDanhSachChon.Name = "grcDanhSachChon"
        Me.grcDanhSachChon.Size = New System.Drawing.Size(946, 142)
        Me.grcDanhSachChon.TabIndex = 236
        Me.grcDanhSachChon.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSachChon})
        '
        'grvDanhSachChon
        '
        Me.grvDanhSachChon.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon1, Me.colMa_sv1, Me.colHo_ten1, Me.colHo_Dem1, Me.colTen1, Me.colNgay_sinh1, Me.colTen_lop1, Me.colTBCHT1, Me.colXep_hang1, Me.colNoi_sinh1, Me.colSo_vao_so, Me.colTu_ngay, Me.colDen_ngay, Me.colHoi_dong_thi})
        Me.grvDanhSachChon.GridControl = Me.grcDanhSachChon
        Me.grvDanhSachChon.Name = "grvDanhSachChon"
        Me.grvDanhSachChon.OptionsSelection.MultiSelect = True
        Me.grvDanhSachChon.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSachChon.OptionsView.ShowGroupPanel = False
        Me.grvDanhSachChon.OptionsView.ShowViewCaption = True
        Me.grvDanhSachChon.ViewCaption = "DANH SÁCH SINH VIÊN ĐƯỢC CẤP CHỨNG CHỈ: 0"
        '
        'colChon1
        '
        Me.colChon1.Caption = "Chọn"
        Me.colChon1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon1.FieldName = "Chon"
        Me.colChon1.Name = "colChon1"
        Me.colChon1.Visible = True
        Me.colChon1.VisibleIndex = 0
        Me.colChon1.Width = 64
        '
        'colMa_sv1
        '
        Me.colMa_sv1.Caption = "Mã SV"
        Me.colMa_sv1.FieldName = "Ma_sv"
        Me.colMa_sv1.Name = "colMa_sv1"
        Me.colMa_sv1.OptionsColumn.ReadOnly = True
        Me.colMa_sv1.Visible = True
        Me.colMa_sv1.VisibleIndex = 1
        Me.colMa_sv1.Width = 73
        '
        'colHo_ten1
        '
        Me.colHo_ten1.Caption = "Họ tên"
        Me.colHo_ten1.FieldName = "Ho_ten"
        Me.colHo_ten1.Name = "colHo_ten1"
        Me.colHo_ten1.OptionsColumn.ReadOnly = True
        Me.colHo_ten1.Width = 212
        '
        'colHo_Dem1
        '
        Me.colHo_Dem1.Caption = "Họ đệm"
        Me.colHo_Dem1.FieldName = "Ho_Dem"
        Me.colHo_Dem1.Name = "colHo_Dem1"
        Me.colHo_Dem1.Visible = True
        Me.colHo_Dem1.VisibleIndex = 2
        Me.colHo_Dem1.Width = 87
        '
        'colTen1
        '
        Me.colTen1.Caption = "Tên"
        Me.colTen1.FieldName = "Ten"
        Me.colTen1.Name = "colTen1"
        Me.colTen1.Visible = True
        Me.colTen1.VisibleIndex = 3
        Me.colTen1.Width = 81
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
        Me.colNgay_sinh1.VisibleIndex = 4
        Me.colNgay_sinh1.Width = 83
        '
        'colTen_lop1
        '
        Me.colTen_lop1.Caption = "Lớp"
        Me.colTen_lop1.FieldName = "Ten_lop"
        Me.colTen_lop1.Name = "colTen_lop1"
        Me.colTen_lop1.Visible = True
        Me.colTen_lop1.VisibleIndex = 5
        Me.colTen_lop1.Width = 50
        '
        'colTBCHT1
        '
        Me.colTBCHT1.Caption = "TBCHT"
        Me.colTBCHT1.FieldName = "TBCHT"
        Me.colTBCHT1.Name = "colTBCHT1"
        Me.colTBCHT1.Visible = True
        Me.colTBCHT1.VisibleIndex = 6
        Me.colTBCHT1.Width = 46
        '
        'colXep_hang1
        '
        Me.colXep_hang1.Caption = "Xếp loại"
        Me.colXep_hang1.FieldName = "Xep_hang"
        Me.colXep_hang1.Name = "colXep_hang1"
        Me.colXep_hang1.Visible = True
        Me.colXep_hang1.VisibleIndex = 7
        Me.colXep_hang1.Width = 83
        '
        'colNoi_sinh1
        '
        Me.colNoi_sinh1.Caption = "Nơi sinh"
        Me.colNoi_sinh1.FieldName = "Noi_sinh"
        Me.colNoi_sinh1.Name = "colNoi_sinh1"
        Me.colNoi_sinh1.Visible = True
        Me.colNoi_sinh1.VisibleIndex = 8
        Me.colNoi_sinh1.Width = 136
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint1), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint2), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdPrint_DSCap)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdPrint1
        '
        Me.cmdPrint1.Caption = "Sinh viên chưa xét"
        Me.cmdPrint1.Id = 0
        Me.cmdPrint1.ImageIndex = 16
        Me.cmdPrint1.Name = "cmdPrint1"
        Me.cmdPrint1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdPrint2
        '
        Me.cmdPrint2.Caption = "Danh sách sinh viên đạt chứng chỉ"
        Me.cmdPrint2.Id = 1
        Me.cmdPrint2.ImageIndex = 16
        Me.cmdPrint2.Name = "cmdPrint2"
        '
        'cmdPrint_DSCap
        '
        Me.cmdPrint_DSCap.Caption = "Danh sách sinh viên được cấp chứng chỉ"
        Me.cmdPrint_DSCap.Id = 15
        Me.cmdPrint_DSCap.ImageIndex = 16
        Me.cmdPrint_DSCap.Name = "cmdPrint_DSCap"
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdPrint1, Me.cmdPrint2, Me.cmdExport1, Me.cmdExport2, Me.cmdPrint_DSThi, Me.cmdPrint_DSThi2, Me.cmdPrint_DSCap})
        Me.BarManager1.MaxItemId = 16
        '
        'BarDockControl1
        '
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(1204, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 566)
        Me.BarDockControl2.Size = New System.Drawing.Size(1204, 0)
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
        Me.BarDockControl4.Location = New System.Drawing.Point(1204, 0)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 566)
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
        'cmdExport1
        '
        Me.cmdExport1.Caption = "Xuất DS chưa xét"
        Me.cmdExport1.Id = 11
        Me.cmdExport1.ImageIndex = 6
        Me.cmdExport1.Name = "cmdExport1"
        '
        'cmdExport2
        '
        Me.cmdExport2.Caption = "Xuất DS đã xét"
        Me.cmdExport2.Id = 12
        Me.cmdExport2.ImageIndex = 6
        Me.cmdExport2.Name = "cmdExport2"
        '
        'cmdPrint_DSThi
        '
        Me.cmdPrint_DSThi.Caption = "In danh sách thi (Viết)"
        Me.cmdPrint_DSThi.Id = 13
        Me.cmdPrint_DSThi.ImageIndex = 16
        Me.cmdPrint_DSThi.Name = "cmdPrint_DSThi"
        '
        'cmdPrint_DSThi2
        '
        Me.cmdPrint_DSThi2.Caption = "Danh sách thi (Vấn đáp)"
        Me.cmdPrint_DSThi2.Id = 14
        Me.cmdPrint_DSThi2.ImageIndex = 16
        Me.cmdPrint_DSThi2.Name = "cmdPrint_DSThi2"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport1), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdExport2)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(1100, 537)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(101, 25)
        Me.cmdClose.TabIndex = 260
        Me.cmdClose.Text = "Thoát"
        '
        'cmdTongHop
        '
        Me.cmdTongHop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTongHop.ImageIndex = 15
        Me.cmdTongHop.ImageList = Me.ImgMain
        Me.cmdTongHop.Location = New System.Drawing.Point(886, 538)
        Me.cmdTongHop.Name = "cmdTongHop"
        Me.cmdTongHop.Size = New System.Drawing.Size(101, 25)
        Me.cmdTongHop.TabIndex = 260
        Me.cmdTongHop.Text = "Thống kê"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.ImageList = Me.ImgMain
        Me.cmdAdd.Location = New System.Drawing.Point(1048, 358)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(71, 25)
        Me.cmdAdd.TabIndex = 260
        Me.cmdAdd.Text = "Thêm"
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.ImageIndex = 4
        Me.cmdRemove.ImageList = Me.ImgMain
        Me.cmdRemove.Location = New System.Drawing.Point(1126, 358)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(71, 25)
        Me.cmdRemove.TabIndex = 260
        Me.cmdRemove.Text = "Xóa"
        '
        'cmbLoaiChungChi
        '
        Me.cmbLoaiChungChi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoaiChungChi.FormattingEnabled = True
        Me.cmbLoaiChungChi.Location = New System.Drawing.Point(406, 29)
        Me.cmbLoaiChungChi.Name = "cmbLoaiChungChi"
        Me.cmbLoaiChungChi.Size = New System.Drawing.Size(274, 23)
        Me.cmbLoaiChungChi.TabIndex = 268
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(269, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 23)
        Me.Label1.TabIndex = 267
        Me.Label1.Text = "Chọn loại chứng chỉ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkKhong_Dat
        '
        Me.chkKhong_Dat.AutoSize = True
        Me.chkKhong_Dat.Location = New System.Drawing.Point(734, 167)
        Me.chkKhong_Dat.Name = "chkKhong_Dat"
        Me.chkKhong_Dat.Size = New System.Drawing.Size(143, 19)
        Me.chkKhong_Dat.TabIndex = 273
        Me.chkKhong_Dat.Text = "Hiển thị SV không đạt"
        Me.chkKhong_Dat.UseVisualStyleBackColor = True
        '
        'txtTBCMH
        '
        Me.txtTBCMH.EditValue = "4.0"
        Me.txtTBCMH.Location = New System.Drawing.Point(525, 165)
        Me.txtTBCMH.MenuManager = Me.BarManager1
        Me.txtTBCMH.Name = "txtTBCMH"
        Me.txtTBCMH.Size = New System.Drawing.Size(51, 20)
        Me.txtTBCMH.TabIndex = 278
        '
        'lblTBCMH
        '
        Me.lblTBCMH.BackColor = System.Drawing.Color.Transparent
        Me.lblTBCMH.Location = New System.Drawing.Point(376, 164)
        Me.lblTBCMH.Name = "lblTBCMH"
        Me.lblTBCMH.Size = New System.Drawing.Size(143, 23)
        Me.lblTBCMH.TabIndex = 267
        Me.lblTBCMH.Text = "Điều kiện xét:  TBCMH>="
        Me.lblTBCMH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTBCHT
        '
        Me.lblTBCHT.BackColor = System.Drawing.Color.Transparent
        Me.lblTBCHT.Location = New System.Drawing.Point(582, 164)
        Me.lblTBCHT.Name = "lblTBCHT"
        Me.lblTBCHT.Size = New System.Drawing.Size(89, 23)
        Me.lblTBCHT.TabIndex = 267
        Me.lblTBCHT.Text = "Điểm  TBC>="
        Me.lblTBCHT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTBCHT
        '
        Me.txtTBCHT.EditValue = "5.0"
        Me.txtTBCHT.Location = New System.Drawing.Point(677, 165)
        Me.txtTBCHT.Name = "txtTBCHT"
        Me.txtTBCHT.Size = New System.Drawing.Size(51, 20)
        Me.txtTBCHT.TabIndex = 278
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(681, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 23)
        Me.Label12.TabIndex = 305
        Me.Label12.Text = "Độ dài số:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDo_dai_So_van_bang
        '
        Me.txtDo_dai_So_van_bang.Location = New System.Drawing.Point(762, 112)
        Me.txtDo_dai_So_van_bang.MaxLength = 2
        Me.txtDo_dai_So_van_bang.Name = "txtDo_dai_So_van_bang"
        Me.txtDo_dai_So_van_bang.Size = New System.Drawing.Size(38, 22)
        Me.txtDo_dai_So_van_bang.TabIndex = 304
        Me.txtDo_dai_So_van_bang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(554, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 23)
        Me.Label7.TabIndex = 303
        Me.Label7.Text = "Từ số:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTien_to_SoVaoSo
        '
        Me.txtTien_to_SoVaoSo.Location = New System.Drawing.Point(495, 112)
        Me.txtTien_to_SoVaoSo.MaxLength = 8
        Me.txtTien_to_SoVaoSo.Name = "txtTien_to_SoVaoSo"
        Me.txtTien_to_SoVaoSo.Size = New System.Drawing.Size(59, 22)
        Me.txtTien_to_SoVaoSo.TabIndex = 302
        Me.txtTien_to_SoVaoSo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSave_SoVaoSo
        '
        Me.btnSave_SoVaoSo.Image = My.Resources.Resources.Save
        Me.btnSave_SoVaoSo.Location = New System.Drawing.Point(806, 112)
        Me.btnSave_SoVaoSo.Name = "btnSave_SoVaoSo"
        Me.btnSave_SoVaoSo.Size = New System.Drawing.Size(30, 23)
        Me.btnSave_SoVaoSo.TabIndex = 301
        Me.btnSave_SoVaoSo.UseVisualStyleBackColor = True
        '
        'txtTu_So_SoVaoSo
        '
        Me.txtTu_So_SoVaoSo.Location = New System.Drawing.Point(607, 112)
        Me.txtTu_So_SoVaoSo.MaxLength = 8
        Me.txtTu_So_SoVaoSo.Name = "txtTu_So_SoVaoSo"
        Me.txtTu_So_SoVaoSo.Size = New System.Drawing.Size(67, 22)
        Me.txtTu_So_SoVaoSo.TabIndex = 300
        Me.txtTu_So_SoVaoSo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(365, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 23)
        Me.Label9.TabIndex = 299
        Me.Label9.Text = "Số vào sổ - Tiền tố:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdate_TT
        '
        Me.cmdUpdate_TT.BackColor = System.Drawing.Color.Transparent
        Me.cmdUpdate_TT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUpdate_TT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate_TT.ForeColor = System.Drawing.Color.Brown
        Me.cmdUpdate_TT.Image = My.Resources.Resources.Save
        Me.cmdUpdate_TT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUpdate_TT.Location = New System.Drawing.Point(857, 85)
        Me.cmdUpdate_TT.Name = "cmdUpdate_TT"
        Me.cmdUpdate_TT.Size = New System.Drawing.Size(183, 25)
        Me.cmdUpdate_TT.TabIndex = 298
        Me.cmdUpdate_TT.Text = "Cập nhật thông tin học"
        Me.cmdUpdate_TT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdUpdate_TT.UseVisualStyleBackColor = False
        '
        'dtmDen_ngay
        '
        Me.dtmDen_ngay.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
        Me.dtmDen_ngay.CalendarTrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtmDen_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtmDen_ngay.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.dtmDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmDen_ngay.Location = New System.Drawing.Point(558, 60)
        Me.dtmDen_ngay.Name = "dtmDen_ngay"
        Me.dtmDen_ngay.ShowCheckBox = True
        Me.dtmDen_ngay.Size = New System.Drawing.Size(104, 23)
        Me.dtmDen_ngay.TabIndex = 296
        Me.dtmDen_ngay.Value = New Date(2016, 5, 30, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(486, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "Đến ngày"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHoi_dong_thi
        '
        Me.txtHoi_dong_thi.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtHoi_dong_thi.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtHoi_dong_thi.ForeColor = System.Drawing.Color.Navy
        Me.txtHoi_dong_thi.Location = New System.Drawing.Point(388, 86)
        Me.txtHoi_dong_thi.MaxLength = 100
        Me.txtHoi_dong_thi.Name = "txtHoi_dong_thi"
        Me.txtHoi_dong_thi.Size = New System.Drawing.Size(463, 23)
        Me.txtHoi_dong_thi.TabIndex = 292
        Me.txtHoi_dong_thi.Text = "Hội đồng thi VIỆN SAO MAI"
        '
        'dtmTu_ngay
        '
        Me.dtmTu_ngay.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
        Me.dtmTu_ngay.CalendarTrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtmTu_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtmTu_ngay.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.dtmTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmTu_ngay.Location = New System.Drawing.Point(382, 60)
        Me.dtmTu_ngay.Name = "dtmTu_ngay"
        Me.dtmTu_ngay.ShowCheckBox = True
        Me.dtmTu_ngay.Size = New System.Drawing.Size(104, 23)
        Me.dtmTu_ngay.TabIndex = 293
        Me.dtmTu_ngay.Value = New Date(2016, 5, 30, 0, 0, 0, 0)
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.Transparent
        Me.Label171.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label171.ForeColor = System.Drawing.Color.Black
        Me.Label171.Location = New System.Drawing.Point(310, 60)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(72, 23)
        Me.Label171.TabIndex = 295
        Me.Label171.Text = "Từ ngày"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHo_ten
        '
        Me.lblHo_ten.BackColor = System.Drawing.Color.Transparent
        Me.lblHo_ten.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblHo_ten.ForeColor = System.Drawing.Color.Black
        Me.lblHo_ten.Location = New System.Drawing.Point(307, 86)
        Me.lblHo_ten.Name = "lblHo_ten"
        Me.lblHo_ten.Size = New System.Drawing.Size(95, 23)
        Me.lblHo_ten.TabIndex = 294
        Me.lblHo_ten.Text = "Hội đồng thi:"
        Me.lblHo_ten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPrint_ChungChi
        '
        Me.cmdPrint_ChungChi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint_ChungChi.ImageIndex = 16
        Me.cmdPrint_ChungChi.ImageList = Me.ImgMain
        Me.cmdPrint_ChungChi.Location = New System.Drawing.Point(993, 538)
        Me.cmdPrint_ChungChi.Name = "cmdPrint_ChungChi"
        Me.cmdPrint_ChungChi.Size = New System.Drawing.Size(101, 25)
        Me.cmdPrint_ChungChi.TabIndex = 260
        Me.cmdPrint_ChungChi.Text = "In chứng chỉ"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(675, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 295
        Me.Label4.Text = "Ngày QĐ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpNgayQD
        '
        Me.dtpNgayQD.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
        Me.dtpNgayQD.CalendarTrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtpNgayQD.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgayQD.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.dtpNgayQD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgayQD.Location = New System.Drawing.Point(747, 60)
        Me.dtpNgayQD.Name = "dtpNgayQD"
        Me.dtpNgayQD.ShowCheckBox = True
        Me.dtpNgayQD.Size = New System.Drawing.Size(104, 23)
        Me.dtpNgayQD.TabIndex = 293
        Me.dtpNgayQD.Value = New Date(2016, 5, 30, 0, 0, 0, 0)
        '
        'colSo_vao_so
        '
        Me.colSo_vao_so.Caption = "Số vào sổ"
        Me.colSo_vao_so.FieldName = "So_vao_so"
        Me.colSo_vao_so.Name = "colSo_vao_so"
        Me.colSo_vao_so.Visible = True
        Me.colSo_vao_so.VisibleIndex = 9
        Me.colSo_vao_so.Width = 61
        '
        'colHoi_dong_thi
        '
        Me.colHoi_dong_thi.Caption = "Hội đồng thi"
        Me.colHoi_dong_thi.FieldName = "Hoi_dong_thi"
        Me.colHoi_dong_thi.Name = "colHoi_dong_thi"
        Me.colHoi_dong_thi.Visible = True
        Me.colHoi_dong_thi.VisibleIndex = 12
        Me.colHoi_dong_thi.Width = 200
        '
        'colTu_ngay
        '
        Me.colTu_ngay.Caption = "Từ ngày"
        Me.colTu_ngay.FieldName = "Tu_ngay"
        Me.colTu_ngay.Name = "colTu_ngay"
        Me.colTu_ngay.Visible = True
        Me.colTu_ngay.VisibleIndex = 10
        Me.colTu_ngay.Width = 61
        '
        'colDen_ngay
        '
        Me.colDen_ngay.Caption = "Đến ngày"
        Me.colDen_ngay.FieldName = "Den_ngay"
        Me.colDen_ngay.Name = "colDen_ngay"
        Me.colDen_ngay.Visible = True
        Me.colDen_ngay.VisibleIndex = 11
        Me.colDen_ngay.Width = 61
        '
        'frmEDU_VanBangChungChi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1204, 566)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDo_dai_So_van_bang)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTien_to_SoVaoSo)
        Me.Controls.Add(Me.btnSave_SoVaoSo)
        Me.Controls.Add(Me.txtTu_So_SoVaoSo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdUpdate_TT)
        Me.Controls.Add(Me.dtmDen_ngay)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHoi_dong_thi)
        Me.Controls.Add(Me.dtpNgayQD)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtmTu_ngay)
        Me.Controls.Add(Me.Label171)
        Me.Controls.Add(Me.lblHo_ten)
        Me.Controls.Add(Me.grcDanhSachChon)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.txtTBCHT)
        Me.Controls.Add(Me.txtTBCMH)
        Me.Controls.Add(Me.chkKhong_Dat)
        Me.Controls.Add(Me.cmbLoaiChungChi)
        Me.Controls.Add(Me.lblTBCHT)
        Me.Controls.Add(Me.lblTBCMH)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdPrint_ChungChi)
        Me.Controls.Add(Me.cmdTongHop)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbLan_xet1)
        Me.Controls.Add(Me.optAllNganh12)
        Me.Controls.Add(Me.optAllNganh11)
        Me.Controls.Add(Me.trvLop1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmEDU_VanBangChungChi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUÁN LÝ VĂN BẰNG CHỨNG CHỈ GDTC - GDQP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSachChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSachChon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTBCHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optAllNganh12 As System.Windows.Forms.CheckBox
    Friend WithEvents optAllNganh11 As System.Windows.Forms.CheckBox
    Friend WithEvents trvLop1 As CalviNo.TreeViewLop
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbLan_xet1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCHT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colXep_hang As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcDanhSachChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMa_sv1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCHT1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colXep_hang1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSThi2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdExport1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExport2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdTongHop As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbLoaiChungChi As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkKhong_Dat As System.Windows.Forms.CheckBox
    Friend WithEvents colLy_do As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_Dem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNoi_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_Dem1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNoi_sinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtTBCMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTBCMH As System.Windows.Forms.Label
    Friend WithEvents txtTBCHT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTBCHT As System.Windows.Forms.Label
    Friend WithEvents cmdPrint_DSCap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDo_dai_So_van_bang As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTien_to_SoVaoSo As System.Windows.Forms.TextBox
    Friend WithEvents btnSave_SoVaoSo As System.Windows.Forms.Button
    Friend WithEvents txtTu_So_SoVaoSo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate_TT As System.Windows.Forms.Button
    Public WithEvents dtmDen_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHoi_dong_thi As System.Windows.Forms.TextBox
    Public WithEvents dtmTu_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lblHo_ten As System.Windows.Forms.Label
    Friend WithEvents cmdPrint_ChungChi As DevExpress.XtraEditors.SimpleButton
    Public WithEvents dtpNgayQD As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents colSo_vao_so As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoi_dong_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTu_ngay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDen_ngay As DevExpress.XtraGrid.Columns.GridColumn
End Class
