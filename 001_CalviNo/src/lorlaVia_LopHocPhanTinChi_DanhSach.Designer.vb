<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_LopHocPhanTinChi_DanhSach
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_LopHocPhanTinChi_DanhSach))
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
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu3 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu4 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu5 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanLopTinChiLT = New DevExpress.XtraEditors.PanelControl()
        Me.grcHocPhanTC = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhanTC = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop_tc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_tin_chi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTT_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHe_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_min = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_max = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_ca = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLop_dang_ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOpen_ky = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdHocPhanTC = New DevExpress.XtraEditors.DropDownButton()
        Me.cmdDangKy = New DevExpress.XtraEditors.SimpleButton()
        Me.grbPhamVi.SuspendLayout()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanLopTinChiLT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanLopTinChiLT.SuspendLayout()
        CType(Me.grcHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(429, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 26)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Khoá:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(777, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 27)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "C.ngành:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_chuyen_nganh
        '
        Me.cmbID_chuyen_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_chuyen_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_chuyen_nganh.ItemHeight = 16
        Me.cmbID_chuyen_nganh.Location = New System.Drawing.Point(854, 12)
        Me.cmbID_chuyen_nganh.Name = "cmbID_chuyen_nganh"
        Me.cmbID_chuyen_nganh.Size = New System.Drawing.Size(210, 24)
        Me.cmbID_chuyen_nganh.TabIndex = 86
        '
        'cmbKhoa_hoc
        '
        Me.cmbKhoa_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKhoa_hoc.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbKhoa_hoc.ItemHeight = 16
        Me.cmbKhoa_hoc.Location = New System.Drawing.Point(490, 12)
        Me.cmbKhoa_hoc.Name = "cmbKhoa_hoc"
        Me.cmbKhoa_hoc.Size = New System.Drawing.Size(63, 24)
        Me.cmbKhoa_hoc.TabIndex = 88
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(553, 10)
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
        Me.cmbID_khoa.ItemHeight = 16
        Me.cmbID_khoa.Location = New System.Drawing.Point(602, 12)
        Me.cmbID_khoa.Name = "cmbID_khoa"
        Me.cmbID_khoa.Size = New System.Drawing.Size(186, 24)
        Me.cmbID_khoa.TabIndex = 62
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbID_he.Location = New System.Drawing.Point(276, 12)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(153, 24)
        Me.cmbID_he.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(241, 10)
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
        Me.optKhoa.Location = New System.Drawing.Point(104, 14)
        Me.optKhoa.Name = "optKhoa"
        Me.optKhoa.Size = New System.Drawing.Size(145, 20)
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
        Me.optTruong.Size = New System.Drawing.Size(97, 20)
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
        Me.grbPhamVi.Location = New System.Drawing.Point(11, -4)
        Me.grbPhamVi.Name = "grbPhamVi"
        Me.grbPhamVi.Size = New System.Drawing.Size(1116, 43)
        Me.grbPhamVi.TabIndex = 212
        Me.grbPhamVi.TabStop = False
        '
        'cmbID_nganh
        '
        Me.cmbID_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_nganh.ItemHeight = 16
        Me.cmbID_nganh.Location = New System.Drawing.Point(854, 12)
        Me.cmbID_nganh.Name = "cmbID_nganh"
        Me.cmbID_nganh.Size = New System.Drawing.Size(48, 24)
        Me.cmbID_nganh.TabIndex = 88
        Me.cmbID_nganh.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(774, 10)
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
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdThongKe_PH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdThongKe_LTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdThongKe_GV)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'PopupMenu3
        '
        Me.PopupMenu3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAsign_LTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAsign_LHC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAsign_HPTC)})
        Me.PopupMenu3.Manager = Me.BarManager1
        Me.PopupMenu3.Name = "PopupMenu3"
        '
        'PopupMenu4
        '
        Me.PopupMenu4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_LTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_LTC_Ca), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSLTC), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSPHLT), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSGVLT), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.PopupMenu4.Manager = Me.BarManager1
        Me.PopupMenu4.Name = "PopupMenu4"
        '
        'PopupMenu5
        '
        Me.PopupMenu5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdAdd_LTH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSLTH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSPHTH), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdXoa_ESSGVTH)})
        Me.PopupMenu5.Manager = Me.BarManager1
        Me.PopupMenu5.Name = "PopupMenu5"
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'PanLopTinChiLT
        '
        Me.PanLopTinChiLT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanLopTinChiLT.Controls.Add(Me.grcHocPhanTC)
        Me.PanLopTinChiLT.Location = New System.Drawing.Point(4, 45)
        Me.PanLopTinChiLT.Name = "PanLopTinChiLT"
        Me.PanLopTinChiLT.Size = New System.Drawing.Size(1126, 584)
        Me.PanLopTinChiLT.TabIndex = 209
        '
        'grcHocPhanTC
        '
        Me.grcHocPhanTC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grcHocPhanTC.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcHocPhanTC.Location = New System.Drawing.Point(2, 2)
        Me.grcHocPhanTC.MainView = Me.grvHocPhanTC
        Me.grcHocPhanTC.Name = "grcHocPhanTC"
        Me.grcHocPhanTC.Size = New System.Drawing.Size(1122, 580)
        Me.grcHocPhanTC.TabIndex = 1
        Me.grcHocPhanTC.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhanTC})
        '
        'grvHocPhanTC
        '
        Me.grvHocPhanTC.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanTC.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvHocPhanTC.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanTC.Appearance.Row.Options.UseFont = True
        Me.grvHocPhanTC.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon1, Me.colKy_hieu, Me.colTen_mon, Me.colTen_lop_tc, Me.colSo_tin_chi, Me.colSTT_lop, Me.colHe_so, Me.colSo_sv_min, Me.colSo_sv_max, Me.colTen_ca, Me.colTen_phong, Me.colLop_dang_ky, Me.colID_mon})
        Me.grvHocPhanTC.GridControl = Me.grcHocPhanTC
        Me.grvHocPhanTC.Name = "grvHocPhanTC"
        Me.grvHocPhanTC.OptionsView.ShowGroupPanel = False
        Me.grvHocPhanTC.OptionsView.ShowViewCaption = True
        Me.grvHocPhanTC.ViewCaption = "DANH SÁCH HỌC PHẦN TÍN CHỈ"
        '
        'colChon1
        '
        Me.colChon1.Caption = "Chọn"
        Me.colChon1.FieldName = "Chon"
        Me.colChon1.Name = "colChon1"
        Me.colChon1.Width = 54
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Mã HP"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 0
        Me.colKy_hieu.Width = 90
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
        Me.colTen_mon.VisibleIndex = 1
        Me.colTen_mon.Width = 323
        '
        'colTen_lop_tc
        '
        Me.colTen_lop_tc.Caption = "Tên nhóm"
        Me.colTen_lop_tc.FieldName = "Ten_lop_tc"
        Me.colTen_lop_tc.Name = "colTen_lop_tc"
        Me.colTen_lop_tc.Visible = True
        Me.colTen_lop_tc.VisibleIndex = 2
        Me.colTen_lop_tc.Width = 180
        '
        'colSo_tin_chi
        '
        Me.colSo_tin_chi.Caption = "Số tín chỉ"
        Me.colSo_tin_chi.FieldName = "So_tin_chi"
        Me.colSo_tin_chi.Name = "colSo_tin_chi"
        Me.colSo_tin_chi.OptionsColumn.AllowEdit = False
        Me.colSo_tin_chi.Visible = True
        Me.colSo_tin_chi.VisibleIndex = 3
        Me.colSo_tin_chi.Width = 67
        '
        'colSTT_lop
        '
        Me.colSTT_lop.Caption = "Nhóm"
        Me.colSTT_lop.FieldName = "STT_lop"
        Me.colSTT_lop.Name = "colSTT_lop"
        Me.colSTT_lop.Visible = True
        Me.colSTT_lop.VisibleIndex = 4
        Me.colSTT_lop.Width = 61
        '
        'colHe_so
        '
        Me.colHe_so.Caption = "TCHP"
        Me.colHe_so.FieldName = "He_so"
        Me.colHe_so.Name = "colHe_so"
        Me.colHe_so.Visible = True
        Me.colHe_so.VisibleIndex = 5
        Me.colHe_so.Width = 60
        '
        'colSo_sv_min
        '
        Me.colSo_sv_min.Caption = "Tối thiểu"
        Me.colSo_sv_min.FieldName = "So_sv_min"
        Me.colSo_sv_min.Name = "colSo_sv_min"
        Me.colSo_sv_min.Visible = True
        Me.colSo_sv_min.VisibleIndex = 6
        Me.colSo_sv_min.Width = 80
        '
        'colSo_sv_max
        '
        Me.colSo_sv_max.Caption = "Tối đa"
        Me.colSo_sv_max.FieldName = "So_sv_max"
        Me.colSo_sv_max.Name = "colSo_sv_max"
        Me.colSo_sv_max.Visible = True
        Me.colSo_sv_max.VisibleIndex = 7
        Me.colSo_sv_max.Width = 80
        '
        'colTen_ca
        '
        Me.colTen_ca.Caption = "Buổi học"
        Me.colTen_ca.FieldName = "Ten_ca"
        Me.colTen_ca.Name = "colTen_ca"
        Me.colTen_ca.Width = 70
        '
        'colTen_phong
        '
        Me.colTen_phong.Caption = "Phòng học"
        Me.colTen_phong.FieldName = "Ten_phong"
        Me.colTen_phong.Name = "colTen_phong"
        Me.colTen_phong.Width = 80
        '
        'colLop_dang_ky
        '
        Me.colLop_dang_ky.Caption = "Lớp đăng ký"
        Me.colLop_dang_ky.FieldName = "Lop_dang_ky"
        Me.colLop_dang_ky.Name = "colLop_dang_ky"
        Me.colLop_dang_ky.Visible = True
        Me.colLop_dang_ky.VisibleIndex = 8
        Me.colLop_dang_ky.Width = 160
        '
        'colID_mon
        '
        Me.colID_mon.Caption = "ID_mon"
        Me.colID_mon.FieldName = "ID_mon"
        Me.colID_mon.Name = "colID_mon"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 4
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(998, 633)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(127, 28)
        Me.cmdClose.TabIndex = 237
        Me.cmdClose.Text = "Thoát"
        '
        'cmdOpen_ky
        '
        Me.cmdOpen_ky.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpen_ky.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpen_ky.Appearance.Options.UseFont = True
        Me.cmdOpen_ky.ImageIndex = 9
        Me.cmdOpen_ky.ImageList = Me.ImgMain
        Me.cmdOpen_ky.Location = New System.Drawing.Point(585, 633)
        Me.cmdOpen_ky.Name = "cmdOpen_ky"
        Me.cmdOpen_ky.Size = New System.Drawing.Size(127, 28)
        Me.cmdOpen_ky.TabIndex = 236
        Me.cmdOpen_ky.Text = "Mở kế hoạch kỳ"
        '
        'cmdHocPhanTC
        '
        Me.cmdHocPhanTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHocPhanTC.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHocPhanTC.Appearance.Options.UseFont = True
        Me.cmdHocPhanTC.DropDownControl = Me.PopupMenu2
        Me.cmdHocPhanTC.ImageIndex = 3
        Me.cmdHocPhanTC.ImageList = Me.ImgMain
        Me.cmdHocPhanTC.Location = New System.Drawing.Point(720, 633)
        Me.cmdHocPhanTC.Name = "cmdHocPhanTC"
        Me.cmdHocPhanTC.Size = New System.Drawing.Size(139, 28)
        Me.cmdHocPhanTC.TabIndex = 242
        Me.cmdHocPhanTC.Text = "Học phần tín chỉ"
        '
        'cmdDangKy
        '
        Me.cmdDangKy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDangKy.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDangKy.Appearance.Options.UseFont = True
        Me.cmdDangKy.ImageIndex = 0
        Me.cmdDangKy.ImageList = Me.ImgMain
        Me.cmdDangKy.Location = New System.Drawing.Point(865, 633)
        Me.cmdDangKy.Name = "cmdDangKy"
        Me.cmdDangKy.Size = New System.Drawing.Size(127, 28)
        Me.cmdDangKy.TabIndex = 236
        Me.cmdDangKy.Text = "(F2) Đăng ký"
        '
        'lorlaVia_LopHocPhanTinChi_DanhSach
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1132, 665)
        Me.Controls.Add(Me.cmdHocPhanTC)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDangKy)
        Me.Controls.Add(Me.cmdOpen_ky)
        Me.Controls.Add(Me.grbPhamVi)
        Me.Controls.Add(Me.PanLopTinChiLT)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "lorlaVia_LopHocPhanTinChi_DanhSach"
        Me.Text = "LAP KE HOACH LOP TIN CHI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grbPhamVi.ResumeLayout(False)
        Me.grbPhamVi.PerformLayout()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanLopTinChiLT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanLopTinChiLT.ResumeLayout(False)
        CType(Me.grcHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKhoa_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbID_chuyen_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbID_khoa As System.Windows.Forms.ComboBox
    Friend WithEvents optKhoa As System.Windows.Forms.RadioButton
    Friend WithEvents optTruong As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grbPhamVi As System.Windows.Forms.GroupBox
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdAdd_Multi_HPTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAdd_One_HPTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdThongKe_PH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdThongKe_LTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAsign_LTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAsign_LHC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents PopupMenu3 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdEdit_HPTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSHPTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdThongKe_GV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu4 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdAdd_LTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSLTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSPHLT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSGVLT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu5 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmbID_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAdd_LTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSLTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSPHTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSGVTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAdd_LTC_Ca As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAsign_HPTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanLopTinChiLT As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grcHocPhanTC As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhanTC As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_tin_chi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHe_so As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_sv_min As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_sv_max As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_ca As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOpen_ky As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colTen_phong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTT_lop As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop_tc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdHocPhanTC As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdDangKy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colLop_dang_ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_mon As DevExpress.XtraGrid.Columns.GridColumn
End Class
