<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptBangTotNghiep_BanSao
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.f_hedt = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.Thang = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_phai = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaoso = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenvn = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploai = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaosota = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.f_so_hieuta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_so_hieu = New DevExpress.XtraReports.UI.XRLabel()
        Me.label1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdt = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hedtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploaita = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinhta = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'f_hedt
        '
        Me.f_hedt.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hedt.LocationFloat = New DevExpress.Utils.PointFloat(672.2859!, 348.0!)
        Me.f_hedt.Name = "f_hedt"
        Me.f_hedt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedt.SizeF = New System.Drawing.SizeF(269.145!, 27.0!)
        Me.f_hedt.StylePriority.UseFont = False
        Me.f_hedt.StylePriority.UseTextAlignment = False
        Me.f_hedt.Text = "Chính quy"
        Me.f_hedt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageBreak1})
        Me.BottomMargin.HeightF = 19.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'Thang
        '
        Me.Thang.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Thang.LocationFloat = New DevExpress.Utils.PointFloat(834.7!, 392.0!)
        Me.Thang.Name = "Thang"
        Me.Thang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang.SizeF = New System.Drawing.SizeF(34.54108!, 28.0!)
        Me.Thang.StylePriority.UseFont = False
        Me.Thang.StylePriority.UseTextAlignment = False
        Me.Thang.Text = "24"
        Me.Thang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_phai
        '
        Me.f_phai.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_phai.LocationFloat = New DevExpress.Utils.PointFloat(655.0359!, 240.0!)
        Me.f_phai.Name = "f_phai"
        Me.f_phai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_phai.SizeF = New System.Drawing.SizeF(271.0829!, 27.0!)
        Me.f_phai.StylePriority.UseFont = False
        Me.f_phai.StylePriority.UseTextAlignment = False
        Me.f_phai.Text = "Nữ"
        Me.f_phai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_sovaoso
        '
        Me.f_sovaoso.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.f_sovaoso.LocationFloat = New DevExpress.Utils.PointFloat(708.0565!, 573.0!)
        Me.f_sovaoso.Name = "f_sovaoso"
        Me.f_sovaoso.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaoso.SizeF = New System.Drawing.SizeF(202.9173!, 25.08331!)
        Me.f_sovaoso.StylePriority.UseFont = False
        Me.f_sovaoso.StylePriority.UseTextAlignment = False
        Me.f_sovaoso.Text = "A123456789"
        Me.f_sovaoso.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hotenta
        '
        Me.f_hotenta.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenta.LocationFloat = New DevExpress.Utils.PointFloat(111.3821!, 221.0!)
        Me.f_hotenta.Name = "f_hotenta"
        Me.f_hotenta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hotenta.SizeF = New System.Drawing.SizeF(320.6458!, 27.0!)
        Me.f_hotenta.StylePriority.UseFont = False
        Me.f_hotenta.StylePriority.UsePadding = False
        Me.f_hotenta.StylePriority.UseTextAlignment = False
        Me.f_hotenta.Text = "Pham Van Khoa"
        Me.f_hotenta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_tentruongta
        '
        Me.f_tentruongta.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruongta.LocationFloat = New DevExpress.Utils.PointFloat(79.65283!, 74.58334!)
        Me.f_tentruongta.Name = "f_tentruongta"
        Me.f_tentruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruongta.SizeF = New System.Drawing.SizeF(352.3751!, 25.08331!)
        Me.f_tentruongta.StylePriority.UseFont = False
        Me.f_tentruongta.StylePriority.UseTextAlignment = False
        Me.f_tentruongta.Text = "EXAMPLE POLYTECHNIC"
        Me.f_tentruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_tentruongta.Visible = False
        '
        'f_ngaysinh
        '
        Me.f_ngaysinh.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_ngaysinh.LocationFloat = New DevExpress.Utils.PointFloat(708.0565!, 267.0!)
        Me.f_ngaysinh.Name = "f_ngaysinh"
        Me.f_ngaysinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinh.SizeF = New System.Drawing.SizeF(233.3744!, 27.0!)
        Me.f_ngaysinh.StylePriority.UseFont = False
        Me.f_ngaysinh.StylePriority.UseTextAlignment = False
        Me.f_ngaysinh.Text = "02/ 03/ 1989"
        Me.f_ngaysinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hotenvn
        '
        Me.f_hotenvn.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenvn.LocationFloat = New DevExpress.Utils.PointFloat(610.1682!, 213.0!)
        Me.f_hotenvn.Name = "f_hotenvn"
        Me.f_hotenvn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hotenvn.SizeF = New System.Drawing.SizeF(311.1246!, 27.0!)
        Me.f_hotenvn.StylePriority.UseFont = False
        Me.f_hotenvn.StylePriority.UsePadding = False
        Me.f_hotenvn.StylePriority.UseTextAlignment = False
        Me.f_hotenvn.Text = "Phạm Văn Khoa"
        Me.f_hotenvn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_tentruong
        '
        Me.f_tentruong.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruong.LocationFloat = New DevExpress.Utils.PointFloat(533.8665!, 74.58334!)
        Me.f_tentruong.Name = "f_tentruong"
        Me.f_tentruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruong.SizeF = New System.Drawing.SizeF(399.2277!, 25.08331!)
        Me.f_tentruong.StylePriority.UseFont = False
        Me.f_tentruong.StylePriority.UseTextAlignment = False
        Me.f_tentruong.Text = "CƠ SỞ ĐÀO TẠO MẪU"
        Me.f_tentruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_tentruong.Visible = False
        '
        'XrLabel1
        '
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(670.9794!, 514.3332!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(266.2568!, 30.29169!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "TS. Lê Văn An"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hieutruongta
        '
        Me.f_hieutruongta.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold)
        Me.f_hieutruongta.LocationFloat = New DevExpress.Utils.PointFloat(84.86118!, 49.50002!)
        Me.f_hieutruongta.Name = "f_hieutruongta"
        Me.f_hieutruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruongta.SizeF = New System.Drawing.SizeF(341.9584!, 25.08332!)
        Me.f_hieutruongta.StylePriority.UseFont = False
        Me.f_hieutruongta.StylePriority.UseTextAlignment = False
        Me.f_hieutruongta.Text = "THE RECTOR OF"
        Me.f_hieutruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_hieutruongta.Visible = False
        '
        'f_xeploai
        '
        Me.f_xeploai.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_xeploai.LocationFloat = New DevExpress.Utils.PointFloat(682.2859!, 321.0!)
        Me.f_xeploai.Name = "f_xeploai"
        Me.f_xeploai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploai.SizeF = New System.Drawing.SizeF(259.145!, 27.0!)
        Me.f_xeploai.StylePriority.UseFont = False
        Me.f_xeploai.StylePriority.UseTextAlignment = False
        Me.f_xeploai.Text = "Giỏi"
        Me.f_xeploai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_noi_ky
        '
        Me.Tieu_de_noi_ky.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(635.76!, 392.0!)
        Me.Tieu_de_noi_ky.Name = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky.SizeF = New System.Drawing.SizeF(116.3964!, 28.0!)
        Me.Tieu_de_noi_ky.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky.Text = "Bình Định"
        Me.Tieu_de_noi_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.Tieu_de_noi_ky.Visible = False
        '
        'f_sovaosota
        '
        Me.f_sovaosota.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.f_sovaosota.LocationFloat = New DevExpress.Utils.PointFloat(288.7573!, 575.0!)
        Me.f_sovaosota.Name = "f_sovaosota"
        Me.f_sovaosota.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaosota.SizeF = New System.Drawing.SizeF(168.5416!, 25.08331!)
        Me.f_sovaosota.StylePriority.UseFont = False
        Me.f_sovaosota.StylePriority.UseTextAlignment = False
        Me.f_sovaosota.Text = "A123456789"
        Me.f_sovaosota.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hieutruong
        '
        Me.f_hieutruong.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold)
        Me.f_hieutruong.LocationFloat = New DevExpress.Utils.PointFloat(583.6472!, 49.50002!)
        Me.f_hieutruong.Name = "f_hieutruong"
        Me.f_hieutruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruong.SizeF = New System.Drawing.SizeF(299.6662!, 25.08332!)
        Me.f_hieutruong.StylePriority.UseFont = False
        Me.f_hieutruong.StylePriority.UseTextAlignment = False
        Me.f_hieutruong.Text = "HIỆU TRƯỞNG"
        Me.f_hieutruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_hieutruong.Visible = False
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 17.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.f_so_hieuta, Me.f_so_hieu, Me.XrLabel1, Me.label1, Me.Nam, Me.Thang, Me.Ngay, Me.f_hieutruongta, Me.f_tentruongta, Me.f_nganhdt, Me.f_hedt, Me.f_xeploai, Me.f_phai, Me.f_ngaysinh, Me.f_hotenvn, Me.f_hedtta, Me.f_xeploaita, Me.f_nganhdtta, Me.f_ngaysinhta, Me.f_hotenta, Me.f_tentruong, Me.f_hieutruong, Me.f_sovaosota, Me.Tieu_de_noi_ky, Me.f_sovaoso})
        Me.Detail.HeightF = 636.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_so_hieuta
        '
        Me.f_so_hieuta.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.f_so_hieuta.LocationFloat = New DevExpress.Utils.PointFloat(254.3816!, 549.9167!)
        Me.f_so_hieuta.Name = "f_so_hieuta"
        Me.f_so_hieuta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_so_hieuta.SizeF = New System.Drawing.SizeF(202.9173!, 25.08331!)
        Me.f_so_hieuta.StylePriority.UseFont = False
        Me.f_so_hieuta.StylePriority.UseTextAlignment = False
        Me.f_so_hieuta.Text = "A123456789"
        Me.f_so_hieuta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_so_hieu
        '
        Me.f_so_hieu.Font = New System.Drawing.Font("Times New Roman", 11.0!)
        Me.f_so_hieu.LocationFloat = New DevExpress.Utils.PointFloat(661.2509!, 547.9167!)
        Me.f_so_hieu.Name = "f_so_hieu"
        Me.f_so_hieu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_so_hieu.SizeF = New System.Drawing.SizeF(202.9173!, 25.08331!)
        Me.f_so_hieu.StylePriority.UseFont = False
        Me.f_so_hieu.StylePriority.UseTextAlignment = False
        Me.f_so_hieu.Text = "A123456789"
        Me.f_so_hieu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.label1.LocationFloat = New DevExpress.Utils.PointFloat(729.3333!, 434.4583!)
        Me.label1.Name = "label1"
        Me.label1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.label1.SizeF = New System.Drawing.SizeF(153.9801!, 25.08328!)
        Me.label1.StylePriority.UseFont = False
        Me.label1.StylePriority.UseTextAlignment = False
        Me.label1.Text = "HIỆU TRƯỞNG"
        Me.label1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.label1.Visible = False
        '
        'Nam
        '
        Me.Nam.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nam.LocationFloat = New DevExpress.Utils.PointFloat(888.7!, 392.0!)
        Me.Nam.Name = "Nam"
        Me.Nam.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam.SizeF = New System.Drawing.SizeF(47.99957!, 28.0!)
        Me.Nam.StylePriority.UseFont = False
        Me.Nam.StylePriority.UseTextAlignment = False
        Me.Nam.Text = "2012"
        Me.Nam.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ngay
        '
        Me.Ngay.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ngay.LocationFloat = New DevExpress.Utils.PointFloat(771.15!, 392.0!)
        Me.Ngay.Name = "Ngay"
        Me.Ngay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay.SizeF = New System.Drawing.SizeF(34.54108!, 28.0!)
        Me.Ngay.StylePriority.UseFont = False
        Me.Ngay.StylePriority.UseTextAlignment = False
        Me.Ngay.Text = "24"
        Me.Ngay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_nganhdt
        '
        Me.f_nganhdt.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_nganhdt.LocationFloat = New DevExpress.Utils.PointFloat(624.0914!, 294.0!)
        Me.f_nganhdt.Name = "f_nganhdt"
        Me.f_nganhdt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdt.SizeF = New System.Drawing.SizeF(335.9086!, 27.0!)
        Me.f_nganhdt.StylePriority.UseFont = False
        Me.f_nganhdt.StylePriority.UseTextAlignment = False
        Me.f_nganhdt.Text = "Công nghệ kỹ thuật điện tử, truyền thông"
        Me.f_nganhdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hedtta
        '
        Me.f_hedtta.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hedtta.LocationFloat = New DevExpress.Utils.PointFloat(111.3821!, 329.0!)
        Me.f_hedtta.Name = "f_hedtta"
        Me.f_hedtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedtta.SizeF = New System.Drawing.SizeF(345.9168!, 27.0!)
        Me.f_hedtta.StylePriority.UseFont = False
        Me.f_hedtta.StylePriority.UseTextAlignment = False
        Me.f_hedtta.Text = "Regular"
        Me.f_hedtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploaita
        '
        Me.f_xeploaita.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_xeploaita.LocationFloat = New DevExpress.Utils.PointFloat(106.3821!, 302.0!)
        Me.f_xeploaita.Name = "f_xeploaita"
        Me.f_xeploaita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploaita.SizeF = New System.Drawing.SizeF(345.9168!, 27.0!)
        Me.f_xeploaita.StylePriority.UseFont = False
        Me.f_xeploaita.StylePriority.UseTextAlignment = False
        Me.f_xeploaita.Text = "Good"
        Me.f_xeploaita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_nganhdtta
        '
        Me.f_nganhdtta.BorderWidth = 1.0!
        Me.f_nganhdtta.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_nganhdtta.LocationFloat = New DevExpress.Utils.PointFloat(79.65283!, 275.0!)
        Me.f_nganhdtta.Name = "f_nganhdtta"
        Me.f_nganhdtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdtta.SizeF = New System.Drawing.SizeF(408.0836!, 27.0!)
        Me.f_nganhdtta.StylePriority.UseBorderWidth = False
        Me.f_nganhdtta.StylePriority.UseFont = False
        Me.f_nganhdtta.StylePriority.UseTextAlignment = False
        Me.f_nganhdtta.Text = "Electronics and Telecommunications Engineering Tecnology"
        Me.f_nganhdtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_ngaysinhta
        '
        Me.f_ngaysinhta.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_ngaysinhta.LocationFloat = New DevExpress.Utils.PointFloat(91.3821!, 248.0!)
        Me.f_ngaysinhta.Name = "f_ngaysinhta"
        Me.f_ngaysinhta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinhta.SizeF = New System.Drawing.SizeF(359.4584!, 27.0!)
        Me.f_ngaysinhta.StylePriority.UseFont = False
        Me.f_ngaysinhta.StylePriority.UseTextAlignment = False
        Me.f_ngaysinhta.Text = "December, 02, 2012"
        Me.f_ngaysinhta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'rptBangTotNghiep_BanSao
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(23, 29, 17, 19)
        Me.PageHeight = 717
        Me.PageWidth = 1012
        Me.PaperKind = System.Drawing.Printing.PaperKind.B5Transverse
        Me.Version = "10.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents f_hedt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents Thang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaoso As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenvn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaosota As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents f_so_hieuta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_so_hieu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents label1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hedtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploaita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinhta As DevExpress.XtraReports.UI.XRLabel

End Class
