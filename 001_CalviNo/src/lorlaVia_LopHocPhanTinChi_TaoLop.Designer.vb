<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_LopHocPhanTinChi_TaoLop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_LopHocPhanTinChi_TaoLop))
        Me.txtSo_sv_max = New System.Windows.Forms.TextBox()
        Me.txtSo_sv_min = New System.Windows.Forms.TextBox()
        Me.txtSo_lop_tc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSo_nhom = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbID_khoa = New System.Windows.Forms.ComboBox()
        Me.cmbID_nganh = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker()
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbCa_hoc = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbID_chuyen_nganh = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbKhoa_hoc = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbKien_thuc = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSo_tiet_tuan = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTen_lop_tin_chi = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkBat_buoc = New System.Windows.Forms.CheckBox()
        Me.chkTu_chon = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbKy_thu = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtHe_so = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSo_tiet_tuan1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbCa_hoc1 = New System.Windows.Forms.ComboBox()
        Me.dtpDen_ngay1 = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtpTu_ngay1 = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.grcHocPhanTC = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhanTC = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHe_so = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_thuyet = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThuc_hanh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBai_tap = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBai_tap_lon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grcHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhanTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSo_sv_max
        '
        Me.txtSo_sv_max.Location = New System.Drawing.Point(138, 73)
        Me.txtSo_sv_max.Name = "txtSo_sv_max"
        Me.txtSo_sv_max.Size = New System.Drawing.Size(117, 20)
        Me.txtSo_sv_max.TabIndex = 45
        Me.txtSo_sv_max.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSo_sv_min
        '
        Me.txtSo_sv_min.Location = New System.Drawing.Point(138, 44)
        Me.txtSo_sv_min.Name = "txtSo_sv_min"
        Me.txtSo_sv_min.Size = New System.Drawing.Size(117, 20)
        Me.txtSo_sv_min.TabIndex = 44
        Me.txtSo_sv_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSo_lop_tc
        '
        Me.txtSo_lop_tc.Location = New System.Drawing.Point(140, 20)
        Me.txtSo_lop_tc.Name = "txtSo_lop_tc"
        Me.txtSo_lop_tc.Size = New System.Drawing.Size(107, 20)
        Me.txtSo_lop_tc.TabIndex = 40
        Me.txtSo_lop_tc.Text = "1"
        Me.txtSo_lop_tc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(7, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 24)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Số sv tối đa:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(24, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 24)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Số sv tối thiểu:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 24)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Số lớp lý thuyết:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.DropDownWidth = 300
        Me.cmbID_he.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbID_he.Location = New System.Drawing.Point(113, 22)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(142, 22)
        Me.cmbID_he.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(18, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 24)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Hệ đào tạo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_nhom
        '
        Me.txtSo_nhom.Location = New System.Drawing.Point(140, 20)
        Me.txtSo_nhom.Name = "txtSo_nhom"
        Me.txtSo_nhom.Size = New System.Drawing.Size(107, 20)
        Me.txtSo_nhom.TabIndex = 57
        Me.txtSo_nhom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(-203, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 24)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Số nhóm BT, TH/lớp:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_khoa
        '
        Me.cmbID_khoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_khoa.DropDownWidth = 300
        Me.cmbID_khoa.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_khoa.ItemHeight = 14
        Me.cmbID_khoa.Location = New System.Drawing.Point(112, 51)
        Me.cmbID_khoa.Name = "cmbID_khoa"
        Me.cmbID_khoa.Size = New System.Drawing.Size(142, 22)
        Me.cmbID_khoa.TabIndex = 62
        '
        'cmbID_nganh
        '
        Me.cmbID_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_nganh.DropDownWidth = 300
        Me.cmbID_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_nganh.ItemHeight = 14
        Me.cmbID_nganh.Location = New System.Drawing.Point(113, 110)
        Me.cmbID_nganh.Name = "cmbID_nganh"
        Me.cmbID_nganh.Size = New System.Drawing.Size(168, 22)
        Me.cmbID_nganh.TabIndex = 63
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(14, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 24)
        Me.Label12.TabIndex = 64
        Me.Label12.Text = "Bắt đầu từ ngày:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTu_ngay.Location = New System.Drawing.Point(140, 78)
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.Size = New System.Drawing.Size(107, 20)
        Me.dtpTu_ngay.TabIndex = 65
        '
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDen_ngay.Location = New System.Drawing.Point(140, 107)
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.Size = New System.Drawing.Size(107, 20)
        Me.dtpDen_ngay.TabIndex = 67
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(42, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 24)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Đến ngày:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCa_hoc
        '
        Me.cmbCa_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCa_hoc.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbCa_hoc.Location = New System.Drawing.Point(140, 136)
        Me.cmbCa_hoc.Name = "cmbCa_hoc"
        Me.cmbCa_hoc.Size = New System.Drawing.Size(107, 22)
        Me.cmbCa_hoc.TabIndex = 68
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(67, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 24)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "Ca học:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(45, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 20)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = "Khoa:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(253, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 24)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "(*)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(257, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 24)
        Me.Label22.TabIndex = 79
        Me.Label22.Text = "(*)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(257, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 24)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "(*)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbID_nganh)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cmbID_chuyen_nganh)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbKhoa_hoc)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbID_he)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cmbID_khoa)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 171)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Áp dụng phạm vi sinh viên đăng ký"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(24, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 20)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Khoá học:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(-4, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 20)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "Chuyên ngành:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_chuyen_nganh
        '
        Me.cmbID_chuyen_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_chuyen_nganh.DropDownWidth = 300
        Me.cmbID_chuyen_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_chuyen_nganh.ItemHeight = 14
        Me.cmbID_chuyen_nganh.Location = New System.Drawing.Point(113, 140)
        Me.cmbID_chuyen_nganh.Name = "cmbID_chuyen_nganh"
        Me.cmbID_chuyen_nganh.Size = New System.Drawing.Size(168, 22)
        Me.cmbID_chuyen_nganh.TabIndex = 86
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(261, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 24)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "(*)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbKhoa_hoc
        '
        Me.cmbKhoa_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKhoa_hoc.DropDownWidth = 142
        Me.cmbKhoa_hoc.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbKhoa_hoc.ItemHeight = 14
        Me.cmbKhoa_hoc.Location = New System.Drawing.Point(113, 80)
        Me.cmbKhoa_hoc.Name = "cmbKhoa_hoc"
        Me.cmbKhoa_hoc.Size = New System.Drawing.Size(142, 22)
        Me.cmbKhoa_hoc.TabIndex = 88
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(21, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Ngành:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbKien_thuc
        '
        Me.cmbKien_thuc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKien_thuc.Items.AddRange(New Object() {"Học kỳ", "Năm Học", "Toàn khoá học"})
        Me.cmbKien_thuc.Location = New System.Drawing.Point(397, 5)
        Me.cmbKien_thuc.Name = "cmbKien_thuc"
        Me.cmbKien_thuc.Size = New System.Drawing.Size(287, 22)
        Me.cmbKien_thuc.TabIndex = 110
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(294, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 24)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "Khối kiến thức:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtSo_tiet_tuan)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtSo_lop_tc)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cmbCa_hoc)
        Me.GroupBox2.Controls.Add(Me.dtpDen_ngay)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dtpTu_ngay)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(4, 319)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(286, 168)
        Me.GroupBox2.TabIndex = 111
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin lớp lý thuyết"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(253, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 24)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "(*)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(9, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 24)
        Me.Label16.TabIndex = 82
        Me.Label16.Text = "Số tiết/tuần"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_tiet_tuan
        '
        Me.txtSo_tiet_tuan.Location = New System.Drawing.Point(140, 49)
        Me.txtSo_tiet_tuan.Name = "txtSo_tiet_tuan"
        Me.txtSo_tiet_tuan.Size = New System.Drawing.Size(107, 20)
        Me.txtSo_tiet_tuan.TabIndex = 81
        Me.txtSo_tiet_tuan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(257, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 24)
        Me.Label17.TabIndex = 84
        Me.Label17.Text = "(*)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTen_lop_tin_chi
        '
        Me.txtTen_lop_tin_chi.Location = New System.Drawing.Point(138, 15)
        Me.txtTen_lop_tin_chi.Name = "txtTen_lop_tin_chi"
        Me.txtTen_lop_tin_chi.Size = New System.Drawing.Size(117, 20)
        Me.txtTen_lop_tin_chi.TabIndex = 59
        Me.txtTen_lop_tin_chi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(5, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 24)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Lớp sinh hoạt học phần tín chỉ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkBat_buoc
        '
        Me.chkBat_buoc.AutoSize = True
        Me.chkBat_buoc.BackColor = System.Drawing.Color.Transparent
        Me.chkBat_buoc.Location = New System.Drawing.Point(397, 35)
        Me.chkBat_buoc.Name = "chkBat_buoc"
        Me.chkBat_buoc.Size = New System.Drawing.Size(117, 18)
        Me.chkBat_buoc.TabIndex = 112
        Me.chkBat_buoc.Text = "Học phần bắt buộc"
        Me.chkBat_buoc.UseVisualStyleBackColor = False
        Me.chkBat_buoc.Visible = False
        '
        'chkTu_chon
        '
        Me.chkTu_chon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTu_chon.AutoSize = True
        Me.chkTu_chon.BackColor = System.Drawing.Color.Transparent
        Me.chkTu_chon.Location = New System.Drawing.Point(934, 38)
        Me.chkTu_chon.Name = "chkTu_chon"
        Me.chkTu_chon.Size = New System.Drawing.Size(112, 18)
        Me.chkTu_chon.TabIndex = 113
        Me.chkTu_chon.Text = "Học phần tự chọn"
        Me.chkTu_chon.UseVisualStyleBackColor = False
        Me.chkTu_chon.Visible = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(908, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 24)
        Me.Label19.TabIndex = 114
        Me.Label19.Text = "Kỳ thứ:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Visible = False
        '
        'cmbKy_thu
        '
        Me.cmbKy_thu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKy_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKy_thu.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbKy_thu.Location = New System.Drawing.Point(972, 5)
        Me.cmbKy_thu.Name = "cmbKy_thu"
        Me.cmbKy_thu.Size = New System.Drawing.Size(74, 22)
        Me.cmbKy_thu.TabIndex = 115
        Me.cmbKy_thu.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtHe_so)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtTen_lop_tin_chi)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtSo_sv_min)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtSo_sv_max)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(4, 184)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(285, 129)
        Me.GroupBox3.TabIndex = 116
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Thông tin chung"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(257, 99)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 24)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "(*)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHe_so
        '
        Me.txtHe_so.Location = New System.Drawing.Point(138, 100)
        Me.txtHe_so.Name = "txtHe_so"
        Me.txtHe_so.Size = New System.Drawing.Size(117, 20)
        Me.txtHe_so.TabIndex = 85
        Me.txtHe_so.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(7, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 24)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "TCHP:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.txtSo_tiet_tuan1)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.cmbCa_hoc1)
        Me.GroupBox4.Controls.Add(Me.dtpDen_ngay1)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.dtpTu_ngay1)
        Me.GroupBox4.Controls.Add(Me.txtSo_nhom)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(3, 493)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(286, 168)
        Me.GroupBox4.TabIndex = 117
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thông tin nhóm thực hành, bài tập"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(9, 49)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(128, 24)
        Me.Label24.TabIndex = 82
        Me.Label24.Text = "Số tiết/tuần"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_tiet_tuan1
        '
        Me.txtSo_tiet_tuan1.Location = New System.Drawing.Point(140, 49)
        Me.txtSo_tiet_tuan1.Name = "txtSo_tiet_tuan1"
        Me.txtSo_tiet_tuan1.Size = New System.Drawing.Size(107, 20)
        Me.txtSo_tiet_tuan1.TabIndex = 81
        Me.txtSo_tiet_tuan1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(6, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(128, 24)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Số nhóm/lớp:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(67, 136)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 24)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "Ca học:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCa_hoc1
        '
        Me.cmbCa_hoc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCa_hoc1.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbCa_hoc1.Location = New System.Drawing.Point(140, 136)
        Me.cmbCa_hoc1.Name = "cmbCa_hoc1"
        Me.cmbCa_hoc1.Size = New System.Drawing.Size(107, 22)
        Me.cmbCa_hoc1.TabIndex = 68
        '
        'dtpDen_ngay1
        '
        Me.dtpDen_ngay1.CustomFormat = "dd/MM/yyyy"
        Me.dtpDen_ngay1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDen_ngay1.Location = New System.Drawing.Point(140, 107)
        Me.dtpDen_ngay1.Name = "dtpDen_ngay1"
        Me.dtpDen_ngay1.Size = New System.Drawing.Size(107, 20)
        Me.dtpDen_ngay1.TabIndex = 67
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(42, 106)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 24)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "Đến ngày:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(14, 78)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 24)
        Me.Label30.TabIndex = 64
        Me.Label30.Text = "Bắt đầu từ ngày:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTu_ngay1
        '
        Me.dtpTu_ngay1.CustomFormat = "dd/MM/yyyy"
        Me.dtpTu_ngay1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTu_ngay1.Location = New System.Drawing.Point(140, 78)
        Me.dtpTu_ngay1.Name = "dtpTu_ngay1"
        Me.dtpTu_ngay1.Size = New System.Drawing.Size(107, 20)
        Me.dtpTu_ngay1.TabIndex = 65
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(-203, 127)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(144, 24)
        Me.Label31.TabIndex = 58
        Me.Label31.Text = "Số nhóm BT, TH/lớp:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grcHocPhanTC
        '
        Me.grcHocPhanTC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcHocPhanTC.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcHocPhanTC.Location = New System.Drawing.Point(297, 64)
        Me.grcHocPhanTC.MainView = Me.grvHocPhanTC
        Me.grcHocPhanTC.Name = "grcHocPhanTC"
        Me.grcHocPhanTC.Size = New System.Drawing.Size(749, 589)
        Me.grcHocPhanTC.TabIndex = 118
        Me.grcHocPhanTC.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhanTC})
        '
        'grvHocPhanTC
        '
        Me.grvHocPhanTC.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanTC.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvHocPhanTC.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanTC.Appearance.Row.Options.UseFont = True
        Me.grvHocPhanTC.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colKy_hieu, Me.colTen_mon, Me.colSo_hoc_trinh, Me.colHe_so, Me.colLy_thuyet, Me.colThuc_hanh, Me.colBai_tap, Me.colBai_tap_lon})
        Me.grvHocPhanTC.GridControl = Me.grcHocPhanTC
        Me.grvHocPhanTC.Name = "grvHocPhanTC"
        Me.grvHocPhanTC.OptionsSelection.MultiSelect = True
        Me.grvHocPhanTC.OptionsView.ShowAutoFilterRow = True
        Me.grvHocPhanTC.OptionsView.ShowGroupPanel = False
        Me.grvHocPhanTC.OptionsView.ShowViewCaption = True
        Me.grvHocPhanTC.ViewCaption = "DANH SÁCH HỌC PHẦN"
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Mã học phần"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 0
        '
        'colTen_mon
        '
        Me.colTen_mon.Caption = "Tên học phần"
        Me.colTen_mon.FieldName = "Ten_mon"
        Me.colTen_mon.Name = "colTen_mon"
        Me.colTen_mon.Visible = True
        Me.colTen_mon.VisibleIndex = 1
        Me.colTen_mon.Width = 270
        '
        'colSo_hoc_trinh
        '
        Me.colSo_hoc_trinh.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh.Name = "colSo_hoc_trinh"
        Me.colSo_hoc_trinh.Visible = True
        Me.colSo_hoc_trinh.VisibleIndex = 2
        Me.colSo_hoc_trinh.Width = 64
        '
        'colHe_so
        '
        Me.colHe_so.Caption = "TCHP"
        Me.colHe_so.FieldName = "He_so"
        Me.colHe_so.Name = "colHe_so"
        Me.colHe_so.Visible = True
        Me.colHe_so.VisibleIndex = 3
        Me.colHe_so.Width = 47
        '
        'colLy_thuyet
        '
        Me.colLy_thuyet.Caption = "Lý thuyết"
        Me.colLy_thuyet.FieldName = "Ly_thuyet"
        Me.colLy_thuyet.Name = "colLy_thuyet"
        Me.colLy_thuyet.Visible = True
        Me.colLy_thuyet.VisibleIndex = 4
        '
        'colThuc_hanh
        '
        Me.colThuc_hanh.Caption = "Thực hành"
        Me.colThuc_hanh.FieldName = "Thuc_hanh"
        Me.colThuc_hanh.Name = "colThuc_hanh"
        Me.colThuc_hanh.Visible = True
        Me.colThuc_hanh.VisibleIndex = 5
        Me.colThuc_hanh.Width = 68
        '
        'colBai_tap
        '
        Me.colBai_tap.Caption = "Bài tập"
        Me.colBai_tap.FieldName = "Bai_tap"
        Me.colBai_tap.Name = "colBai_tap"
        Me.colBai_tap.Visible = True
        Me.colBai_tap.VisibleIndex = 6
        Me.colBai_tap.Width = 70
        '
        'colBai_tap_lon
        '
        Me.colBai_tap_lon.Caption = "Thảo luận"
        Me.colBai_tap_lon.FieldName = "Bai_tap_lon"
        Me.colBai_tap_lon.Name = "colBai_tap_lon"
        Me.colBai_tap_lon.Visible = True
        Me.colBai_tap_lon.VisibleIndex = 7
        Me.colBai_tap_lon.Width = 62
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(960, 656)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(87, 30)
        Me.cmdClose.TabIndex = 173
        Me.cmdClose.Text = "Thoát"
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
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Appearance.Options.UseFont = True
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.ImageList = Me.ImgMain
        Me.cmdAdd.Location = New System.Drawing.Point(828, 656)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(126, 30)
        Me.cmdAdd.TabIndex = 175
        Me.cmdAdd.Text = "Tạo lớp tín chỉ"
        '
        'cmdSaveUpdate
        '
        Me.cmdSaveUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveUpdate.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveUpdate.Appearance.Options.UseFont = True
        Me.cmdSaveUpdate.ImageIndex = 18
        Me.cmdSaveUpdate.ImageList = Me.ImgMain
        Me.cmdSaveUpdate.Location = New System.Drawing.Point(828, 656)
        Me.cmdSaveUpdate.Name = "cmdSaveUpdate"
        Me.cmdSaveUpdate.Size = New System.Drawing.Size(126, 30)
        Me.cmdSaveUpdate.TabIndex = 174
        Me.cmdSaveUpdate.Text = "Cập nhật"
        '
        'lorlaVia_LopHocPhanTinChi_TaoLop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1051, 688)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grcHocPhanTC)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmbKien_thuc)
        Me.Controls.Add(Me.cmbKy_thu)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.chkTu_chon)
        Me.Controls.Add(Me.chkBat_buoc)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdSaveUpdate)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "lorlaVia_LopHocPhanTinChi_TaoLop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LỚP TÍN CHỈ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.grcHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhanTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSo_sv_max As System.Windows.Forms.TextBox
    Friend WithEvents txtSo_sv_min As System.Windows.Forms.TextBox
    Friend WithEvents txtSo_lop_tc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSo_nhom As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbID_khoa As System.Windows.Forms.ComboBox
    Friend WithEvents cmbID_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpTu_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDen_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbCa_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbID_chuyen_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKien_thuc As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTen_lop_tin_chi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKhoa_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSo_tiet_tuan As System.Windows.Forms.TextBox
    Friend WithEvents chkBat_buoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkTu_chon As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbKy_thu As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtSo_tiet_tuan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbCa_hoc1 As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDen_ngay1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents dtpTu_ngay1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtHe_so As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents grcHocPhanTC As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhanTC As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHe_so As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThuc_hanh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBai_tap As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBai_tap_lon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLy_thuyet As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSaveUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
End Class
