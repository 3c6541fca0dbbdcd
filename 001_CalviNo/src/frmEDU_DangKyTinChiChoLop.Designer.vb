<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_DangKyTinChiChoLop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDU_DangKyTinChiChoLop))
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHocPhan = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSo_tin_chi = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTen_lop_tc = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTen_lop = New System.Windows.Forms.TextBox()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTen_lop = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSo_sv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNien_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChuyen_nganh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbLop = New System.Windows.Forms.ComboBox()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Học phần:"
        '
        'lblHocPhan
        '
        Me.lblHocPhan.AutoSize = True
        Me.lblHocPhan.Location = New System.Drawing.Point(104, 45)
        Me.lblHocPhan.Name = "lblHocPhan"
        Me.lblHocPhan.Size = New System.Drawing.Size(96, 16)
        Me.lblHocPhan.TabIndex = 0
        Me.lblHocPhan.Text = "Tên học phần"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(136, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CHỌN LỚP HÀNH CHÍNH ĐỂ ĐĂNG KÝ CHO NHÓM HỌC PHẦN"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Số tín chỉ:"
        '
        'lblSo_tin_chi
        '
        Me.lblSo_tin_chi.AutoSize = True
        Me.lblSo_tin_chi.Location = New System.Drawing.Point(104, 70)
        Me.lblSo_tin_chi.Name = "lblSo_tin_chi"
        Me.lblSo_tin_chi.Size = New System.Drawing.Size(96, 16)
        Me.lblSo_tin_chi.TabIndex = 0
        Me.lblSo_tin_chi.Text = "Tên học phần"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(49, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nhóm:"
        '
        'lblTen_lop_tc
        '
        Me.lblTen_lop_tc.AutoSize = True
        Me.lblTen_lop_tc.Location = New System.Drawing.Point(104, 94)
        Me.lblTen_lop_tc.Name = "lblTen_lop_tc"
        Me.lblTen_lop_tc.Size = New System.Drawing.Size(96, 16)
        Me.lblTen_lop_tc.TabIndex = 0
        Me.lblTen_lop_tc.Text = "Tên học phần"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(191, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Chọn lớp đăng ký cho Nhóm:"
        '
        'txtTen_lop
        '
        Me.txtTen_lop.Location = New System.Drawing.Point(246, 115)
        Me.txtTen_lop.Name = "txtTen_lop"
        Me.txtTen_lop.Size = New System.Drawing.Size(116, 23)
        Me.txtTen_lop.TabIndex = 2
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Location = New System.Drawing.Point(12, 144)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(652, 241)
        Me.grcDanhSach.TabIndex = 254
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTen_lop, Me.colSo_sv, Me.colNien_khoa, Me.colTen_khoa, Me.colChuyen_nganh})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "DANH SÁCH LỚP HỌC ĐÃ ĐĂNG KÝ"
        '
        'colTen_lop
        '
        Me.colTen_lop.Caption = "Lớp"
        Me.colTen_lop.FieldName = "Ten_lop"
        Me.colTen_lop.Name = "colTen_lop"
        Me.colTen_lop.OptionsColumn.ReadOnly = True
        Me.colTen_lop.Visible = True
        Me.colTen_lop.VisibleIndex = 0
        '
        'colSo_sv
        '
        Me.colSo_sv.Caption = "Số Sinh viên"
        Me.colSo_sv.FieldName = "So_sv"
        Me.colSo_sv.Name = "colSo_sv"
        Me.colSo_sv.OptionsColumn.ReadOnly = True
        Me.colSo_sv.Visible = True
        Me.colSo_sv.VisibleIndex = 1
        Me.colSo_sv.Width = 62
        '
        'colNien_khoa
        '
        Me.colNien_khoa.Caption = "Niên khóa"
        Me.colNien_khoa.FieldName = "Nien_khoa"
        Me.colNien_khoa.Name = "colNien_khoa"
        Me.colNien_khoa.OptionsColumn.ReadOnly = True
        Me.colNien_khoa.Visible = True
        Me.colNien_khoa.VisibleIndex = 2
        Me.colNien_khoa.Width = 94
        '
        'colTen_khoa
        '
        Me.colTen_khoa.Caption = "Tên khoa"
        Me.colTen_khoa.FieldName = "Ten_khoa"
        Me.colTen_khoa.Name = "colTen_khoa"
        Me.colTen_khoa.Visible = True
        Me.colTen_khoa.VisibleIndex = 3
        '
        'colChuyen_nganh
        '
        Me.colChuyen_nganh.Caption = "Chuyên ngành"
        Me.colChuyen_nganh.FieldName = "Chuyen_nganh"
        Me.colChuyen_nganh.Name = "colChuyen_nganh"
        Me.colChuyen_nganh.Visible = True
        Me.colChuyen_nganh.VisibleIndex = 4
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "Add.png")
        Me.ImageCollection1.Images.SetKeyName(1, "Back.png")
        Me.ImageCollection1.Images.SetKeyName(2, "Bar Chart.png")
        Me.ImageCollection1.Images.SetKeyName(3, "Comment.png")
        Me.ImageCollection1.Images.SetKeyName(4, "Delete.png")
        Me.ImageCollection1.Images.SetKeyName(5, "Email.png")
        Me.ImageCollection1.Images.SetKeyName(6, "excel.ico")
        Me.ImageCollection1.Images.SetKeyName(7, "Exit.png")
        Me.ImageCollection1.Images.SetKeyName(8, "Info.png")
        Me.ImageCollection1.Images.SetKeyName(9, "Line Chart.png")
        Me.ImageCollection1.Images.SetKeyName(10, "Load.png")
        Me.ImageCollection1.Images.SetKeyName(11, "Loading.png")
        Me.ImageCollection1.Images.SetKeyName(12, "Modify.png")
        Me.ImageCollection1.Images.SetKeyName(13, "Next.png")
        Me.ImageCollection1.Images.SetKeyName(14, "Picture.png")
        Me.ImageCollection1.Images.SetKeyName(15, "Pie Chart.png")
        Me.ImageCollection1.Images.SetKeyName(16, "Print.png")
        Me.ImageCollection1.Images.SetKeyName(17, "Profile.png")
        Me.ImageCollection1.Images.SetKeyName(18, "Save.png")
        Me.ImageCollection1.Images.SetKeyName(19, "Search.png")
        Me.ImageCollection1.Images.SetKeyName(20, "Warning.png")
        Me.ImageCollection1.Images.SetKeyName(21, "word.ico")
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImageCollection1
        Me.cmdClose.Location = New System.Drawing.Point(592, 115)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(72, 23)
        Me.cmdClose.TabIndex = 256
        Me.cmdClose.Text = "Thoát"
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.ImageIndex = 4
        Me.cmdRemove.ImageList = Me.ImgMain
        Me.cmdRemove.Location = New System.Drawing.Point(498, 115)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(88, 23)
        Me.cmdRemove.TabIndex = 255
        Me.cmdRemove.Text = "Xóa đăng ký"
        '
        'cmbLop
        '
        Me.cmbLop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLop.FormattingEnabled = True
        Me.cmbLop.Location = New System.Drawing.Point(368, 115)
        Me.cmbLop.Name = "cmbLop"
        Me.cmbLop.Size = New System.Drawing.Size(121, 24)
        Me.cmbLop.TabIndex = 257
        '
        'frmEDU_DangKyTinChiChoLop
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(676, 397)
        Me.Controls.Add(Me.cmbLop)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.txtTen_lop)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTen_lop_tc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblSo_tin_chi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblHocPhan)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEDU_DangKyTinChiChoLop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đăng ký tin chỉ cho lớp"
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHocPhan As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSo_tin_chi As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTen_lop_tc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTen_lop As System.Windows.Forms.TextBox
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTen_lop As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNien_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbLop As System.Windows.Forms.ComboBox
End Class
