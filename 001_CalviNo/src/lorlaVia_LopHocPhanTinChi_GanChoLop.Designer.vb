<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_LopHocPhanTinChi_GanChoLop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_LopHocPhanTinChi_GanChoLop))
        Me.optAll2 = New System.Windows.Forms.CheckBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TreeViewLop1 = New CalviNo.TreeViewLop()
        Me.grcHocPhanDangKy = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhanDangKy = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop_tc1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoc_lai1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThoi_gian1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGiao_vien1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCon_trong1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grcHocPhan = New DevExpress.XtraGrid.GridControl()
        Me.grvHocPhan = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop_tc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_hoc_trinh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThoi_gian = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_phong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHo_ten2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoc_lai = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCon_trong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.grbPhamVi = New System.Windows.Forms.GroupBox()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbKhoa_hoc = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbID_chuyen_nganh = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbID_khoa = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optKhoa = New System.Windows.Forms.RadioButton()
        Me.optTruong = New System.Windows.Forms.RadioButton()
        Me.cmbID_nganh = New System.Windows.Forms.ComboBox()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grcHocPhanDangKy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhanDangKy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcHocPhan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvHocPhan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbPhamVi.SuspendLayout()
        Me.SuspendLayout()
        '
        'optAll2
        '
        Me.optAll2.AutoSize = True
        Me.optAll2.BackColor = System.Drawing.Color.Transparent
        Me.optAll2.Location = New System.Drawing.Point(260, 330)
        Me.optAll2.Name = "optAll2"
        Me.optAll2.Size = New System.Drawing.Size(100, 20)
        Me.optAll2.TabIndex = 111
        Me.optAll2.Text = "Chọn tất cả"
        Me.optAll2.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ten_lop"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Lớp"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 150
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "So_sv"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Số sv"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Nien_khoa"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Niên khóa"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ten_khoa"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Tên khoa"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 120
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 160
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Chuyen_nganh"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Chuyên ngành"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 140
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Chuyen_nganh"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Chuyên ngành"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 140
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'TreeViewLop1
        '
        Me.TreeViewLop1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeViewLop1.BackColor = System.Drawing.Color.Transparent
        Me.TreeViewLop1.dtLop = Nothing
        Me.TreeViewLop1.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.TreeViewLop1.Location = New System.Drawing.Point(1, 44)
        Me.TreeViewLop1.Name = "TreeViewLop1"
        Me.TreeViewLop1.Size = New System.Drawing.Size(241, 552)
        Me.TreeViewLop1.TabIndex = 204
        '
        'grcHocPhanDangKy
        '
        Me.grcHocPhanDangKy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcHocPhanDangKy.Location = New System.Drawing.Point(245, 359)
        Me.grcHocPhanDangKy.MainView = Me.grvHocPhanDangKy
        Me.grcHocPhanDangKy.Name = "grcHocPhanDangKy"
        Me.grcHocPhanDangKy.Size = New System.Drawing.Size(812, 199)
        Me.grcHocPhanDangKy.TabIndex = 209
        Me.grcHocPhanDangKy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhanDangKy})
        '
        'grvHocPhanDangKy
        '
        Me.grvHocPhanDangKy.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanDangKy.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvHocPhanDangKy.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhanDangKy.Appearance.Row.Options.UseFont = True
        Me.grvHocPhanDangKy.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon1, Me.colKy_hieu1, Me.colTen_mon1, Me.colTen_lop_tc1, Me.colSo_hoc_trinh1, Me.colHoc_lai1, Me.colThoi_gian1, Me.colTen_phong1, Me.colGiao_vien1, Me.colCon_trong1})
        Me.grvHocPhanDangKy.GridControl = Me.grcHocPhanDangKy
        Me.grvHocPhanDangKy.Name = "grvHocPhanDangKy"
        Me.grvHocPhanDangKy.OptionsSelection.MultiSelect = True
        Me.grvHocPhanDangKy.OptionsView.ShowGroupPanel = False
        '
        'colChon1
        '
        Me.colChon1.Caption = "Chọn"
        Me.colChon1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon1.FieldName = "Chon"
        Me.colChon1.Name = "colChon1"
        Me.colChon1.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colChon1.Visible = True
        Me.colChon1.VisibleIndex = 0
        Me.colChon1.Width = 50
        '
        'colKy_hieu1
        '
        Me.colKy_hieu1.Caption = "Mã học phần"
        Me.colKy_hieu1.FieldName = "Ky_hieu"
        Me.colKy_hieu1.Name = "colKy_hieu1"
        Me.colKy_hieu1.OptionsColumn.ReadOnly = True
        Me.colKy_hieu1.Visible = True
        Me.colKy_hieu1.VisibleIndex = 1
        Me.colKy_hieu1.Width = 71
        '
        'colTen_mon1
        '
        Me.colTen_mon1.Caption = "Tên học phần"
        Me.colTen_mon1.FieldName = "Ten_mon"
        Me.colTen_mon1.Name = "colTen_mon1"
        Me.colTen_mon1.OptionsColumn.ReadOnly = True
        Me.colTen_mon1.Visible = True
        Me.colTen_mon1.VisibleIndex = 2
        Me.colTen_mon1.Width = 200
        '
        'colTen_lop_tc1
        '
        Me.colTen_lop_tc1.Caption = "Lớp sinh hoạt tín chỉ"
        Me.colTen_lop_tc1.FieldName = "Ten_lop_tc"
        Me.colTen_lop_tc1.Name = "colTen_lop_tc1"
        Me.colTen_lop_tc1.OptionsColumn.ReadOnly = True
        Me.colTen_lop_tc1.Visible = True
        Me.colTen_lop_tc1.VisibleIndex = 3
        Me.colTen_lop_tc1.Width = 92
        '
        'colSo_hoc_trinh1
        '
        Me.colSo_hoc_trinh1.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh1.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh1.Name = "colSo_hoc_trinh1"
        Me.colSo_hoc_trinh1.OptionsColumn.ReadOnly = True
        Me.colSo_hoc_trinh1.Visible = True
        Me.colSo_hoc_trinh1.VisibleIndex = 4
        Me.colSo_hoc_trinh1.Width = 41
        '
        'colHoc_lai1
        '
        Me.colHoc_lai1.Caption = "Học lại"
        Me.colHoc_lai1.FieldName = "Hoc_lai"
        Me.colHoc_lai1.Name = "colHoc_lai1"
        Me.colHoc_lai1.OptionsColumn.ReadOnly = True
        Me.colHoc_lai1.Visible = True
        Me.colHoc_lai1.VisibleIndex = 5
        Me.colHoc_lai1.Width = 41
        '
        'colThoi_gian1
        '
        Me.colThoi_gian1.Caption = "Thời gian"
        Me.colThoi_gian1.FieldName = "Thoi_gian"
        Me.colThoi_gian1.Name = "colThoi_gian1"
        Me.colThoi_gian1.OptionsColumn.ReadOnly = True
        Me.colThoi_gian1.Visible = True
        Me.colThoi_gian1.VisibleIndex = 6
        Me.colThoi_gian1.Width = 134
        '
        'colTen_phong1
        '
        Me.colTen_phong1.Caption = "Tên phòng"
        Me.colTen_phong1.FieldName = "Ten_phong"
        Me.colTen_phong1.Name = "colTen_phong1"
        Me.colTen_phong1.OptionsColumn.ReadOnly = True
        Me.colTen_phong1.Visible = True
        Me.colTen_phong1.VisibleIndex = 7
        Me.colTen_phong1.Width = 80
        '
        'colGiao_vien1
        '
        Me.colGiao_vien1.Caption = "Giáo viên"
        Me.colGiao_vien1.FieldName = "Ho_ten"
        Me.colGiao_vien1.Name = "colGiao_vien1"
        Me.colGiao_vien1.OptionsColumn.ReadOnly = True
        Me.colGiao_vien1.Visible = True
        Me.colGiao_vien1.VisibleIndex = 8
        Me.colGiao_vien1.Width = 71
        '
        'colCon_trong1
        '
        Me.colCon_trong1.Caption = "Trống"
        Me.colCon_trong1.FieldName = "Con_trong"
        Me.colCon_trong1.Name = "colCon_trong1"
        Me.colCon_trong1.OptionsColumn.ReadOnly = True
        Me.colCon_trong1.Visible = True
        Me.colCon_trong1.VisibleIndex = 9
        Me.colCon_trong1.Width = 50
        '
        'grcHocPhan
        '
        Me.grcHocPhan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcHocPhan.Location = New System.Drawing.Point(245, 48)
        Me.grcHocPhan.MainView = Me.grvHocPhan
        Me.grcHocPhan.Name = "grcHocPhan"
        Me.grcHocPhan.Size = New System.Drawing.Size(814, 274)
        Me.grcHocPhan.TabIndex = 208
        Me.grcHocPhan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvHocPhan})
        '
        'grvHocPhan
        '
        Me.grvHocPhan.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhan.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvHocPhan.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvHocPhan.Appearance.Row.Options.UseFont = True
        Me.grvHocPhan.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon2, Me.colKy_hieu, Me.colTen_mon, Me.colTen_lop_tc, Me.colSo_hoc_trinh, Me.colThoi_gian, Me.colTen_phong, Me.colHo_ten2, Me.colHoc_lai, Me.colCon_trong})
        Me.grvHocPhan.GridControl = Me.grcHocPhan
        Me.grvHocPhan.Name = "grvHocPhan"
        Me.grvHocPhan.OptionsSelection.MultiSelect = True
        Me.grvHocPhan.OptionsView.ShowAutoFilterRow = True
        Me.grvHocPhan.OptionsView.ShowGroupPanel = False
        '
        'colChon2
        '
        Me.colChon2.Caption = "Chọn"
        Me.colChon2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon2.FieldName = "Chon"
        Me.colChon2.Name = "colChon2"
        Me.colChon2.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colChon2.Visible = True
        Me.colChon2.VisibleIndex = 0
        Me.colChon2.Width = 50
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Mã học phần"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.OptionsColumn.ReadOnly = True
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 1
        Me.colKy_hieu.Width = 80
        '
        'colTen_mon
        '
        Me.colTen_mon.Caption = "Tên học phần"
        Me.colTen_mon.FieldName = "Ten_mon"
        Me.colTen_mon.Name = "colTen_mon"
        Me.colTen_mon.OptionsColumn.ReadOnly = True
        Me.colTen_mon.Visible = True
        Me.colTen_mon.VisibleIndex = 2
        Me.colTen_mon.Width = 198
        '
        'colTen_lop_tc
        '
        Me.colTen_lop_tc.Caption = "Lớp sinh hoạt tín chỉ"
        Me.colTen_lop_tc.FieldName = "Ten_lop_tc"
        Me.colTen_lop_tc.Name = "colTen_lop_tc"
        Me.colTen_lop_tc.OptionsColumn.ReadOnly = True
        Me.colTen_lop_tc.Visible = True
        Me.colTen_lop_tc.VisibleIndex = 3
        Me.colTen_lop_tc.Width = 64
        '
        'colSo_hoc_trinh
        '
        Me.colSo_hoc_trinh.Caption = "Số tín chỉ"
        Me.colSo_hoc_trinh.FieldName = "So_hoc_trinh"
        Me.colSo_hoc_trinh.Name = "colSo_hoc_trinh"
        Me.colSo_hoc_trinh.OptionsColumn.ReadOnly = True
        Me.colSo_hoc_trinh.Visible = True
        Me.colSo_hoc_trinh.VisibleIndex = 4
        Me.colSo_hoc_trinh.Width = 36
        '
        'colThoi_gian
        '
        Me.colThoi_gian.Caption = "Thời gian"
        Me.colThoi_gian.FieldName = "Thoi_gian"
        Me.colThoi_gian.Name = "colThoi_gian"
        Me.colThoi_gian.OptionsColumn.ReadOnly = True
        Me.colThoi_gian.Visible = True
        Me.colThoi_gian.VisibleIndex = 6
        Me.colThoi_gian.Width = 138
        '
        'colTen_phong
        '
        Me.colTen_phong.Caption = "Tên phòng"
        Me.colTen_phong.FieldName = "Ten_phong"
        Me.colTen_phong.Name = "colTen_phong"
        Me.colTen_phong.OptionsColumn.ReadOnly = True
        Me.colTen_phong.Visible = True
        Me.colTen_phong.VisibleIndex = 7
        Me.colTen_phong.Width = 46
        '
        'colHo_ten2
        '
        Me.colHo_ten2.Caption = "Giáo viên"
        Me.colHo_ten2.FieldName = "Ho_ten"
        Me.colHo_ten2.Name = "colHo_ten2"
        Me.colHo_ten2.OptionsColumn.ReadOnly = True
        Me.colHo_ten2.Visible = True
        Me.colHo_ten2.VisibleIndex = 8
        Me.colHo_ten2.Width = 70
        '
        'colHoc_lai
        '
        Me.colHoc_lai.Caption = "Học lại"
        Me.colHoc_lai.FieldName = "Hoc_lai"
        Me.colHoc_lai.Name = "colHoc_lai"
        Me.colHoc_lai.OptionsColumn.ReadOnly = True
        Me.colHoc_lai.Visible = True
        Me.colHoc_lai.VisibleIndex = 5
        Me.colHoc_lai.Width = 50
        '
        'colCon_trong
        '
        Me.colCon_trong.Caption = "Trống"
        Me.colCon_trong.FieldName = "Con_trong"
        Me.colCon_trong.Name = "colCon_trong"
        Me.colCon_trong.OptionsColumn.ReadOnly = True
        Me.colCon_trong.Visible = True
        Me.colCon_trong.VisibleIndex = 9
        Me.colCon_trong.Width = 50
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(981, 564)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(76, 25)
        Me.cmdClose.TabIndex = 207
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
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.ImageIndex = 4
        Me.btnRemove.ImageList = Me.ImgMain
        Me.btnRemove.Location = New System.Drawing.Point(967, 328)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(92, 25)
        Me.btnRemove.TabIndex = 205
        Me.btnRemove.Text = "Hủy đăng ký"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.ImageIndex = 0
        Me.btnAdd.ImageList = Me.ImgMain
        Me.btnAdd.Location = New System.Drawing.Point(867, 328)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(92, 25)
        Me.btnAdd.TabIndex = 206
        Me.btnAdd.Text = "Đăng ký"
        '
        'grbPhamVi
        '
        Me.grbPhamVi.BackColor = System.Drawing.Color.Transparent
        Me.grbPhamVi.Controls.Add(Me.cmbID_he)
        Me.grbPhamVi.Controls.Add(Me.Label1)
        Me.grbPhamVi.Controls.Add(Me.cmbKhoa_hoc)
        Me.grbPhamVi.Controls.Add(Me.Label15)
        Me.grbPhamVi.Controls.Add(Me.cmbID_chuyen_nganh)
        Me.grbPhamVi.Controls.Add(Me.Label11)
        Me.grbPhamVi.Controls.Add(Me.cmbID_khoa)
        Me.grbPhamVi.Controls.Add(Me.Label3)
        Me.grbPhamVi.Controls.Add(Me.optKhoa)
        Me.grbPhamVi.Controls.Add(Me.optTruong)
        Me.grbPhamVi.Controls.Add(Me.cmbID_nganh)
        Me.grbPhamVi.Location = New System.Drawing.Point(1, -2)
        Me.grbPhamVi.Name = "grbPhamVi"
        Me.grbPhamVi.Size = New System.Drawing.Size(1050, 44)
        Me.grbPhamVi.TabIndex = 213
        Me.grbPhamVi.TabStop = False
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbID_he.Location = New System.Drawing.Point(315, 14)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(153, 24)
        Me.cmbID_he.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(280, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 26)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Hệ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbKhoa_hoc
        '
        Me.cmbKhoa_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKhoa_hoc.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbKhoa_hoc.ItemHeight = 16
        Me.cmbKhoa_hoc.Location = New System.Drawing.Point(516, 14)
        Me.cmbKhoa_hoc.Name = "cmbKhoa_hoc"
        Me.cmbKhoa_hoc.Size = New System.Drawing.Size(63, 24)
        Me.cmbKhoa_hoc.TabIndex = 88
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(579, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 26)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = "Khoa:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_chuyen_nganh
        '
        Me.cmbID_chuyen_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_chuyen_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_chuyen_nganh.ItemHeight = 16
        Me.cmbID_chuyen_nganh.Location = New System.Drawing.Point(848, 14)
        Me.cmbID_chuyen_nganh.Name = "cmbID_chuyen_nganh"
        Me.cmbID_chuyen_nganh.Size = New System.Drawing.Size(169, 24)
        Me.cmbID_chuyen_nganh.TabIndex = 86
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(769, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 27)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "C.ngành:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbID_khoa
        '
        Me.cmbID_khoa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_khoa.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_khoa.ItemHeight = 16
        Me.cmbID_khoa.Location = New System.Drawing.Point(628, 14)
        Me.cmbID_khoa.Name = "cmbID_khoa"
        Me.cmbID_khoa.Size = New System.Drawing.Size(141, 24)
        Me.cmbID_khoa.TabIndex = 62
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(468, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 26)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Khoá:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optKhoa
        '
        Me.optKhoa.AutoSize = True
        Me.optKhoa.BackColor = System.Drawing.Color.Transparent
        Me.optKhoa.Location = New System.Drawing.Point(123, 16)
        Me.optKhoa.Name = "optKhoa"
        Me.optKhoa.Size = New System.Drawing.Size(157, 20)
        Me.optKhoa.TabIndex = 201
        Me.optKhoa.Text = "Khoa, chuyên ngành"
        Me.optKhoa.UseVisualStyleBackColor = False
        '
        'optTruong
        '
        Me.optTruong.AutoSize = True
        Me.optTruong.BackColor = System.Drawing.Color.Transparent
        Me.optTruong.Checked = True
        Me.optTruong.Location = New System.Drawing.Point(19, 16)
        Me.optTruong.Name = "optTruong"
        Me.optTruong.Size = New System.Drawing.Size(104, 20)
        Me.optTruong.TabIndex = 200
        Me.optTruong.TabStop = True
        Me.optTruong.Text = "Toàn trường"
        Me.optTruong.UseVisualStyleBackColor = False
        '
        'cmbID_nganh
        '
        Me.cmbID_nganh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_nganh.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbID_nganh.ItemHeight = 16
        Me.cmbID_nganh.Location = New System.Drawing.Point(926, 14)
        Me.cmbID_nganh.Name = "cmbID_nganh"
        Me.cmbID_nganh.Size = New System.Drawing.Size(63, 24)
        Me.cmbID_nganh.TabIndex = 88
        Me.cmbID_nganh.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Appearance.Options.UseFont = True
        Me.cmdSave.ImageIndex = 18
        Me.cmdSave.ImageList = Me.ImgMain
        Me.cmdSave.Location = New System.Drawing.Point(716, 564)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(127, 25)
        Me.cmdSave.TabIndex = 216
        Me.cmdSave.Text = "Lưu đăng ký"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ImageIndex = 4
        Me.btnDelete.ImageList = Me.ImgMain
        Me.btnDelete.Location = New System.Drawing.Point(849, 564)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(127, 25)
        Me.btnDelete.TabIndex = 214
        Me.btnDelete.Text = "Xóa đăng ký"
        '
        'lorlaVia_LopHocPhanTinChi_GanChoLop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1063, 596)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.grbPhamVi)
        Me.Controls.Add(Me.grcHocPhanDangKy)
        Me.Controls.Add(Me.grcHocPhan)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.TreeViewLop1)
        Me.Controls.Add(Me.optAll2)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.KeyPreview = True
        Me.Name = "lorlaVia_LopHocPhanTinChi_GanChoLop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ĐĂNG KÝ LỚP TÍN CHỈ CHO LỚP HÀNH CHÍNH"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grcHocPhanDangKy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhanDangKy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcHocPhan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvHocPhan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbPhamVi.ResumeLayout(False)
        Me.grbPhamVi.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optAll2 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TreeViewLop1 As CalviNo.TreeViewLop
    Friend WithEvents grcHocPhanDangKy As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhanDangKy As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop_tc1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoc_lai1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThoi_gian1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_phong1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGiao_vien1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCon_trong1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcHocPhan As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhan As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop_tc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThoi_gian As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_phong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHoc_lai As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCon_trong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grbPhamVi As System.Windows.Forms.GroupBox
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKhoa_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbID_chuyen_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbID_khoa As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optKhoa As System.Windows.Forms.RadioButton
    Friend WithEvents optTruong As System.Windows.Forms.RadioButton
    Friend WithEvents cmbID_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
End Class
