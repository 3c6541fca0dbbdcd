<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_LopHocPhanTinChi_TaoNhieuLop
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.grdViewHocPhanTinChi = New System.Windows.Forms.DataGridView()
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tu_chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ly_thuyet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thuc_hanh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bai_tap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bai_tap_lon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tiet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ky_hieu_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tiet_tuan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cap_tiet_LT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_top = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cap_tiet_TH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_sv_min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_sv_max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_kien_thuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grbMonHoc = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdViewHocPhanTinChi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbMonHoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAdd, Me.cmdClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(992, 25)
        Me.ToolStrip1.TabIndex = 55
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAdd
        '
        Me.cmdAdd.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.cmdAdd.Image = Global.CalviNo.My.Resources.Resources.Add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(53, 22)
        Me.cmdAdd.Text = "Lưu"
        '
        'cmdClose
        '
        Me.cmdClose.Image = Global.CalviNo.My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'grdViewHocPhanTinChi
        '
        Me.grdViewHocPhanTinChi.AllowUserToAddRows = False
        Me.grdViewHocPhanTinChi.AllowUserToDeleteRows = False
        Me.grdViewHocPhanTinChi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewHocPhanTinChi.ColumnHeadersHeight = 40
        Me.grdViewHocPhanTinChi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Tu_chon, Me.Ly_thuyet, Me.Thuc_hanh, Me.Bai_tap, Me.Bai_tap_lon, Me.So_tiet, Me.So_sv, Me.Ky_hieu_lop, Me.So_tiet_tuan, Me.So_lop, Me.Cap_tiet_LT, Me.So_top, Me.Cap_tiet_TH, Me.So_sv_min, Me.So_sv_max, Me.Ten_kien_thuc})
        Me.grdViewHocPhanTinChi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdViewHocPhanTinChi.Location = New System.Drawing.Point(3, 19)
        Me.grdViewHocPhanTinChi.Name = "grdViewHocPhanTinChi"
        Me.grdViewHocPhanTinChi.RowHeadersWidth = 20
        Me.grdViewHocPhanTinChi.Size = New System.Drawing.Size(974, 464)
        Me.grdViewHocPhanTinChi.TabIndex = 191
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.FalseValue = "0"
        Me.Chon.HeaderText = "Chọn"
        Me.Chon.Name = "Chon"
        Me.Chon.TrueValue = "1"
        Me.Chon.Width = 45
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ky_hieu"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn1.HeaderText = "Mã học phần"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 120
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ten_mon"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn2.HeaderText = "Tên học phần"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 300
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "So_hoc_trinh"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn3.HeaderText = "Số tín chỉ"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'Tu_chon
        '
        Me.Tu_chon.DataPropertyName = "Tu_chon"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle19.NullValue = False
        Me.Tu_chon.DefaultCellStyle = DataGridViewCellStyle19
        Me.Tu_chon.FalseValue = "0"
        Me.Tu_chon.HeaderText = "Tự chọn"
        Me.Tu_chon.MinimumWidth = 50
        Me.Tu_chon.Name = "Tu_chon"
        Me.Tu_chon.ReadOnly = True
        Me.Tu_chon.TrueValue = "1"
        Me.Tu_chon.Width = 60
        '
        'Ly_thuyet
        '
        Me.Ly_thuyet.DataPropertyName = "Ly_thuyet"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Ly_thuyet.DefaultCellStyle = DataGridViewCellStyle20
        Me.Ly_thuyet.HeaderText = "Lý thuyết"
        Me.Ly_thuyet.MinimumWidth = 50
        Me.Ly_thuyet.Name = "Ly_thuyet"
        Me.Ly_thuyet.ReadOnly = True
        Me.Ly_thuyet.Width = 60
        '
        'Thuc_hanh
        '
        Me.Thuc_hanh.DataPropertyName = "Thuc_hanh"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Thuc_hanh.DefaultCellStyle = DataGridViewCellStyle22
        Me.Thuc_hanh.HeaderText = "Thực hành"
        Me.Thuc_hanh.MinimumWidth = 50
        Me.Thuc_hanh.Name = "Thuc_hanh"
        Me.Thuc_hanh.ReadOnly = True
        Me.Thuc_hanh.Width = 60
        '
        'Bai_tap
        '
        Me.Bai_tap.DataPropertyName = "Bai_tap"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Bai_tap.DefaultCellStyle = DataGridViewCellStyle23
        Me.Bai_tap.HeaderText = "Bài tập"
        Me.Bai_tap.MinimumWidth = 50
        Me.Bai_tap.Name = "Bai_tap"
        Me.Bai_tap.ReadOnly = True
        Me.Bai_tap.Width = 60
        '
        'Bai_tap_lon
        '
        Me.Bai_tap_lon.DataPropertyName = "Bai_tap_lon"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Bai_tap_lon.DefaultCellStyle = DataGridViewCellStyle24
        Me.Bai_tap_lon.HeaderText = "Thảo luận"
        Me.Bai_tap_lon.MinimumWidth = 50
        Me.Bai_tap_lon.Name = "Bai_tap_lon"
        Me.Bai_tap_lon.ReadOnly = True
        Me.Bai_tap_lon.Width = 60
        '
        'So_tiet
        '
        Me.So_tiet.DataPropertyName = "So_tiet"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.So_tiet.DefaultCellStyle = DataGridViewCellStyle25
        Me.So_tiet.HeaderText = "Tổng số tiết"
        Me.So_tiet.Name = "So_tiet"
        Me.So_tiet.ReadOnly = True
        '
        'So_sv
        '
        Me.So_sv.DataPropertyName = "So_sv"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.So_sv.DefaultCellStyle = DataGridViewCellStyle26
        Me.So_sv.HeaderText = "Tổng số sinh viên"
        Me.So_sv.Name = "So_sv"
        Me.So_sv.ReadOnly = True
        '
        'Ky_hieu_lop
        '
        Me.Ky_hieu_lop.DataPropertyName = "Ky_hieu_lop"
        Me.Ky_hieu_lop.HeaderText = "Ký hiệu Lớp sinh hoạt"
        Me.Ky_hieu_lop.MinimumWidth = 50
        Me.Ky_hieu_lop.Name = "Ky_hieu_lop"
        '
        'So_tiet_tuan
        '
        Me.So_tiet_tuan.DataPropertyName = "So_tiet_tuan"
        Me.So_tiet_tuan.HeaderText = "Số tiết tuấn"
        Me.So_tiet_tuan.Name = "So_tiet_tuan"
        '
        'So_lop
        '
        Me.So_lop.DataPropertyName = "So_lop"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_lop.DefaultCellStyle = DataGridViewCellStyle27
        Me.So_lop.HeaderText = "Số lớp tín chỉ LT"
        Me.So_lop.MinimumWidth = 50
        Me.So_lop.Name = "So_lop"
        Me.So_lop.Width = 80
        '
        'Cap_tiet_LT
        '
        Me.Cap_tiet_LT.DataPropertyName = "Cap_tiet_LT"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cap_tiet_LT.DefaultCellStyle = DataGridViewCellStyle28
        Me.Cap_tiet_LT.HeaderText = "Số ca học LT/ tuần"
        Me.Cap_tiet_LT.MinimumWidth = 50
        Me.Cap_tiet_LT.Name = "Cap_tiet_LT"
        Me.Cap_tiet_LT.Width = 80
        '
        'So_top
        '
        Me.So_top.DataPropertyName = "So_top"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_top.DefaultCellStyle = DataGridViewCellStyle29
        Me.So_top.HeaderText = "Số lớp BT,TH,TN/một lớp LT"
        Me.So_top.MinimumWidth = 50
        Me.So_top.Name = "So_top"
        '
        'Cap_tiet_TH
        '
        Me.Cap_tiet_TH.DataPropertyName = "Cap_tiet_TH"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cap_tiet_TH.DefaultCellStyle = DataGridViewCellStyle30
        Me.Cap_tiet_TH.HeaderText = "Số ca học TH,BT,TN/ tuần"
        Me.Cap_tiet_TH.MinimumWidth = 80
        Me.Cap_tiet_TH.Name = "Cap_tiet_TH"
        Me.Cap_tiet_TH.Width = 120
        '
        'So_sv_min
        '
        Me.So_sv_min.DataPropertyName = "So_sv_min"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_sv_min.DefaultCellStyle = DataGridViewCellStyle31
        Me.So_sv_min.HeaderText = "Số sv tối thiểu"
        Me.So_sv_min.MinimumWidth = 50
        Me.So_sv_min.Name = "So_sv_min"
        '
        'So_sv_max
        '
        Me.So_sv_max.DataPropertyName = "So_sv_max"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_sv_max.DefaultCellStyle = DataGridViewCellStyle32
        Me.So_sv_max.HeaderText = "Số sv tối đa"
        Me.So_sv_max.MinimumWidth = 50
        Me.So_sv_max.Name = "So_sv_max"
        '
        'Ten_kien_thuc
        '
        Me.Ten_kien_thuc.DataPropertyName = "Ten_kien_thuc"
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Ten_kien_thuc.DefaultCellStyle = DataGridViewCellStyle33
        Me.Ten_kien_thuc.HeaderText = "Khối kiến thức"
        Me.Ten_kien_thuc.MinimumWidth = 200
        Me.Ten_kien_thuc.Name = "Ten_kien_thuc"
        Me.Ten_kien_thuc.ReadOnly = True
        Me.Ten_kien_thuc.Width = 300
        '
        'grbMonHoc
        '
        Me.grbMonHoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbMonHoc.BackColor = System.Drawing.Color.Transparent
        Me.grbMonHoc.Controls.Add(Me.grdViewHocPhanTinChi)
        Me.grbMonHoc.Location = New System.Drawing.Point(6, 30)
        Me.grbMonHoc.Name = "grbMonHoc"
        Me.grbMonHoc.Size = New System.Drawing.Size(980, 486)
        Me.grbMonHoc.TabIndex = 192
        Me.grbMonHoc.TabStop = False
        Me.grbMonHoc.Text = "CHỌN HỌC PHẦN TẠO LỚP TÍN CHỈ"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ly_thuyet"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn4.HeaderText = "Lý thuyết"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Thuc_hanh"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn5.HeaderText = "Thực hành"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Bai_tap"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bài tập"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Bai_tap_lon"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn7.HeaderText = "Thảo luận"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "So_tiet"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tổng số tiết"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "So_sv"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tổng số sinh viên"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Ky_hieu_lop"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Ký hiệu Lớp sinh hoạt"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "So_lop"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn11.HeaderText = "Số lớp tín chỉ"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Cap_tiet_LT"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn12.HeaderText = "Số cặp tiết LT"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "So_top"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn13.HeaderText = "Số tốp TH / một lớp TC"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Cap_tiet_TH"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn14.HeaderText = "Số cặp tiết TH"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "So_sv_min"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn15.HeaderText = "Số sv tối thiểu"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "So_sv_max"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn16.HeaderText = "Số sv tối đa"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Ten_kien_thuc"
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn17.HeaderText = "Khối kiến thức"
        Me.DataGridViewTextBoxColumn17.MinimumWidth = 200
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 300
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Ten_kien_thuc"
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn18.HeaderText = "Khối kiến thức"
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 200
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 300
        '
        'lorlaVia_LopHocPhanTinChi_TaoNhieuLop
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(992, 566)
        Me.Controls.Add(Me.grbMonHoc)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "lorlaVia_LopTinChiCreate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TẠO NHIỀU HỌC PHẦN TÍN CHỈ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdViewHocPhanTinChi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbMonHoc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Public WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdViewHocPhanTinChi As System.Windows.Forms.DataGridView
    Friend WithEvents grbMonHoc As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tu_chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ly_thuyet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thuc_hanh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bai_tap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bai_tap_lon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tiet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ky_hieu_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tiet_tuan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cap_tiet_LT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_top As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cap_tiet_TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv_min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv_max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_kien_thuc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
