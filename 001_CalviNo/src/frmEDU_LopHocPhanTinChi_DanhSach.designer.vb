Partial Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_LopHocPhanTinChi_DanhSach))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbID_chuyen_nganh = New System.Windows.Forms.ComboBox()
        Me.cmbKhoa_hoc = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbID_khoa = New System.Windows.Forms.ComboBox()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optKhoa = New System.Windows.Forms.RadioButton()
        Me.optTruong = New System.Windows.Forms.RadioButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanLopTinChiLT = New DevExpress.XtraEditors.PanelControl()
        Me.grcLopTinChiLT_List = New DevExpress.XtraGrid.GridControl()
        Me.grvLopTinChiLT_List = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTT_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_min = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.colSo_sv_max = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCaID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lueCaID = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colThu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_tiet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_tiet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.So_tiet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_phong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luePhongHoc = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colID_cb = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lueGiaoVien = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colSo_tiet_tuan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_ngay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_ngay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocked = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanHocPhanTC = New DevExpress.XtraEditors.PanelControl()
        Me.grcHocPhanTC = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhanTC = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocked1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu_lop_tc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHe_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_tiet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_thuyet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThuc_hanh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBai_tap = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBai_tap_lon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImgLock = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanLopTinChiTH = New DevExpress.XtraEditors.PanelControl()
        Me.grcLopTinChiTH_List = New DevExpress.XtraGrid.GridControl()
        Me.grvLopTinChiTH_List = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_min1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SpinEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.colSo_sv_max1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCaID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lueCaHocTH = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colThu1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_tiet1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_tiet1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.So_Tiet1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_phong1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.luePhongHocTH = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colID_cb1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lueGiaoVienTH = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colSo_tiet_tuan1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_ngay1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_ngay1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocked2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grbPhamVi = New System.Windows.Forms.GroupBox()
        Me.cmbID_nganh = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdAdd_Multi_HPTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAdd_One_HPTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdEdit_HPTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSHPTC = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdThongKe_PH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdThongKe_LTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAsign_LTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAsign_LHC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdImport = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdThongKe_GV = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAdd_LTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSLTC = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSPHLT = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSGVLT = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAdd_LTH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSLTH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSPHTH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdXoa_ESSGVTH = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAdd_LTC_Ca = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAsign_HPTC = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdAdd_Ky = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOpen_ky = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdViewAPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.PopupMenu3 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPhanBo = New DevExpress.XtraEditors.DropDownButton()
        Me.cmdHocPhanTC = New DevExpress.XtraEditors.DropDownButton()
        Me.cmdThongKe = New DevExpress.XtraEditors.DropDownButton()
        Me.cmdSave_LTC = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdLopTC = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu4 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdLopTCTH = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu5 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdSave_HPTC = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdImportDK = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRefresh = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanLopTinChiLT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanLopTinChiLT.SuspendLayout()
        CType(Me.grcLopTinChiLT_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvLopTinChiLT_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueCaID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luePhongHoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueGiaoVien, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanHocPhanTC.SuspendLayout()
        CType(Me.grcHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanLopTinChiTH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanLopTinChiTH.SuspendLayout()
        CType(Me.grcLopTinChiTH_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvLopTinChiTH_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueCaHocTH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luePhongHocTH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueGiaoVienTH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbPhamVi.SuspendLayout()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(448, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 26)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Khoá:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(803, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 27)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "C.ngành:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_chuyen_nganh
        '
        Me.cmbID_chuyen_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_chuyen_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_chuyen_nganh.ItemHeight = 14
        Me.cmbID_chuyen_nganh.Location = New System.Drawing.Point(870, 12)
        Me.cmbID_chuyen_nganh.Name = "cmbID_chuyen_nganh"
        Me.cmbID_chuyen_nganh.Size = New System.Drawing.Size(210, 22)
        Me.cmbID_chuyen_nganh.TabIndex = 86
        '
        'cmbKhoa_hoc
        '
        Me.cmbKhoa_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKhoa_hoc.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbKhoa_hoc.ItemHeight = 14
        Me.cmbKhoa_hoc.Location = New System.Drawing.Point(503, 12)
        Me.cmbKhoa_hoc.Name = "cmbKhoa_hoc"
        Me.cmbKhoa_hoc.Size = New System.Drawing.Size(63, 22)
        Me.cmbKhoa_hoc.TabIndex = 88
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(566, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 26)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = "Khoa:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_khoa
        '
        Me.cmbID_khoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_khoa.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_khoa.ItemHeight = 14
        Me.cmbID_khoa.Location = New System.Drawing.Point(615, 12)
        Me.cmbID_khoa.Name = "cmbID_khoa"
        Me.cmbID_khoa.Size = New System.Drawing.Size(186, 22)
        Me.cmbID_khoa.TabIndex = 62
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbID_he.Location = New System.Drawing.Point(290, 12)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(153, 22)
        Me.cmbID_he.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(255, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 26)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Hệ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optKhoa
        '
        Me.optKhoa.AutoSize = True
        Me.optKhoa.BackColor = System.Drawing.Color.Transparent
        Me.optKhoa.Location = New System.Drawing.Point(110, 14)
        Me.optKhoa.Name = "optKhoa"
        Me.optKhoa.Size = New System.Drawing.Size(125, 18)
        Me.optKhoa.TabIndex = 201
        Me.optKhoa.Text = "Khoa, chuyên ngành"
        Me.optKhoa.UseVisualStyleBackColor = False
        '
        'optTruong
        '
        Me.optTruong.AutoSize = True
        Me.optTruong.BackColor = System.Drawing.Color.Transparent
        Me.optTruong.Checked = True
        Me.optTruong.Location = New System.Drawing.Point(13, 14)
        Me.optTruong.Name = "optTruong"
        Me.optTruong.Size = New System.Drawing.Size(85, 18)
        Me.optTruong.TabIndex = 200
        Me.optTruong.TabStop = True
        Me.optTruong.Text = "Toàn trường"
        Me.optTruong.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ky_hieu_lop_tc"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Lớp sinh hoạt tín chỉ"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ten_mon"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "Tên học phần"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 300
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 400
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "So_hoc_trinh"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Số tín chỉ"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 55
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "So_lop_tc"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Số lớp"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "He_so"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn5.HeaderText = "TCHP"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Ly_thuyet"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn6.HeaderText = "Số lý thuyết"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Thuc_hanh"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn7.HeaderText = "Số thực hành"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Bai_tap"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn8.HeaderText = "Bài tập"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 120
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Bai_tao_luan"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn9.HeaderText = "Thảo luận"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 120
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Bai_tap_lon"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Số tiết TL"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 120
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 150
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Locked"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Locked"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 120
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 150
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Locked"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Locked"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'PanLopTinChiLT
        '
        Me.PanLopTinChiLT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanLopTinChiLT.Controls.Add(Me.grcLopTinChiLT_List)
        Me.PanLopTinChiLT.Location = New System.Drawing.Point(1, 312)
        Me.PanLopTinChiLT.Name = "PanLopTinChiLT"
        Me.PanLopTinChiLT.Size = New System.Drawing.Size(1126, 187)
        Me.PanLopTinChiLT.TabIndex = 209
        '
        'grcLopTinChiLT_List
        '
        Me.grcLopTinChiLT_List.Location = New System.Drawing.Point(2, 2)
        Me.grcLopTinChiLT_List.MainView = Me.grvLopTinChiLT_List
        Me.grcLopTinChiLT_List.Name = "grcLopTinChiLT_List"
        Me.grcLopTinChiLT_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lueCaID, Me.SpinEdit1, Me.luePhongHoc, Me.lueGiaoVien})
        Me.grcLopTinChiLT_List.Size = New System.Drawing.Size(1122, 185)
        Me.grcLopTinChiLT_List.TabIndex = 0
        Me.grcLopTinChiLT_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvLopTinChiLT_List})
        '
        'grvLopTinChiLT_List
        '
        Me.grvLopTinChiLT_List.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvLopTinChiLT_List.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvLopTinChiLT_List.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvLopTinChiLT_List.Appearance.Row.Options.UseFont = True
        Me.grvLopTinChiLT_List.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colSTT_lop, Me.colSo_sv_min, Me.colSo_sv_max, Me.colCaID, Me.colThu, Me.colTu_tiet, Me.colDen_tiet, Me.So_tiet, Me.colID_phong, Me.colID_cb, Me.colSo_tiet_tuan, Me.colTu_ngay, Me.colDen_ngay, Me.colLocked})
        Me.grvLopTinChiLT_List.GridControl = Me.grcLopTinChiLT_List
        Me.grvLopTinChiLT_List.Name = "grvLopTinChiLT_List"
        Me.grvLopTinChiLT_List.OptionsSelection.MultiSelect = True
        Me.grvLopTinChiLT_List.OptionsView.ShowGroupPanel = False
        Me.grvLopTinChiLT_List.OptionsView.ShowViewCaption = True
        Me.grvLopTinChiLT_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ LÝ THUYẾT"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 55
        '
        'colSTT_lop
        '
        Me.colSTT_lop.Caption = "STT"
        Me.colSTT_lop.FieldName = "STT_lop"
        Me.colSTT_lop.Name = "colSTT_lop"
        Me.colSTT_lop.Visible = True
        Me.colSTT_lop.VisibleIndex = 1
        Me.colSTT_lop.Width = 45
        '
        'colSo_sv_min
        '
        Me.colSo_sv_min.Caption = "Tối thiểu"
        Me.colSo_sv_min.ColumnEdit = Me.SpinEdit1
        Me.colSo_sv_min.FieldName = "So_sv_min"
        Me.colSo_sv_min.Name = "colSo_sv_min"
        Me.colSo_sv_min.Visible = True
        Me.colSo_sv_min.VisibleIndex = 2
        Me.colSo_sv_min.Width = 63
        '
        'SpinEdit1
        '
        Me.SpinEdit1.AutoHeight = False
        Me.SpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.IsFloatValue = False
        Me.SpinEdit1.Mask.EditMask = "N00"
        Me.SpinEdit1.Name = "SpinEdit1"
        '
        'colSo_sv_max
        '
        Me.colSo_sv_max.Caption = "Tối đa"
        Me.colSo_sv_max.ColumnEdit = Me.SpinEdit1
        Me.colSo_sv_max.FieldName = "So_sv_max"
        Me.colSo_sv_max.Name = "colSo_sv_max"
        Me.colSo_sv_max.Visible = True
        Me.colSo_sv_max.VisibleIndex = 3
        Me.colSo_sv_max.Width = 62
        '
        'colCaID
        '
        Me.colCaID.Caption = "Ca học"
        Me.colCaID.ColumnEdit = Me.lueCaID
        Me.colCaID.FieldName = "CaID"
        Me.colCaID.Name = "colCaID"
        Me.colCaID.Visible = True
        Me.colCaID.VisibleIndex = 4
        Me.colCaID.Width = 76
        '
        'lueCaID
        '
        Me.lueCaID.AutoHeight = False
        Me.lueCaID.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueCaID.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_ca", "Ca học")})
        Me.lueCaID.DisplayMember = "Ten_ca"
        Me.lueCaID.Name = "lueCaID"
        Me.lueCaID.ValueMember = "Ca"
        '
        'colThu
        '
        Me.colThu.Caption = "Thứ"
        Me.colThu.FieldName = "Thu"
        Me.colThu.Name = "colThu"
        Me.colThu.Visible = True
        Me.colThu.VisibleIndex = 5
        Me.colThu.Width = 55
        '
        'colTu_tiet
        '
        Me.colTu_tiet.Caption = "Từ tiết"
        Me.colTu_tiet.FieldName = "Tu_tiet"
        Me.colTu_tiet.Name = "colTu_tiet"
        Me.colTu_tiet.Visible = True
        Me.colTu_tiet.VisibleIndex = 6
        Me.colTu_tiet.Width = 57
        '
        'colDen_tiet
        '
        Me.colDen_tiet.Caption = "Đến tiết"
        Me.colDen_tiet.FieldName = "Den_tiet"
        Me.colDen_tiet.Name = "colDen_tiet"
        Me.colDen_tiet.Visible = True
        Me.colDen_tiet.VisibleIndex = 7
        Me.colDen_tiet.Width = 74
        '
        'So_tiet
        '
        Me.So_tiet.Caption = "Số tiết/cặp tiết"
        Me.So_tiet.FieldName = "So_tiet"
        Me.So_tiet.Name = "So_tiet"
        Me.So_tiet.Visible = True
        Me.So_tiet.VisibleIndex = 8
        Me.So_tiet.Width = 100
        '
        'colID_phong
        '
        Me.colID_phong.Caption = "Phòng học"
        Me.colID_phong.ColumnEdit = Me.luePhongHoc
        Me.colID_phong.FieldName = "ID_phong"
        Me.colID_phong.Name = "colID_phong"
        Me.colID_phong.Visible = True
        Me.colID_phong.VisibleIndex = 9
        Me.colID_phong.Width = 118
        '
        'luePhongHoc
        '
        Me.luePhongHoc.AutoHeight = False
        Me.luePhongHoc.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luePhongHoc.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_phong", "Phòng học")})
        Me.luePhongHoc.DisplayMember = "Ten_phong"
        Me.luePhongHoc.Name = "luePhongHoc"
        Me.luePhongHoc.ValueMember = "ID_phong"
        '
        'colID_cb
        '
        Me.colID_cb.Caption = "Giảng viên"
        Me.colID_cb.ColumnEdit = Me.lueGiaoVien
        Me.colID_cb.FieldName = "ID_cb"
        Me.colID_cb.Name = "colID_cb"
        Me.colID_cb.Visible = True
        Me.colID_cb.VisibleIndex = 10
        Me.colID_cb.Width = 176
        '
        'lueGiaoVien
        '
        Me.lueGiaoVien.AutoHeight = False
        Me.lueGiaoVien.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueGiaoVien.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ho_ten", "Họ tên")})
        Me.lueGiaoVien.DisplayMember = "Ho_ten"
        Me.lueGiaoVien.Name = "lueGiaoVien"
        Me.lueGiaoVien.ValueMember = "ID_cb"
        '
        'colSo_tiet_tuan
        '
        Me.colSo_tiet_tuan.Caption = "Số tiết/Tuần"
        Me.colSo_tiet_tuan.FieldName = "So_tiet_tuan"
        Me.colSo_tiet_tuan.Name = "colSo_tiet_tuan"
        Me.colSo_tiet_tuan.Visible = True
        Me.colSo_tiet_tuan.VisibleIndex = 11
        Me.colSo_tiet_tuan.Width = 85
        '
        'colTu_ngay
        '
        Me.colTu_ngay.Caption = "Từ ngày"
        Me.colTu_ngay.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colTu_ngay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colTu_ngay.FieldName = "Tu_ngay"
        Me.colTu_ngay.Name = "colTu_ngay"
        Me.colTu_ngay.OptionsColumn.ReadOnly = True
        Me.colTu_ngay.Visible = True
        Me.colTu_ngay.VisibleIndex = 12
        Me.colTu_ngay.Width = 96
        '
        'colDen_ngay
        '
        Me.colDen_ngay.Caption = "Đến ngày"
        Me.colDen_ngay.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colDen_ngay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colDen_ngay.FieldName = "Den_ngay"
        Me.colDen_ngay.Name = "colDen_ngay"
        Me.colDen_ngay.OptionsColumn.ReadOnly = True
        Me.colDen_ngay.Visible = True
        Me.colDen_ngay.VisibleIndex = 13
        Me.colDen_ngay.Width = 109
        '
        'colLocked
        '
        Me.colLocked.Caption = "Lock"
        Me.colLocked.FieldName = "Locked"
        Me.colLocked.Name = "colLocked"
        Me.colLocked.Width = 100
        '
        'PanHocPhanTC
        '
        Me.PanHocPhanTC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanHocPhanTC.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanHocPhanTC.Appearance.Options.UseFont = True
        Me.PanHocPhanTC.Controls.Add(Me.grcHocPhanTC)
        Me.PanHocPhanTC.Location = New System.Drawing.Point(4, 44)
        Me.PanHocPhanTC.Name = "PanHocPhanTC"
        Me.PanHocPhanTC.Size = New System.Drawing.Size(1125, 231)
        Me.PanHocPhanTC.TabIndex = 210
        '
        'grcHocPhanTC
        '
        Me.grcHocPhanTC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcHocPhanTC.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcHocPhanTC.Location = New System.Drawing.Point(2, 2)
        Me.grcHocPhanTC.MainView = Me.grvHocPhanTC
        Me.grcHocPhanTC.Name = "grcHocPhanTC"
        Me.grcHocPhanTC.Size = New System.Drawing.Size(1121, 227)
        Me.grcHocPhanTC.TabIndex = 0
        Me.grcHocPhanTC.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhanTC})
        '
        'grvHocPhanTC
        '
        Me.grvHocPhanTC.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanTC.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvHocPhanTC.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanTC.Appearance.Row.Options.UseFont = True
        Me.grvHocPhanTC.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon1, Me.colLocked1, Me.colKy_hieu_lop_tc, Me.colTen_mon, Me.colSo_hoc_trinh, Me.colSo_lop, Me.colHe_so, Me.colSo_tiet, Me.colLy_thuyet, Me.colThuc_hanh, Me.colBai_tap, Me.colBai_tap_lon, Me.colImgLock})
        Me.grvHocPhanTC.GridControl = Me.grcHocPhanTC
        Me.grvHocPhanTC.Name = "grvHocPhanTC"
        Me.grvHocPhanTC.OptionsView.ShowAutoFilterRow = True
        Me.grvHocPhanTC.OptionsView.ShowGroupPanel = False
        Me.grvHocPhanTC.OptionsView.ShowViewCaption = True
        Me.grvHocPhanTC.ViewCaption = "DANH SÁCH HỌC PHẦN TÍN CHỈ"
        '
        'colChon1
        '
        Me.colChon1.Caption = "Chọn"
        Me.colChon1.FieldName = "Chon"
        Me.colChon1.Name = "colChon1"
        Me.colChon1.Visible = True
        Me.colChon1.VisibleIndex = 0
        Me.colChon1.Width = 51
        '
        'colLocked1
        '
        Me.colLocked1.Caption = "Khóa/Mở"
        Me.colLocked1.FieldName = "Locked"
        Me.colLocked1.Name = "colLocked1"
        Me.colLocked1.Width = 52
        '
        'colKy_hieu_lop_tc
        '
        Me.colKy_hieu_lop_tc.Caption = "Lớp sinh hoạt TC"
        Me.colKy_hieu_lop_tc.FieldName = "Ky_hieu_lop_tc"
        Me.colKy_hieu_lop_tc.Name = "colKy_hieu_lop_tc"
        Me.colKy_hieu_lop_tc.Visible = True
        Me.colKy_hieu_lop_tc.VisibleIndex = 1
        Me.colKy_hieu_lop_tc.Width = 146
        '
        'colTen_mon
        '
        Me.colTen_mon.Caption = "Tên học phần"
        Me.colTen_mon.FieldName = "Ten_mon"
        Me.colTen_mon.Name = "colTen_mon"
        Me.colTen_mon.OptionsColumn.AllowEdit = False
        Me.colTen_mon.OptionsColumn.ReadOnly = True
        Me.colTen_mon.OptionsFilter.ShowEmptyDateFilter = True
        Me.colTen_mon.Visible = True
        Me.colTen_mon.VisibleIndex = 2
        Me.colTen_mon.Width = 270
        '
        'colSo_hoc_trinh
        '
        Me.colSo_hoc_trinh.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh.Name = "colSo_hoc_trinh"
        Me.colSo_hoc_trinh.Visible = True
        Me.colSo_hoc_trinh.VisibleIndex = 3
        Me.colSo_hoc_trinh.Width = 64
        '
        'colSo_lop
        '
        Me.colSo_lop.Caption = "Số lớp"
        Me.colSo_lop.FieldName = "So_lop_tc"
        Me.colSo_lop.Name = "colSo_lop"
        Me.colSo_lop.Visible = True
        Me.colSo_lop.VisibleIndex = 4
        Me.colSo_lop.Width = 43
        '
        'colHe_so
        '
        Me.colHe_so.Caption = "TCHP"
        Me.colHe_so.FieldName = "He_so"
        Me.colHe_so.Name = "colHe_so"
        Me.colHe_so.Visible = True
        Me.colHe_so.VisibleIndex = 5
        Me.colHe_so.Width = 47
        '
        'colSo_tiet
        '
        Me.colSo_tiet.Caption = "Tổng số tiết"
        Me.colSo_tiet.FieldName = "So_tiet"
        Me.colSo_tiet.Name = "colSo_tiet"
        Me.colSo_tiet.Visible = True
        Me.colSo_tiet.VisibleIndex = 6
        Me.colSo_tiet.Width = 73
        '
        'colLy_thuyet
        '
        Me.colLy_thuyet.Caption = "Lý thuyết"
        Me.colLy_thuyet.FieldName = "Ly_thuyet"
        Me.colLy_thuyet.Name = "colLy_thuyet"
        Me.colLy_thuyet.Visible = True
        Me.colLy_thuyet.VisibleIndex = 7
        Me.colLy_thuyet.Width = 70
        '
        'colThuc_hanh
        '
        Me.colThuc_hanh.Caption = "Thực hành"
        Me.colThuc_hanh.FieldName = "Thuc_hanh"
        Me.colThuc_hanh.Name = "colThuc_hanh"
        Me.colThuc_hanh.Visible = True
        Me.colThuc_hanh.VisibleIndex = 8
        Me.colThuc_hanh.Width = 68
        '
        'colBai_tap
        '
        Me.colBai_tap.Caption = "Bài tập"
        Me.colBai_tap.FieldName = "Bai_tap"
        Me.colBai_tap.Name = "colBai_tap"
        Me.colBai_tap.Visible = True
        Me.colBai_tap.VisibleIndex = 9
        Me.colBai_tap.Width = 70
        '
        'colBai_tap_lon
        '
        Me.colBai_tap_lon.Caption = "Thảo luận"
        Me.colBai_tap_lon.FieldName = "Bai_tap_lon"
        Me.colBai_tap_lon.Name = "colBai_tap_lon"
        Me.colBai_tap_lon.Visible = True
        Me.colBai_tap_lon.VisibleIndex = 10
        Me.colBai_tap_lon.Width = 62
        '
        'colImgLock
        '
        Me.colImgLock.Caption = "Khóa/mở"
        Me.colImgLock.FieldName = "imgLock"
        Me.colImgLock.Name = "colImgLock"
        '
        'PanLopTinChiTH
        '
        Me.PanLopTinChiTH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanLopTinChiTH.Controls.Add(Me.grcLopTinChiTH_List)
        Me.PanLopTinChiTH.Location = New System.Drawing.Point(2, 535)
        Me.PanLopTinChiTH.Name = "PanLopTinChiTH"
        Me.PanLopTinChiTH.Size = New System.Drawing.Size(1125, 126)
        Me.PanLopTinChiTH.TabIndex = 211
        '
        'grcLopTinChiTH_List
        '
        Me.grcLopTinChiTH_List.AccessibleDescription = ""
        Me.grcLopTinChiTH_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcLopTinChiTH_List.Location = New System.Drawing.Point(4, 5)
        Me.grcLopTinChiTH_List.MainView = Me.grvLopTinChiTH_List
        Me.grcLopTinChiTH_List.Name = "grcLopTinChiTH_List"
        Me.grcLopTinChiTH_List.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lueCaHocTH, Me.SpinEdit2, Me.luePhongHocTH, Me.lueGiaoVienTH})
        Me.grcLopTinChiTH_List.Size = New System.Drawing.Size(1121, 116)
        Me.grcLopTinChiTH_List.TabIndex = 1
        Me.grcLopTinChiTH_List.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvLopTinChiTH_List})
        '
        'grvLopTinChiTH_List
        '
        Me.grvLopTinChiTH_List.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvLopTinChiTH_List.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvLopTinChiTH_List.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvLopTinChiTH_List.Appearance.Row.Options.UseFont = True
        Me.grvLopTinChiTH_List.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon2, Me.colSTT, Me.colSo_sv_min1, Me.colSo_sv_max1, Me.colCaID1, Me.colThu1, Me.colTu_tiet1, Me.colDen_tiet1, Me.So_Tiet1, Me.colID_phong1, Me.colID_cb1, Me.colSo_tiet_tuan1, Me.colTu_ngay1, Me.colDen_ngay1, Me.colLocked2})
        Me.grvLopTinChiTH_List.GridControl = Me.grcLopTinChiTH_List
        Me.grvLopTinChiTH_List.Name = "grvLopTinChiTH_List"
        Me.grvLopTinChiTH_List.OptionsView.ShowGroupPanel = False
        Me.grvLopTinChiTH_List.OptionsView.ShowViewCaption = True
        Me.grvLopTinChiTH_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ THỰC HÀNH/THẢO LUẬN/BÀI TẬP"
        '
        'colChon2
        '
        Me.colChon2.Caption = "Chọn"
        Me.colChon2.FieldName = "Chon"
        Me.colChon2.Name = "colChon2"
        Me.colChon2.Visible = True
        Me.colChon2.VisibleIndex = 0
        Me.colChon2.Width = 52
        '
        'colSTT
        '
        Me.colSTT.Caption = "STT"
        Me.colSTT.FieldName = "STT_lop"
        Me.colSTT.Name = "colSTT"
        Me.colSTT.Visible = True
        Me.colSTT.VisibleIndex = 1
        Me.colSTT.Width = 43
        '
        'colSo_sv_min1
        '
        Me.colSo_sv_min1.Caption = "Tối thiểu"
        Me.colSo_sv_min1.ColumnEdit = Me.SpinEdit2
        Me.colSo_sv_min1.FieldName = "So_sv_min"
        Me.colSo_sv_min1.Name = "colSo_sv_min1"
        Me.colSo_sv_min1.Visible = True
        Me.colSo_sv_min1.VisibleIndex = 2
        Me.colSo_sv_min1.Width = 60
        '
        'SpinEdit2
        '
        Me.SpinEdit2.AutoHeight = False
        Me.SpinEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SpinEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SpinEdit2.IsFloatValue = False
        Me.SpinEdit2.Mask.EditMask = "N00"
        Me.SpinEdit2.Name = "SpinEdit2"
        '
        'colSo_sv_max1
        '
        Me.colSo_sv_max1.Caption = "Tối đa"
        Me.colSo_sv_max1.ColumnEdit = Me.SpinEdit2
        Me.colSo_sv_max1.FieldName = "So_sv_max"
        Me.colSo_sv_max1.Name = "colSo_sv_max1"
        Me.colSo_sv_max1.Visible = True
        Me.colSo_sv_max1.VisibleIndex = 3
        Me.colSo_sv_max1.Width = 59
        '
        'colCaID1
        '
        Me.colCaID1.Caption = "Ca học"
        Me.colCaID1.ColumnEdit = Me.lueCaHocTH
        Me.colCaID1.FieldName = "CaID"
        Me.colCaID1.Name = "colCaID1"
        Me.colCaID1.Visible = True
        Me.colCaID1.VisibleIndex = 4
        Me.colCaID1.Width = 65
        '
        'lueCaHocTH
        '
        Me.lueCaHocTH.AutoHeight = False
        Me.lueCaHocTH.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueCaHocTH.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_ca", "Ca học")})
        Me.lueCaHocTH.DisplayMember = "Ten_ca"
        Me.lueCaHocTH.Name = "lueCaHocTH"
        Me.lueCaHocTH.ValueMember = "Ca"
        '
        'colThu1
        '
        Me.colThu1.Caption = "Thứ"
        Me.colThu1.FieldName = "Thu"
        Me.colThu1.Name = "colThu1"
        Me.colThu1.Visible = True
        Me.colThu1.VisibleIndex = 5
        Me.colThu1.Width = 52
        '
        'colTu_tiet1
        '
        Me.colTu_tiet1.Caption = "Từ tiết"
        Me.colTu_tiet1.FieldName = "Tu_tiet"
        Me.colTu_tiet1.Name = "colTu_tiet1"
        Me.colTu_tiet1.Visible = True
        Me.colTu_tiet1.VisibleIndex = 6
        Me.colTu_tiet1.Width = 54
        '
        'colDen_tiet1
        '
        Me.colDen_tiet1.Caption = "Đến tiết"
        Me.colDen_tiet1.FieldName = "Den_tiet"
        Me.colDen_tiet1.Name = "colDen_tiet1"
        Me.colDen_tiet1.Visible = True
        Me.colDen_tiet1.VisibleIndex = 7
        Me.colDen_tiet1.Width = 70
        '
        'So_Tiet1
        '
        Me.So_Tiet1.Caption = "Số tiết/cặp tiết"
        Me.So_Tiet1.FieldName = "So_tiet"
        Me.So_Tiet1.Name = "So_Tiet1"
        Me.So_Tiet1.Visible = True
        Me.So_Tiet1.VisibleIndex = 8
        Me.So_Tiet1.Width = 100
        '
        'colID_phong1
        '
        Me.colID_phong1.Caption = "Phòng học"
        Me.colID_phong1.ColumnEdit = Me.luePhongHocTH
        Me.colID_phong1.FieldName = "ID_phong"
        Me.colID_phong1.Name = "colID_phong1"
        Me.colID_phong1.Visible = True
        Me.colID_phong1.VisibleIndex = 9
        Me.colID_phong1.Width = 112
        '
        'luePhongHocTH
        '
        Me.luePhongHocTH.AutoHeight = False
        Me.luePhongHocTH.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luePhongHocTH.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten_phong", "Phòng học")})
        Me.luePhongHocTH.DisplayMember = "Ten_phong"
        Me.luePhongHocTH.Name = "luePhongHocTH"
        Me.luePhongHocTH.ValueMember = "ID_phong"
        '
        'colID_cb1
        '
        Me.colID_cb1.Caption = "Giảng viên"
        Me.colID_cb1.ColumnEdit = Me.lueGiaoVienTH
        Me.colID_cb1.FieldName = "ID_cb"
        Me.colID_cb1.Name = "colID_cb1"
        Me.colID_cb1.Visible = True
        Me.colID_cb1.VisibleIndex = 10
        Me.colID_cb1.Width = 168
        '
        'lueGiaoVienTH
        '
        Me.lueGiaoVienTH.AutoHeight = False
        Me.lueGiaoVienTH.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueGiaoVienTH.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ho_ten", "Họ tên")})
        Me.lueGiaoVienTH.DisplayMember = "Ho_ten"
        Me.lueGiaoVienTH.Name = "lueGiaoVienTH"
        Me.lueGiaoVienTH.ValueMember = "ID_cb"
        '
        'colSo_tiet_tuan1
        '
        Me.colSo_tiet_tuan1.Caption = "Số tiết/Tuần"
        Me.colSo_tiet_tuan1.FieldName = "So_tiet_tuan"
        Me.colSo_tiet_tuan1.Name = "colSo_tiet_tuan1"
        Me.colSo_tiet_tuan1.Visible = True
        Me.colSo_tiet_tuan1.VisibleIndex = 11
        Me.colSo_tiet_tuan1.Width = 81
        '
        'colTu_ngay1
        '
        Me.colTu_ngay1.Caption = "Từ ngày"
        Me.colTu_ngay1.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colTu_ngay1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colTu_ngay1.FieldName = "Tu_ngay"
        Me.colTu_ngay1.Name = "colTu_ngay1"
        Me.colTu_ngay1.OptionsColumn.ReadOnly = True
        Me.colTu_ngay1.Visible = True
        Me.colTu_ngay1.VisibleIndex = 12
        Me.colTu_ngay1.Width = 92
        '
        'colDen_ngay1
        '
        Me.colDen_ngay1.Caption = "Đến ngày"
        Me.colDen_ngay1.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colDen_ngay1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colDen_ngay1.FieldName = "Den_ngay"
        Me.colDen_ngay1.Name = "colDen_ngay1"
        Me.colDen_ngay1.OptionsColumn.ReadOnly = True
        Me.colDen_ngay1.Visible = True
        Me.colDen_ngay1.VisibleIndex = 13
        Me.colDen_ngay1.Width = 104
        '
        'colLocked2
        '
        Me.colLocked2.Caption = "Lock"
        Me.colLocked2.FieldName = "Locked"
        Me.colLocked2.Name = "colLocked2"
        Me.colLocked2.Width = 101
        '
        'grbPhamVi
        '
        Me.grbPhamVi.BackColor = System.Drawing.Color.Transparent
        Me.grbPhamVi.Controls.Add(Me.cmbID_he)
        Me.grbPhamVi.Controls.Add(Me.Label1)
        Me.grbPhamVi.Controls.Add(Me.cmbKhoa_hoc)
        Me.grbPhamVi.Controls.Add(Me.Label15)
        Me.grbPhamVi.Controls.Add(Me.cmbID_khoa)
        Me.grbPhamVi.Controls.Add(Me.Label3)
        Me.grbPhamVi.Controls.Add(Me.optKhoa)
        Me.grbPhamVi.Controls.Add(Me.optTruong)
        Me.grbPhamVi.Controls.Add(Me.cmbID_chuyen_nganh)
        Me.grbPhamVi.Controls.Add(Me.Label11)
        Me.grbPhamVi.Controls.Add(Me.cmbID_nganh)
        Me.grbPhamVi.Controls.Add(Me.Label2)
        Me.grbPhamVi.Location = New System.Drawing.Point(11, -5)
        Me.grbPhamVi.Name = "grbPhamVi"
        Me.grbPhamVi.Size = New System.Drawing.Size(1116, 43)
        Me.grbPhamVi.TabIndex = 212
        Me.grbPhamVi.TabStop = False
        '
        'cmbID_nganh
        '
        Me.cmbID_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_nganh.ItemHeight = 14
        Me.cmbID_nganh.Location = New System.Drawing.Point(870, 12)
        Me.cmbID_nganh.Name = "cmbID_nganh"
        Me.cmbID_nganh.Size = New System.Drawing.Size(48, 22)
        Me.cmbID_nganh.TabIndex = 88
        Me.cmbID_nganh.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(806, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 27)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Ngành:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_Multi_HPTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_One_HPTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdEdit_HPTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSHPTC)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'cmdAdd_Multi_HPTC
        '
        Me.cmdAdd_Multi_HPTC.Caption = "Tạo nhiều học phần tín chỉ"
        Me.cmdAdd_Multi_HPTC.Id = 2
        Me.cmdAdd_Multi_HPTC.ImageIndex = 0
        Me.cmdAdd_Multi_HPTC.Name = "cmdAdd_Multi_HPTC"
        Me.cmdAdd_Multi_HPTC.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cmdAdd_One_HPTC
        '
        Me.cmdAdd_One_HPTC.Caption = "Tạo học phần tín chỉ"
        Me.cmdAdd_One_HPTC.Id = 3
        Me.cmdAdd_One_HPTC.ImageIndex = 0
        Me.cmdAdd_One_HPTC.Name = "cmdAdd_One_HPTC"
        '
        'cmdEdit_HPTC
        '
        Me.cmdEdit_HPTC.Caption = "Cập nhật phạm vi"
        Me.cmdEdit_HPTC.Id = 8
        Me.cmdEdit_HPTC.ImageIndex = 12
        Me.cmdEdit_HPTC.Name = "cmdEdit_HPTC"
        '
        'cmdXoa_ESSHPTC
        '
        Me.cmdXoa_ESSHPTC.Caption = "Xóa học phần tín chỉ"
        Me.cmdXoa_ESSHPTC.Id = 9
        Me.cmdXoa_ESSHPTC.ImageIndex = 4
        Me.cmdXoa_ESSHPTC.Name = "cmdXoa_ESSHPTC"
        '
        'BarManager1
        '
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("PopupMenu", New System.Guid("e259ec3f-8673-4306-bb4f-94322df1890e"))})
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.DockControls.Add(Me.BarDockControl2)
        Me.BarManager1.DockControls.Add(Me.BarDockControl3)
        Me.BarManager1.DockControls.Add(Me.BarDockControl4)
        Me.BarManager1.DockWindowTabFont = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImgMain
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdThongKe_PH, Me.cmdThongKe_LTC, Me.cmdAdd_Multi_HPTC, Me.cmdAdd_One_HPTC, Me.cmdAsign_LTC, Me.cmdAsign_LHC, Me.cmdCopy, Me.cmdImport, Me.cmdEdit_HPTC, Me.cmdXoa_ESSHPTC, Me.cmdThongKe_GV, Me.cmdAdd_LTC, Me.cmdXoa_ESSLTC, Me.cmdXoa_ESSPHLT, Me.cmdXoa_ESSGVLT, Me.cmdAdd_LTH, Me.cmdXoa_ESSLTH, Me.cmdXoa_ESSPHTH, Me.cmdXoa_ESSGVTH, Me.cmdAdd_LTC_Ca, Me.cmdAsign_HPTC, Me.BarButtonItem1})
        Me.BarManager1.MaxItemId = 22
        '
        'BarDockControl1
        '
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(1132, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 665)
        Me.BarDockControl2.Size = New System.Drawing.Size(1132, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 665)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1132, 0)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 665)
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
        Me.ImgMain.Images.SetKeyName(22, "jpg_jpeg.ico")
        Me.ImgMain.Images.SetKeyName(23, "MyDocuments.ico")
        Me.ImgMain.Images.SetKeyName(24, "MyImages.ico")
        Me.ImgMain.Images.SetKeyName(25, "MyMusic.ico")
        Me.ImgMain.Images.SetKeyName(26, "MyVideos.ico")
        '
        'cmdThongKe_PH
        '
        Me.cmdThongKe_PH.Caption = "Thông tin phòng học"
        Me.cmdThongKe_PH.Id = 0
        Me.cmdThongKe_PH.ImageIndex = 15
        Me.cmdThongKe_PH.Name = "cmdThongKe_PH"
        '
        'cmdThongKe_LTC
        '
        Me.cmdThongKe_LTC.Caption = "Thông tin lớp tín chỉ"
        Me.cmdThongKe_LTC.Id = 1
        Me.cmdThongKe_LTC.ImageIndex = 15
        Me.cmdThongKe_LTC.Name = "cmdThongKe_LTC"
        '
        'cmdAsign_LTC
        '
        Me.cmdAsign_LTC.Caption = "Phân bổ lớp tín chỉ"
        Me.cmdAsign_LTC.Id = 4
        Me.cmdAsign_LTC.ImageIndex = 13
        Me.cmdAsign_LTC.Name = "cmdAsign_LTC"
        '
        'cmdAsign_LHC
        '
        Me.cmdAsign_LHC.Caption = "Gán lớp tín chỉ cho lớp hành chính"
        Me.cmdAsign_LHC.Id = 5
        Me.cmdAsign_LHC.ImageIndex = 13
        Me.cmdAsign_LHC.Name = "cmdAsign_LHC"
        '
        'cmdCopy
        '
        Me.cmdCopy.Caption = "Sao chép"
        Me.cmdCopy.Id = 6
        Me.cmdCopy.ImageIndex = 18
        Me.cmdCopy.Name = "cmdCopy"
        '
        'cmdImport
        '
        Me.cmdImport.Caption = "Nhập khẩu"
        Me.cmdImport.Id = 7
        Me.cmdImport.ImageIndex = 11
        Me.cmdImport.Name = "cmdImport"
        '
        'cmdThongKe_GV
        '
        Me.cmdThongKe_GV.Caption = "Thông tin giáo viên"
        Me.cmdThongKe_GV.Id = 10
        Me.cmdThongKe_GV.ImageIndex = 15
        Me.cmdThongKe_GV.Name = "cmdThongKe_GV"
        '
        'cmdAdd_LTC
        '
        Me.cmdAdd_LTC.Caption = "Thêm lớp tín chỉ"
        Me.cmdAdd_LTC.Id = 11
        Me.cmdAdd_LTC.ImageIndex = 0
        Me.cmdAdd_LTC.Name = "cmdAdd_LTC"
        '
        'cmdXoa_ESSLTC
        '
        Me.cmdXoa_ESSLTC.Caption = "Xóa lớp tín chỉ"
        Me.cmdXoa_ESSLTC.Id = 12
        Me.cmdXoa_ESSLTC.ImageIndex = 4
        Me.cmdXoa_ESSLTC.Name = "cmdXoa_ESSLTC"
        '
        'cmdXoa_ESSPHLT
        '
        Me.cmdXoa_ESSPHLT.Caption = "Xóa phòng học"
        Me.cmdXoa_ESSPHLT.Id = 13
        Me.cmdXoa_ESSPHLT.ImageIndex = 4
        Me.cmdXoa_ESSPHLT.Name = "cmdXoa_ESSPHLT"
        '
        'cmdXoa_ESSGVLT
        '
        Me.cmdXoa_ESSGVLT.Caption = "Xóa giảng viên"
        Me.cmdXoa_ESSGVLT.Id = 14
        Me.cmdXoa_ESSGVLT.ImageIndex = 4
        Me.cmdXoa_ESSGVLT.Name = "cmdXoa_ESSGVLT"
        '
        'cmdAdd_LTH
        '
        Me.cmdAdd_LTH.Caption = "Thêm lớp tín chỉ"
        Me.cmdAdd_LTH.Id = 15
        Me.cmdAdd_LTH.ImageIndex = 0
        Me.cmdAdd_LTH.Name = "cmdAdd_LTH"
        '
        'cmdXoa_ESSLTH
        '
        Me.cmdXoa_ESSLTH.Caption = "Xóa lớp tín chỉ"
        Me.cmdXoa_ESSLTH.Id = 16
        Me.cmdXoa_ESSLTH.ImageIndex = 4
        Me.cmdXoa_ESSLTH.Name = "cmdXoa_ESSLTH"
        '
        'cmdXoa_ESSPHTH
        '
        Me.cmdXoa_ESSPHTH.Caption = "Xóa phòng học"
        Me.cmdXoa_ESSPHTH.Id = 17
        Me.cmdXoa_ESSPHTH.ImageIndex = 4
        Me.cmdXoa_ESSPHTH.Name = "cmdXoa_ESSPHTH"
        '
        'cmdXoa_ESSGVTH
        '
        Me.cmdXoa_ESSGVTH.Caption = "Xóa giảng viên"
        Me.cmdXoa_ESSGVTH.Id = 18
        Me.cmdXoa_ESSGVTH.ImageIndex = 4
        Me.cmdXoa_ESSGVTH.Name = "cmdXoa_ESSGVTH"
        '
        'cmdAdd_LTC_Ca
        '
        Me.cmdAdd_LTC_Ca.Caption = "Thêm cặp tiết cho lớp tín chỉ"
        Me.cmdAdd_LTC_Ca.Id = 19
        Me.cmdAdd_LTC_Ca.ImageIndex = 0
        Me.cmdAdd_LTC_Ca.Name = "cmdAdd_LTC_Ca"
        '
        'cmdAsign_HPTC
        '
        Me.cmdAsign_HPTC.Caption = "Phân bổ học phần tín chỉ"
        Me.cmdAsign_HPTC.Id = 20
        Me.cmdAsign_HPTC.ImageIndex = 13
        Me.cmdAsign_HPTC.Name = "cmdAsign_HPTC"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Xóa cặp tiết"
        Me.BarButtonItem1.Id = 21
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 4
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(1020, 505)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(106, 25)
        Me.cmdClose.TabIndex = 224
        Me.cmdClose.Text = "Thoát"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdThongKe_PH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdThongKe_LTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdThongKe_GV)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'cmdAdd_Ky
        '
        Me.cmdAdd_Ky.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd_Ky.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd_Ky.Appearance.Options.UseFont = True
        Me.cmdAdd_Ky.ImageIndex = 0
        Me.cmdAdd_Ky.ImageList = Me.ImgMain
        Me.cmdAdd_Ky.Location = New System.Drawing.Point(250, 281)
        Me.cmdAdd_Ky.Name = "cmdAdd_Ky"
        Me.cmdAdd_Ky.Size = New System.Drawing.Size(134, 25)
        Me.cmdAdd_Ky.TabIndex = 223
        Me.cmdAdd_Ky.Text = "Tạo kế hoạch kỳ"
        '
        'cmdOpen_ky
        '
        Me.cmdOpen_ky.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpen_ky.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpen_ky.Appearance.Options.UseFont = True
        Me.cmdOpen_ky.ImageIndex = 9
        Me.cmdOpen_ky.ImageList = Me.ImgMain
        Me.cmdOpen_ky.Location = New System.Drawing.Point(392, 281)
        Me.cmdOpen_ky.Name = "cmdOpen_ky"
        Me.cmdOpen_ky.Size = New System.Drawing.Size(134, 25)
        Me.cmdOpen_ky.TabIndex = 220
        Me.cmdOpen_ky.Text = "Mở kế hoạch kỳ"
        '
        'cmdViewAPrint
        '
        Me.cmdViewAPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewAPrint.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewAPrint.Appearance.Options.UseFont = True
        Me.cmdViewAPrint.ImageIndex = 16
        Me.cmdViewAPrint.ImageList = Me.ImgMain
        Me.cmdViewAPrint.Location = New System.Drawing.Point(987, 281)
        Me.cmdViewAPrint.Name = "cmdViewAPrint"
        Me.cmdViewAPrint.Size = New System.Drawing.Size(134, 25)
        Me.cmdViewAPrint.TabIndex = 222
        Me.cmdViewAPrint.Text = "Xem và In TKB"
        '
        'PopupMenu3
        '
        Me.PopupMenu3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAsign_LTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAsign_LHC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAsign_HPTC)})
        Me.PopupMenu3.Manager = Me.BarManager1
        Me.PopupMenu3.Name = "PopupMenu3"
        '
        'cmdPhanBo
        '
        Me.cmdPhanBo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPhanBo.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPhanBo.Appearance.Options.UseFont = True
        Me.cmdPhanBo.DropDownControl = Me.PopupMenu3
        Me.cmdPhanBo.ImageIndex = 8
        Me.cmdPhanBo.ImageList = Me.ImgMain
        Me.cmdPhanBo.Location = New System.Drawing.Point(688, 281)
        Me.cmdPhanBo.Name = "cmdPhanBo"
        Me.cmdPhanBo.Size = New System.Drawing.Size(149, 25)
        Me.cmdPhanBo.TabIndex = 219
        Me.cmdPhanBo.Text = "Phân bổ kế hoạch"
        '
        'cmdHocPhanTC
        '
        Me.cmdHocPhanTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHocPhanTC.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHocPhanTC.Appearance.Options.UseFont = True
        Me.cmdHocPhanTC.DropDownControl = Me.PopupMenu2
        Me.cmdHocPhanTC.ImageIndex = 3
        Me.cmdHocPhanTC.ImageList = Me.ImgMain
        Me.cmdHocPhanTC.Location = New System.Drawing.Point(534, 281)
        Me.cmdHocPhanTC.Name = "cmdHocPhanTC"
        Me.cmdHocPhanTC.Size = New System.Drawing.Size(146, 25)
        Me.cmdHocPhanTC.TabIndex = 218
        Me.cmdHocPhanTC.Text = "Học phần tín chỉ"
        '
        'cmdThongKe
        '
        Me.cmdThongKe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdThongKe.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThongKe.Appearance.Options.UseFont = True
        Me.cmdThongKe.DropDownControl = Me.PopupMenu1
        Me.cmdThongKe.ImageIndex = 15
        Me.cmdThongKe.ImageList = Me.ImgMain
        Me.cmdThongKe.Location = New System.Drawing.Point(845, 281)
        Me.cmdThongKe.Name = "cmdThongKe"
        Me.cmdThongKe.Size = New System.Drawing.Size(134, 25)
        Me.cmdThongKe.TabIndex = 217
        Me.cmdThongKe.Text = "Thống kê"
        '
        'cmdSave_LTC
        '
        Me.cmdSave_LTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_LTC.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_LTC.Appearance.Options.UseFont = True
        Me.cmdSave_LTC.ImageIndex = 18
        Me.cmdSave_LTC.ImageList = Me.ImgMain
        Me.cmdSave_LTC.Location = New System.Drawing.Point(584, 505)
        Me.cmdSave_LTC.Name = "cmdSave_LTC"
        Me.cmdSave_LTC.Size = New System.Drawing.Size(106, 25)
        Me.cmdSave_LTC.TabIndex = 232
        Me.cmdSave_LTC.Text = "Cập nhật"
        '
        'cmdLopTC
        '
        Me.cmdLopTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLopTC.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLopTC.Appearance.Options.UseFont = True
        Me.cmdLopTC.DropDownControl = Me.PopupMenu4
        Me.cmdLopTC.ImageIndex = 22
        Me.cmdLopTC.ImageList = Me.ImgMain
        Me.cmdLopTC.Location = New System.Drawing.Point(696, 505)
        Me.cmdLopTC.Name = "cmdLopTC"
        Me.cmdLopTC.Size = New System.Drawing.Size(156, 25)
        Me.cmdLopTC.TabIndex = 230
        Me.cmdLopTC.Text = "Lớp tín chỉ LT"
        '
        'PopupMenu4
        '
        Me.PopupMenu4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_LTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_LTC_Ca), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSLTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSPHLT), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSGVLT), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.PopupMenu4.Manager = Me.BarManager1
        Me.PopupMenu4.Name = "PopupMenu4"
        '
        'cmdLopTCTH
        '
        Me.cmdLopTCTH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLopTCTH.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLopTCTH.Appearance.Options.UseFont = True
        Me.cmdLopTCTH.DropDownControl = Me.PopupMenu5
        Me.cmdLopTCTH.ImageIndex = 24
        Me.cmdLopTCTH.ImageList = Me.ImgMain
        Me.cmdLopTCTH.Location = New System.Drawing.Point(858, 505)
        Me.cmdLopTCTH.Name = "cmdLopTCTH"
        Me.cmdLopTCTH.Size = New System.Drawing.Size(156, 25)
        Me.cmdLopTCTH.TabIndex = 231
        Me.cmdLopTCTH.Text = "Lớp tín chỉ TH, BT"
        '
        'PopupMenu5
        '
        Me.PopupMenu5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_LTH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSLTH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSPHTH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSGVTH)})
        Me.PopupMenu5.Manager = Me.BarManager1
        Me.PopupMenu5.Name = "PopupMenu5"
        '
        'cmdSave_HPTC
        '
        Me.cmdSave_HPTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_HPTC.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_HPTC.Appearance.Options.UseFont = True
        Me.cmdSave_HPTC.ImageIndex = 18
        Me.cmdSave_HPTC.ImageList = Me.ImgMain
        Me.cmdSave_HPTC.Location = New System.Drawing.Point(139, 281)
        Me.cmdSave_HPTC.Name = "cmdSave_HPTC"
        Me.cmdSave_HPTC.Size = New System.Drawing.Size(103, 25)
        Me.cmdSave_HPTC.TabIndex = 237
        Me.cmdSave_HPTC.Text = "Cập nhật"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.ImageIndex = 18
        Me.SimpleButton1.ImageList = Me.ImgMain
        Me.SimpleButton1.Location = New System.Drawing.Point(435, 505)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(143, 25)
        Me.SimpleButton1.TabIndex = 242
        Me.SimpleButton1.Text = "Cập nhật chỗ trống"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.ImageIndex = 18
        Me.SimpleButton2.ImageList = Me.ImgMain
        Me.SimpleButton2.Location = New System.Drawing.Point(286, 505)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(143, 25)
        Me.SimpleButton2.TabIndex = 247
        Me.SimpleButton2.Text = "Xóa môn tiên quyết"
        Me.SimpleButton2.Visible = False
        '
        'cmdImportDK
        '
        Me.cmdImportDK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImportDK.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportDK.Appearance.Options.UseFont = True
        Me.cmdImportDK.ImageIndex = 13
        Me.cmdImportDK.ImageList = Me.ImgMain
        Me.cmdImportDK.Location = New System.Drawing.Point(173, 505)
        Me.cmdImportDK.Name = "cmdImportDK"
        Me.cmdImportDK.Size = New System.Drawing.Size(106, 25)
        Me.cmdImportDK.TabIndex = 232
        Me.cmdImportDK.Text = "Import ĐK"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefresh.Appearance.Options.UseFont = True
        Me.cmdRefresh.ImageIndex = 22
        Me.cmdRefresh.ImageList = Me.ImgMain
        Me.cmdRefresh.Location = New System.Drawing.Point(30, 281)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(103, 25)
        Me.cmdRefresh.TabIndex = 237
        Me.cmdRefresh.Text = "Refresh"
        '
        'frmEDU_LopHocPhanTinChi_DanhSach
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1132, 665)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.cmdSave_HPTC)
        Me.Controls.Add(Me.cmdImportDK)
        Me.Controls.Add(Me.cmdSave_LTC)
        Me.Controls.Add(Me.cmdLopTC)
        Me.Controls.Add(Me.cmdLopTCTH)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdAdd_Ky)
        Me.Controls.Add(Me.cmdOpen_ky)
        Me.Controls.Add(Me.cmdViewAPrint)
        Me.Controls.Add(Me.cmdPhanBo)
        Me.Controls.Add(Me.cmdHocPhanTC)
        Me.Controls.Add(Me.cmdThongKe)
        Me.Controls.Add(Me.grbPhamVi)
        Me.Controls.Add(Me.PanLopTinChiTH)
        Me.Controls.Add(Me.PanHocPhanTC)
        Me.Controls.Add(Me.PanLopTinChiLT)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmEDU_LopHocPhanTinChi_DanhSach"
        Me.Text = "LAP KE HOACH LOP TIN CHI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanLopTinChiLT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanLopTinChiLT.ResumeLayout(False)
        CType(Me.grcLopTinChiLT_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvLopTinChiLT_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueCaID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luePhongHoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueGiaoVien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanHocPhanTC.ResumeLayout(False)
        CType(Me.grcHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanLopTinChiTH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanLopTinChiTH.ResumeLayout(False)
        CType(Me.grcLopTinChiTH_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvLopTinChiTH_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueCaHocTH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luePhongHocTH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueGiaoVienTH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbPhamVi.ResumeLayout(False)
        Me.grbPhamVi.PerformLayout()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
