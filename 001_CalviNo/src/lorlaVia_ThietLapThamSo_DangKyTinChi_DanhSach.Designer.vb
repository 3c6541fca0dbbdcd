<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach))
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDangKy = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_ngay1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_ngay1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTu_ngay2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDen_ngay2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKhoa_hoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_he = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID_khoa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKy_dang_ky = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmdCopy = New DevExpress.XtraEditors.SimpleButton()
        Me.EssToolBarTC1 = New CalviNo.ESSToolBarTC()
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Appearance.Options.UseFont = True
        Me.cmdDelete.ImageIndex = 4
        Me.cmdDelete.ImageList = Me.ImgMain
        Me.cmdDelete.Location = New System.Drawing.Point(484, 532)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(91, 30)
        Me.cmdDelete.TabIndex = 215
        Me.cmdDelete.Text = "Xóa"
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
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.ImageIndex = 7
        Me.SimpleButton2.ImageList = Me.ImgMain
        Me.SimpleButton2.Location = New System.Drawing.Point(693, 532)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(91, 30)
        Me.SimpleButton2.TabIndex = 214
        Me.SimpleButton2.Text = "Thoát"
        '
        'cmdDangKy
        '
        Me.cmdDangKy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDangKy.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDangKy.Appearance.Options.UseFont = True
        Me.cmdDangKy.ImageIndex = 17
        Me.cmdDangKy.ImageList = Me.ImgMain
        Me.cmdDangKy.Location = New System.Drawing.Point(582, 532)
        Me.cmdDangKy.Name = "cmdDangKy"
        Me.cmdDangKy.Size = New System.Drawing.Size(103, 30)
        Me.cmdDangKy.TabIndex = 216
        Me.cmdDangKy.Text = "Cho đăng ký"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Appearance.Options.UseFont = True
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.ImageList = Me.ImgMain
        Me.cmdAdd.Location = New System.Drawing.Point(190, 532)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(91, 30)
        Me.cmdAdd.TabIndex = 217
        Me.cmdAdd.Text = "Thêm"
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.Appearance.Options.UseFont = True
        Me.cmdEdit.ImageIndex = 12
        Me.cmdEdit.ImageList = Me.ImgMain
        Me.cmdEdit.Location = New System.Drawing.Point(289, 532)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(91, 30)
        Me.cmdEdit.TabIndex = 213
        Me.cmdEdit.Text = "Sửa"
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grcDanhSach.Location = New System.Drawing.Point(0, 39)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.Size = New System.Drawing.Size(792, 487)
        Me.grcDanhSach.TabIndex = 218
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Appearance.HeaderPanel.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSach.Appearance.HeaderPanel.Options.UseFont = True
        Me.grvDanhSach.Appearance.Row.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grvDanhSach.Appearance.Row.Options.UseFont = True
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChon, Me.colTen, Me.colTu_ngay1, Me.colDen_ngay1, Me.colTu_ngay2, Me.colDen_ngay2, Me.colKhoa_hoc, Me.colID_he, Me.colID_khoa, Me.colKy_dang_ky})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsSelection.MultiSelect = True
        Me.grvDanhSach.OptionsView.ShowGroupPanel = False
        Me.grvDanhSach.OptionsView.ShowViewCaption = True
        Me.grvDanhSach.ViewCaption = "THÔNG TIN ĐĂNG KÝ"
        '
        'colChon
        '
        Me.colChon.Caption = "Chọn"
        Me.colChon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChon.FieldName = "Chon"
        Me.colChon.Name = "colChon"
        Me.colChon.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colChon.Visible = True
        Me.colChon.VisibleIndex = 0
        Me.colChon.Width = 54
        '
        'colTen
        '
        Me.colTen.Caption = "Hệ, khoá, ESSKhoa"
        Me.colTen.FieldName = "Ten"
        Me.colTen.Name = "colTen"
        Me.colTen.OptionsColumn.ReadOnly = True
        Me.colTen.Visible = True
        Me.colTen.VisibleIndex = 1
        Me.colTen.Width = 170
        '
        'colTu_ngay1
        '
        Me.colTu_ngay1.Caption = "Đợt 1 từ ngày"
        Me.colTu_ngay1.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colTu_ngay1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colTu_ngay1.FieldName = "Tu_ngay1"
        Me.colTu_ngay1.Name = "colTu_ngay1"
        Me.colTu_ngay1.OptionsColumn.ReadOnly = True
        Me.colTu_ngay1.Visible = True
        Me.colTu_ngay1.VisibleIndex = 2
        Me.colTu_ngay1.Width = 122
        '
        'colDen_ngay1
        '
        Me.colDen_ngay1.Caption = "Đợt 1 đến ngày"
        Me.colDen_ngay1.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colDen_ngay1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colDen_ngay1.FieldName = "Den_ngay1"
        Me.colDen_ngay1.Name = "colDen_ngay1"
        Me.colDen_ngay1.OptionsColumn.ReadOnly = True
        Me.colDen_ngay1.Visible = True
        Me.colDen_ngay1.VisibleIndex = 3
        Me.colDen_ngay1.Width = 79
        '
        'colTu_ngay2
        '
        Me.colTu_ngay2.Caption = "Đợt 2 từ ngày"
        Me.colTu_ngay2.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colTu_ngay2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colTu_ngay2.FieldName = "Tu_ngay2"
        Me.colTu_ngay2.Name = "colTu_ngay2"
        Me.colTu_ngay2.OptionsColumn.ReadOnly = True
        Me.colTu_ngay2.Visible = True
        Me.colTu_ngay2.VisibleIndex = 4
        Me.colTu_ngay2.Width = 87
        '
        'colDen_ngay2
        '
        Me.colDen_ngay2.Caption = "Đợt 2 đến ngày"
        Me.colDen_ngay2.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colDen_ngay2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colDen_ngay2.FieldName = "Den_ngay2"
        Me.colDen_ngay2.Name = "colDen_ngay2"
        Me.colDen_ngay2.OptionsColumn.ReadOnly = True
        Me.colDen_ngay2.Visible = True
        Me.colDen_ngay2.VisibleIndex = 5
        Me.colDen_ngay2.Width = 148
        '
        'colKhoa_hoc
        '
        Me.colKhoa_hoc.Caption = "Khóa học"
        Me.colKhoa_hoc.FieldName = "Khoa_hoc"
        Me.colKhoa_hoc.Name = "colKhoa_hoc"
        Me.colKhoa_hoc.Visible = True
        Me.colKhoa_hoc.VisibleIndex = 6
        Me.colKhoa_hoc.Width = 70
        '
        'colID_he
        '
        Me.colID_he.Caption = "ID_he"
        Me.colID_he.FieldName = "ID_he"
        Me.colID_he.Name = "colID_he"
        Me.colID_he.Width = 53
        '
        'colID_khoa
        '
        Me.colID_khoa.Caption = "ID_khoa"
        Me.colID_khoa.FieldName = "ID_khoa"
        Me.colID_khoa.Name = "colID_khoa"
        Me.colID_khoa.Width = 54
        '
        'colKy_dang_ky
        '
        Me.colKy_dang_ky.Caption = "Kỳ đăng ký"
        Me.colKy_dang_ky.FieldName = "Ky_dang_ky"
        Me.colKy_dang_ky.Name = "colKy_dang_ky"
        '
        'cmdCopy
        '
        Me.cmdCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCopy.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.Appearance.Options.UseFont = True
        Me.cmdCopy.ImageIndex = 3
        Me.cmdCopy.ImageList = Me.ImgMain
        Me.cmdCopy.Location = New System.Drawing.Point(386, 532)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(91, 30)
        Me.cmdCopy.TabIndex = 213
        Me.cmdCopy.Text = "Sao chép"
        '
        'EssToolBarTC1
        '
        Me.EssToolBarTC1.BackColor = System.Drawing.Color.Transparent
        Me.EssToolBarTC1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EssToolBarTC1.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssToolBarTC1.Location = New System.Drawing.Point(0, 0)
        Me.EssToolBarTC1.Name = "EssToolBarTC1"
        Me.EssToolBarTC1.Size = New System.Drawing.Size(792, 33)
        Me.EssToolBarTC1.TabIndex = 219
        '
        'lorlaVia_ThietLapDangKyTinChiList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.EssToolBarTC1)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.cmdDangKy)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdEdit)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.Name = "lorlaVia_ThietLapDangKyTinChiList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUY ĐỊNH SINH VIÊN ĐĂNG KÝ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ImgMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grcDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDanhSach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDangKy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTu_ngay1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDen_ngay1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTu_ngay2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDen_ngay2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_he As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_khoa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKhoa_hoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKy_dang_ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdCopy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EssToolBarTC1 As CalviNo.ESSToolBarTC
End Class
