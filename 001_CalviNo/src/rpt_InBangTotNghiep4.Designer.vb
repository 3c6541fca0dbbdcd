<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt_InBangTotNghiep4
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
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.f_hieutruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaoso = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinhta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_phai = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploaita = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenvn = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaosota = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.f_nganhdt = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.f_hotenta = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.f_hedtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_phai1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploai = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hedt = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay = New DevExpress.XtraReports.UI.XRLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'f_hieutruong
        '
        Me.f_hieutruong.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold)
        Me.f_hieutruong.LocationFloat = New DevExpress.Utils.PointFloat(649.293!, 89.0!)
        Me.f_hieutruong.Name = "f_hieutruong"
        Me.f_hieutruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruong.SizeF = New System.Drawing.SizeF(239.0825!, 25.08332!)
        Me.f_hieutruong.StylePriority.UseFont = False
        Me.f_hieutruong.StylePriority.UseTextAlignment = False
        Me.f_hieutruong.Text = "HIỆU TRƯỞNG"
        Me.f_hieutruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_sovaoso
        '
        Me.f_sovaoso.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.f_sovaoso.LocationFloat = New DevExpress.Utils.PointFloat(707.0689!, 624.9167!)
        Me.f_sovaoso.Name = "f_sovaoso"
        Me.f_sovaoso.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaoso.SizeF = New System.Drawing.SizeF(181.0417!, 25.08331!)
        Me.f_sovaoso.StylePriority.UseFont = False
        Me.f_sovaoso.StylePriority.UseTextAlignment = False
        Me.f_sovaoso.Text = "444/b233- 14"
        Me.f_sovaoso.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft
        '
        'f_ngaysinhta
        '
        Me.f_ngaysinhta.CanShrink = True
        Me.f_ngaysinhta.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_ngaysinhta.LocationFloat = New DevExpress.Utils.PointFloat(117.8299!, 360.5!)
        Me.f_ngaysinhta.Name = "f_ngaysinhta"
        Me.f_ngaysinhta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinhta.SizeF = New System.Drawing.SizeF(351.5!, 27.0!)
        Me.f_ngaysinhta.StylePriority.UseFont = False
        Me.f_ngaysinhta.StylePriority.UseTextAlignment = False
        Me.f_ngaysinhta.Text = "December, 02, 2012"
        Me.f_ngaysinhta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_phai
        '
        Me.f_phai.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_phai.LocationFloat = New DevExpress.Utils.PointFloat(921.3726!, 334.5!)
        Me.f_phai.Name = "f_phai"
        Me.f_phai.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_phai.SizeF = New System.Drawing.SizeF(58.84857!, 27.0!)
        Me.f_phai.StylePriority.UseFont = False
        Me.f_phai.StylePriority.UsePadding = False
        Me.f_phai.StylePriority.UseTextAlignment = False
        Me.f_phai.Text = "Nam"
        Me.f_phai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploaita
        '
        Me.f_xeploaita.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_xeploaita.LocationFloat = New DevExpress.Utils.PointFloat(177.017!, 387.5!)
        Me.f_xeploaita.Name = "f_xeploaita"
        Me.f_xeploaita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploaita.SizeF = New System.Drawing.SizeF(272.705!, 27.0!)
        Me.f_xeploaita.StylePriority.UseFont = False
        Me.f_xeploaita.StylePriority.UseTextAlignment = False
        Me.f_xeploaita.Text = "Good"
        Me.f_xeploaita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Thang_en
        '
        Me.Thang_en.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Thang_en.LocationFloat = New DevExpress.Utils.PointFloat(285.3188!, 471.0!)
        Me.Thang_en.Name = "Thang_en"
        Me.Thang_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang_en.SizeF = New System.Drawing.SizeF(88.54855!, 28.0!)
        Me.Thang_en.StylePriority.UseFont = False
        Me.Thang_en.StylePriority.UseTextAlignment = False
        Me.Thang_en.Text = "December"
        Me.Thang_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Nam_en
        '
        Me.Nam_en.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nam_en.LocationFloat = New DevExpress.Utils.PointFloat(373.8673!, 471.0!)
        Me.Nam_en.Name = "Nam_en"
        Me.Nam_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam_en.SizeF = New System.Drawing.SizeF(44.44812!, 28.0!)
        Me.Nam_en.StylePriority.UseFont = False
        Me.Nam_en.StylePriority.UseTextAlignment = False
        Me.Nam_en.Text = "2014"
        Me.Nam_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hotenvn
        '
        Me.f_hotenvn.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenvn.LocationFloat = New DevExpress.Utils.PointFloat(598.3354!, 334.5!)
        Me.f_hotenvn.Name = "f_hotenvn"
        Me.f_hotenvn.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenvn.SizeF = New System.Drawing.SizeF(323.0372!, 27.0!)
        Me.f_hotenvn.StylePriority.UseFont = False
        Me.f_hotenvn.StylePriority.UsePadding = False
        Me.f_hotenvn.StylePriority.UseTextAlignment = False
        Me.f_hotenvn.Text = "Trần Văn An"
        Me.f_hotenvn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_sovaosota
        '
        Me.f_sovaosota.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.f_sovaosota.LocationFloat = New DevExpress.Utils.PointFloat(107.2376!, 624.9167!)
        Me.f_sovaosota.Name = "f_sovaosota"
        Me.f_sovaosota.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaosota.SizeF = New System.Drawing.SizeF(168.5416!, 25.08331!)
        Me.f_sovaosota.StylePriority.UseFont = False
        Me.f_sovaosota.StylePriority.UseTextAlignment = False
        Me.f_sovaosota.Text = "444/b233- 14"
        Me.f_sovaosota.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft
        '
        'Tieu_de_noi_ky_en
        '
        Me.Tieu_de_noi_ky_en.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tieu_de_noi_ky_en.LocationFloat = New DevExpress.Utils.PointFloat(159.3819!, 471.0!)
        Me.Tieu_de_noi_ky_en.Name = "Tieu_de_noi_ky_en"
        Me.Tieu_de_noi_ky_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky_en.SizeF = New System.Drawing.SizeF(100.3365!, 28.0!)
        Me.Tieu_de_noi_ky_en.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky_en.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky_en.Text = "Nam Dinh"
        Me.Tieu_de_noi_ky_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 650.0!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'f_nganhdt
        '
        Me.f_nganhdt.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold)
        Me.f_nganhdt.LocationFloat = New DevExpress.Utils.PointFloat(553.1998!, 253.0!)
        Me.f_nganhdt.Name = "f_nganhdt"
        Me.f_nganhdt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdt.SizeF = New System.Drawing.SizeF(415.0192!, 36.49997!)
        Me.f_nganhdt.StylePriority.UseFont = False
        Me.f_nganhdt.StylePriority.UseTextAlignment = False
        Me.f_nganhdt.Text = "Công nghệ kỹ thuật điều khiển và tự động hóa"
        Me.f_nganhdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_tentruong
        '
        Me.f_tentruong.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruong.LocationFloat = New DevExpress.Utils.PointFloat(578.3663!, 114.0833!)
        Me.f_tentruong.Name = "f_tentruong"
        Me.f_tentruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruong.SizeF = New System.Drawing.SizeF(390.8527!, 25.08328!)
        Me.f_tentruong.StylePriority.UseFont = False
        Me.f_tentruong.StylePriority.UseTextAlignment = False
        Me.f_tentruong.Text = "VIỆN ĐÀO TẠO MẪU"
        Me.f_tentruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Thang
        '
        Me.Thang.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Thang.LocationFloat = New DevExpress.Utils.PointFloat(864.5699!, 471.0!)
        Me.Thang.Name = "Thang"
        Me.Thang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang.SizeF = New System.Drawing.SizeF(34.54108!, 28.0!)
        Me.Thang.StylePriority.UseFont = False
        Me.Thang.StylePriority.UseTextAlignment = False
        Me.Thang.Text = "09"
        Me.Thang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hieutruongta
        '
        Me.f_hieutruongta.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold)
        Me.f_hieutruongta.LocationFloat = New DevExpress.Utils.PointFloat(59.78476!, 89.0!)
        Me.f_hieutruongta.Name = "f_hieutruongta"
        Me.f_hieutruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruongta.SizeF = New System.Drawing.SizeF(341.9584!, 25.08332!)
        Me.f_hieutruongta.StylePriority.UseFont = False
        Me.f_hieutruongta.StylePriority.UseTextAlignment = False
        Me.f_hieutruongta.Text = "THE RECTOR OF"
        Me.f_hieutruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ngay_en
        '
        Me.Ngay_en.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ngay_en.LocationFloat = New DevExpress.Utils.PointFloat(259.7184!, 471.0!)
        Me.Ngay_en.Name = "Ngay_en"
        Me.Ngay_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay_en.SizeF = New System.Drawing.SizeF(25.60037!, 28.0!)
        Me.Ngay_en.StylePriority.UseFont = False
        Me.Ngay_en.StylePriority.UseTextAlignment = False
        Me.Ngay_en.Text = "08"
        Me.Ngay_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 25.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_hotenta
        '
        Me.f_hotenta.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenta.LocationFloat = New DevExpress.Utils.PointFloat(94.7882!, 333.5!)
        Me.f_hotenta.Name = "f_hotenta"
        Me.f_hotenta.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenta.SizeF = New System.Drawing.SizeF(374.5417!, 27.0!)
        Me.f_hotenta.StylePriority.UseFont = False
        Me.f_hotenta.StylePriority.UsePadding = False
        Me.f_hotenta.StylePriority.UseTextAlignment = False
        Me.f_hotenta.Text = "Mr Tran Van An"
        Me.f_hotenta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_noi_ky
        '
        Me.Tieu_de_noi_ky.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(639.2793!, 471.0!)
        Me.Tieu_de_noi_ky.Name = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky.SizeF = New System.Drawing.SizeF(128.7494!, 28.0!)
        Me.Tieu_de_noi_ky.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky.Text = "Bình Định"
        Me.Tieu_de_noi_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Nam
        '
        Me.Nam.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nam.LocationFloat = New DevExpress.Utils.PointFloat(923.37!, 471.0!)
        Me.Nam.Name = "Nam"
        Me.Nam.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam.SizeF = New System.Drawing.SizeF(42.18671!, 28.0!)
        Me.Nam.StylePriority.UseFont = False
        Me.Nam.StylePriority.UseTextAlignment = False
        Me.Nam.Text = "2014"
        Me.Nam.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 76.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_hedtta
        '
        Me.f_hedtta.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hedtta.LocationFloat = New DevExpress.Utils.PointFloat(160.6002!, 414.5!)
        Me.f_hedtta.Name = "f_hedtta"
        Me.f_hedtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedtta.SizeF = New System.Drawing.SizeF(285.205!, 27.0!)
        Me.f_hedtta.StylePriority.UseFont = False
        Me.f_hedtta.StylePriority.UseTextAlignment = False
        Me.f_hedtta.Text = "Full-time"
        Me.f_hedtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_ngaysinh
        '
        Me.f_ngaysinh.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_ngaysinh.LocationFloat = New DevExpress.Utils.PointFloat(639.2793!, 361.5!)
        Me.f_ngaysinh.Name = "f_ngaysinh"
        Me.f_ngaysinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinh.SizeF = New System.Drawing.SizeF(249.0962!, 27.0!)
        Me.f_ngaysinh.StylePriority.UseFont = False
        Me.f_ngaysinh.StylePriority.UseTextAlignment = False
        Me.f_ngaysinh.Text = "02/ 03/ 1989"
        Me.f_ngaysinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_tentruongta
        '
        Me.f_tentruongta.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruongta.LocationFloat = New DevExpress.Utils.PointFloat(48.57642!, 114.0833!)
        Me.f_tentruongta.Name = "f_tentruongta"
        Me.f_tentruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruongta.SizeF = New System.Drawing.SizeF(352.3751!, 25.08331!)
        Me.f_tentruongta.StylePriority.UseFont = False
        Me.f_tentruongta.StylePriority.UseTextAlignment = False
        Me.f_tentruongta.Text = "SAMPLE INSTITUTE"
        Me.f_tentruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_nganhdtta
        '
        Me.f_nganhdtta.BorderWidth = 1.0!
        Me.f_nganhdtta.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold)
        Me.f_nganhdtta.LocationFloat = New DevExpress.Utils.PointFloat(8.94117!, 253.0!)
        Me.f_nganhdtta.Name = "f_nganhdtta"
        Me.f_nganhdtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdtta.SizeF = New System.Drawing.SizeF(435.6459!, 36.49997!)
        Me.f_nganhdtta.StylePriority.UseBorderWidth = False
        Me.f_nganhdtta.StylePriority.UseFont = False
        Me.f_nganhdtta.StylePriority.UseTextAlignment = False
        Me.f_nganhdtta.Text = "Electronics Engineering Technology"
        Me.f_nganhdtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_phai1
        '
        Me.f_phai1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_phai1.LocationFloat = New DevExpress.Utils.PointFloat(761.2502!, 500.0!)
        Me.f_phai1.Name = "f_phai1"
        Me.f_phai1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_phai1.SizeF = New System.Drawing.SizeF(146.2293!, 30.29169!)
        Me.f_phai1.StylePriority.UseFont = False
        Me.f_phai1.StylePriority.UseTextAlignment = False
        Me.f_phai1.Text = "HIỆU TRƯỞNG"
        Me.f_phai1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_xeploai
        '
        Me.f_xeploai.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_xeploai.LocationFloat = New DevExpress.Utils.PointFloat(699.5647!, 388.5!)
        Me.f_xeploai.Name = "f_xeploai"
        Me.f_xeploai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploai.SizeF = New System.Drawing.SizeF(188.8109!, 27.0!)
        Me.f_xeploai.StylePriority.UseFont = False
        Me.f_xeploai.StylePriority.UseTextAlignment = False
        Me.f_xeploai.Text = "Giỏi"
        Me.f_xeploai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hedt
        '
        Me.f_hedt.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hedt.LocationFloat = New DevExpress.Utils.PointFloat(699.2998!, 415.5!)
        Me.f_hedt.Name = "f_hedt"
        Me.f_hedt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedt.SizeF = New System.Drawing.SizeF(188.8108!, 27.0!)
        Me.f_hedt.StylePriority.UseFont = False
        Me.f_hedt.StylePriority.UseTextAlignment = False
        Me.f_hedt.Text = "Chính quy"
        Me.f_hedt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ngay
        '
        Me.Ngay.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ngay.LocationFloat = New DevExpress.Utils.PointFloat(795.0704!, 471.0!)
        Me.Ngay.Name = "Ngay"
        Me.Ngay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay.SizeF = New System.Drawing.SizeF(34.54108!, 28.0!)
        Me.Ngay.StylePriority.UseFont = False
        Me.Ngay.StylePriority.UseTextAlignment = False
        Me.Ngay.Text = "06"
        Me.Ngay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel1, Me.Thang_en, Me.Nam_en, Me.Tieu_de_noi_ky_en, Me.Ngay_en, Me.f_phai, Me.Nam, Me.Thang, Me.Ngay, Me.f_hieutruongta, Me.f_tentruongta, Me.f_nganhdt, Me.f_hedt, Me.f_xeploai, Me.f_phai1, Me.f_ngaysinh, Me.f_hotenvn, Me.f_hedtta, Me.f_xeploaita, Me.f_nganhdtta, Me.f_ngaysinhta, Me.f_hotenta, Me.f_tentruong, Me.f_hieutruong, Me.f_sovaosota, Me.Tieu_de_noi_ky, Me.f_sovaoso, Me.XrPageBreak1})
        Me.Detail.HeightF = 652.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel1
        '
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(701.2364!, 594.6249!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(266.2568!, 30.29169!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "TS. Lê Hoàng Long"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'rpt_InBangTotNghiep4
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(25, 32, 76, 25)
        Me.PageHeight = 827
        Me.PageWidth = 1169
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "10.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents f_hieutruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaoso As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinhta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploaita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenvn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaosota As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents f_nganhdt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents f_hotenta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents f_hedtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phai1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hedt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
End Class
