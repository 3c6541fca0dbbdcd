<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_ThongKeDangKyTinChi_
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
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.cmdExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdThongKe = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdHuy = New System.Windows.Forms.ToolStripButton()
        Me.cmdKhoiPhuc_Huy = New System.Windows.Forms.ToolStripButton()
        Me.cmdChuyenLop = New System.Windows.Forms.ToolStripButton()
        Me.optLopHuy = New System.Windows.Forms.RadioButton()
        Me.optLopThieu = New System.Windows.Forms.RadioButton()
        Me.optLopDu = New System.Windows.Forms.RadioButton()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.optLop = New System.Windows.Forms.RadioButton()
        Me.cmbKy_dang_ky = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.trvLop = New CalviNo.TreeViewLop()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_hieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_mon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_tin_chi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_min = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_max = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv_dang_ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLy_do = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'cmdExportExcel
        '
        Me.cmdExportExcel.Image = My.Resources.Resources.Excel
        Me.cmdExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportExcel.Name = "cmdExportExcel"
        Me.cmdExportExcel.Size = New System.Drawing.Size(110, 22)
        Me.cmdExportExcel.Text = "Xuất ra Excel"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(94, 22)
        Me.cmdPrint.Text = "In báo cao"
        '
        'cmdThongKe
        '
        Me.cmdThongKe.BackColor = System.Drawing.Color.Transparent
        Me.cmdThongKe.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.cmdThongKe.Image = My.Resources.Resources.ThongKe
        Me.cmdThongKe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdThongKe.Name = "cmdThongKe"
        Me.cmdThongKe.Size = New System.Drawing.Size(88, 22)
        Me.cmdThongKe.Text = "Thống kê"
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdThongKe, Me.cmdHuy, Me.cmdKhoiPhuc_Huy, Me.cmdChuyenLop, Me.cmdPrint, Me.cmdExportExcel, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1171, 25)
        Me.ToolStrip.TabIndex = 91
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdHuy
        '
        Me.cmdHuy.Image = My.Resources.Resources.Cancel
        Me.cmdHuy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHuy.Name = "cmdHuy"
        Me.cmdHuy.Size = New System.Drawing.Size(118, 22)
        Me.cmdHuy.Text = "Huỷ lớp tín chỉ"
        '
        'cmdKhoiPhuc_Huy
        '
        Me.cmdKhoiPhuc_Huy.Image = My.Resources.Resources.NhapTruong
        Me.cmdKhoiPhuc_Huy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdKhoiPhuc_Huy.Name = "cmdKhoiPhuc_Huy"
        Me.cmdKhoiPhuc_Huy.Size = New System.Drawing.Size(162, 22)
        Me.cmdKhoiPhuc_Huy.Text = "Khôi phục lớp đã huỷ"
        '
        'cmdChuyenLop
        '
        Me.cmdChuyenLop.Image = My.Resources.Resources.ChuyenLop
        Me.cmdChuyenLop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdChuyenLop.Name = "cmdChuyenLop"
        Me.cmdChuyenLop.Size = New System.Drawing.Size(161, 22)
        Me.cmdChuyenLop.Text = "Chuyển lớp sinh viên"
        '
        'optLopHuy
        '
        Me.optLopHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optLopHuy.BackColor = System.Drawing.Color.Transparent
        Me.optLopHuy.Location = New System.Drawing.Point(1091, 34)
        Me.optLopHuy.Name = "optLopHuy"
        Me.optLopHuy.Size = New System.Drawing.Size(85, 24)
        Me.optLopHuy.TabIndex = 99
        Me.optLopHuy.Text = "Lớp huỷ"
        Me.optLopHuy.UseVisualStyleBackColor = False
        '
        'optLopThieu
        '
        Me.optLopThieu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optLopThieu.BackColor = System.Drawing.Color.Transparent
        Me.optLopThieu.Location = New System.Drawing.Point(942, 34)
        Me.optLopThieu.Name = "optLopThieu"
        Me.optLopThieu.Size = New System.Drawing.Size(143, 24)
        Me.optLopThieu.TabIndex = 98
        Me.optLopThieu.Text = "Lớp đăng ký thiếu"
        Me.optLopThieu.UseVisualStyleBackColor = False
        '
        'optLopDu
        '
        Me.optLopDu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optLopDu.BackColor = System.Drawing.Color.Transparent
        Me.optLopDu.Location = New System.Drawing.Point(813, 34)
        Me.optLopDu.Name = "optLopDu"
        Me.optLopDu.Size = New System.Drawing.Size(126, 24)
        Me.optLopDu.TabIndex = 97
        Me.optLopDu.Text = "Lớp đăng ký đủ"
        Me.optLopDu.UseVisualStyleBackColor = False
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Location = New System.Drawing.Point(207, 30)
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(107, 24)
        Me.cmbNam_hoc.TabIndex = 95
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(131, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 24)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Năm học:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Location = New System.Drawing.Point(65, 30)
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(61, 24)
        Me.cmbHoc_ky.TabIndex = 93
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(9, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 24)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Học kỳ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optLop
        '
        Me.optLop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optLop.BackColor = System.Drawing.Color.Transparent
        Me.optLop.Checked = True
        Me.optLop.Location = New System.Drawing.Point(704, 34)
        Me.optLop.Name = "optLop"
        Me.optLop.Size = New System.Drawing.Size(106, 24)
        Me.optLop.TabIndex = 104
        Me.optLop.TabStop = True
        Me.optLop.Text = "Lớp đăng ký"
        Me.optLop.UseVisualStyleBackColor = False
        '
        'cmbKy_dang_ky
        '
        Me.cmbKy_dang_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKy_dang_ky.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbKy_dang_ky.Location = New System.Drawing.Point(356, 30)
        Me.cmbKy_dang_ky.Name = "cmbKy_dang_ky"
        Me.cmbKy_dang_ky.Size = New System.Drawing.Size(51, 24)
        Me.cmbKy_dang_ky.TabIndex = 106
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(320, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 24)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Đợt:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trvLop
        '
        Me.trvLop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvLop.BackColor = System.Drawing.Color.Transparent
        Me.trvLop.dtLop = Nothing
        Me.trvLop.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.trvLop.Location = New System.Drawing.Point(-2, 64)
        Me.trvLop.Name = "trvLop"
        Me.trvLop.Size = New System.Drawing.Size(256, 505)
        Me.trvLop.TabIndex = 103
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcDanhSach.Location = New System.Drawing.Point(260, 64)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(911, 469)
        Me.grcDanhSach.TabIndex = 107
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSach.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvDanhSach.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSach.Appearance.Row.Options.UseFont = True
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colKy_hieu, Me.colTen_mon, Me.colTen_lop, Me.colSo_tin_chi, Me.colSo_sv_min, Me.colSo_sv_max, Me.colSo_sv_dang_ky, Me.colLy_do})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "DANH SÁCH HỌC PHẦN TÍN CHỈ"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 50
        '
        'colKy_hieu
        '
        Me.colKy_hieu.Caption = "Mã HP"
        Me.colKy_hieu.FieldName = "Ky_hieu"
        Me.colKy_hieu.Name = "colKy_hieu"
        Me.colKy_hieu.Visible = True
        Me.colKy_hieu.VisibleIndex = 1
        Me.colKy_hieu.Width = 58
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
        Me.colTen_mon.Width = 141
        '
        'colTen_lop
        '
        Me.colTen_lop.Caption = "Lớp sinh hoạt/nhóm"
        Me.colTen_lop.FieldName = "Ten_lop"
        Me.colTen_lop.Name = "colTen_lop"
        Me.colTen_lop.Visible = True
        Me.colTen_lop.VisibleIndex = 3
        Me.colTen_lop.Width = 137
        '
        'colSo_tin_chi
        '
        Me.colSo_tin_chi.Caption = "Số tín chỉ"
        Me.colSo_tin_chi.FieldName = "So_tin_chi"
        Me.colSo_tin_chi.Name = "colSo_tin_chi"
        Me.colSo_tin_chi.OptionsColumn.AllowEdit = False
        Me.colSo_tin_chi.Visible = True
        Me.colSo_tin_chi.VisibleIndex = 4
        Me.colSo_tin_chi.Width = 50
        '
        'colSo_sv_min
        '
        Me.colSo_sv_min.Caption = "Tối thiểu"
        Me.colSo_sv_min.FieldName = "So_sv_min"
        Me.colSo_sv_min.Name = "colSo_sv_min"
        Me.colSo_sv_min.Visible = True
        Me.colSo_sv_min.VisibleIndex = 5
        Me.colSo_sv_min.Width = 60
        '
        'colSo_sv_max
        '
        Me.colSo_sv_max.Caption = "Tối đa"
        Me.colSo_sv_max.FieldName = "So_sv_max"
        Me.colSo_sv_max.Name = "colSo_sv_max"
        Me.colSo_sv_max.Visible = True
        Me.colSo_sv_max.VisibleIndex = 6
        Me.colSo_sv_max.Width = 60
        '
        'colSo_sv_dang_ky
        '
        Me.colSo_sv_dang_ky.Caption = "Số SV đăng ký"
        Me.colSo_sv_dang_ky.FieldName = "So_sv_dang_ky"
        Me.colSo_sv_dang_ky.Name = "colSo_sv_dang_ky"
        Me.colSo_sv_dang_ky.Visible = True
        Me.colSo_sv_dang_ky.VisibleIndex = 7
        Me.colSo_sv_dang_ky.Width = 102
        '
        'colLy_do
        '
        Me.colLy_do.Caption = "Lý do"
        Me.colLy_do.FieldName = "Ly_do"
        Me.colLy_do.Name = "colLy_do"
        Me.colLy_do.Visible = True
        Me.colLy_do.VisibleIndex = 8
        Me.colLy_do.Width = 72
        '
        'lorlaVia_ThongKeDangKyTinChi_
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1171, 566)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.cmbKy_dang_ky)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optLop)
        Me.Controls.Add(Me.optLopHuy)
        Me.Controls.Add(Me.optLopThieu)
        Me.Controls.Add(Me.optLopDu)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.trvLop)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "lorlaVia_ThongKeDangKyTinChi_"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thống kê đăng ký"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdThongKe As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdHuy As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdKhoiPhuc_Huy As System.Windows.Forms.ToolStripButton
    Friend WithEvents optLopHuy As System.Windows.Forms.RadioButton
    Friend WithEvents optLopThieu As System.Windows.Forms.RadioButton
    Friend WithEvents optLopDu As System.Windows.Forms.RadioButton
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents trvLop As CalviNo.TreeViewLop
    Friend WithEvents optLop As System.Windows.Forms.RadioButton
    Friend WithEvents cmbKy_dang_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdChuyenLop As System.Windows.Forms.ToolStripButton
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_tin_chi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_sv_min As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_sv_max As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_sv_dang_ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLy_do As DevExpress.XtraGrid.Columns.GridColumn
End Class
