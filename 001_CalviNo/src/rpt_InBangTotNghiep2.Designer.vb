<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt_InBangTotNghiep2
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport designer
    'It can be modified using the XtraReport designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.f_namtotnghiepta = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel24 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_namtotnghiep = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel22 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel20 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel19 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdt = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hedt = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploai = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_phai = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenvn = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hedtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploaita = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinhta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenta = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.So_hieu = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaosota = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_so_bang = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaoso = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.f_namtotnghiepta, Me.XrLabel24, Me.f_namtotnghiep, Me.XrLabel22, Me.XrLabel21, Me.XrLabel20, Me.XrLabel19, Me.XrLabel18, Me.XrLabel17, Me.XrLabel16, Me.XrLabel15, Me.XrLabel14, Me.XrLabel13, Me.XrLabel12, Me.XrLabel11, Me.XrLabel10, Me.XrLabel9, Me.XrLabel8, Me.XrLabel7, Me.Nam, Me.Thang, Me.Ngay, Me.f_hieutruongta, Me.f_tentruongta, Me.XrLabel4, Me.XrLabel1, Me.XrLabel3, Me.f_nganhdt, Me.f_hedt, Me.f_xeploai, Me.f_phai, Me.f_ngaysinh, Me.f_hotenvn, Me.f_hedtta, Me.f_xeploaita, Me.f_nganhdtta, Me.f_ngaysinhta, Me.f_hotenta, Me.XrLine1, Me.XrLabel2, Me.XrLabel5, Me.XrLabel6, Me.f_tentruong, Me.f_hieutruong, Me.So_hieu, Me.f_sovaosota, Me.Tieu_de_noi_ky, Me.f_so_bang, Me.f_sovaoso})
        Me.Detail.HeightF = 672.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_namtotnghiepta
        '
        Me.f_namtotnghiepta.BorderWidth = 1.0!
        Me.f_namtotnghiepta.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_namtotnghiepta.LocationFloat = New DevExpress.Utils.PointFloat(144.5417!, 346.375!)
        Me.f_namtotnghiepta.Name = "f_namtotnghiepta"
        Me.f_namtotnghiepta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_namtotnghiepta.SizeF = New System.Drawing.SizeF(329.0452!, 25.08328!)
        Me.f_namtotnghiepta.StylePriority.UseBorderWidth = False
        Me.f_namtotnghiepta.StylePriority.UseFont = False
        Me.f_namtotnghiepta.StylePriority.UseTextAlignment = False
        Me.f_namtotnghiepta.Text = "2013"
        Me.f_namtotnghiepta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel24
        '
        Me.XrLabel24.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel24.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 346.375!)
        Me.XrLabel24.Name = "XrLabel24"
        Me.XrLabel24.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel24.SizeF = New System.Drawing.SizeF(144.5417!, 25.08328!)
        Me.XrLabel24.StylePriority.UseFont = False
        Me.XrLabel24.StylePriority.UsePadding = False
        Me.XrLabel24.StylePriority.UseTextAlignment = False
        Me.XrLabel24.Text = "Year of graduation:"
        Me.XrLabel24.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_namtotnghiep
        '
        Me.f_namtotnghiep.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_namtotnghiep.LocationFloat = New DevExpress.Utils.PointFloat(720.0217!, 346.375!)
        Me.f_namtotnghiep.Name = "f_namtotnghiep"
        Me.f_namtotnghiep.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_namtotnghiep.SizeF = New System.Drawing.SizeF(257.957!, 25.08334!)
        Me.f_namtotnghiep.StylePriority.UseFont = False
        Me.f_namtotnghiep.StylePriority.UseTextAlignment = False
        Me.f_namtotnghiep.Text = "2013"
        Me.f_namtotnghiep.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel22
        '
        Me.XrLabel22.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel22.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 346.375!)
        Me.XrLabel22.Name = "XrLabel22"
        Me.XrLabel22.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel22.SizeF = New System.Drawing.SizeF(130.7078!, 25.08331!)
        Me.XrLabel22.StylePriority.UseFont = False
        Me.XrLabel22.StylePriority.UsePadding = False
        Me.XrLabel22.StylePriority.UseTextAlignment = False
        Me.XrLabel22.Text = "Năm tốt nghiệp:"
        Me.XrLabel22.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel21
        '
        Me.XrLabel21.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel21.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 618.3332!)
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel21.SizeF = New System.Drawing.SizeF(148.8744!, 25.08331!)
        Me.XrLabel21.StylePriority.UseFont = False
        Me.XrLabel21.StylePriority.UsePadding = False
        Me.XrLabel21.StylePriority.UseTextAlignment = False
        Me.XrLabel21.Text = "Số vào số cấp bằng:"
        Me.XrLabel21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel20
        '
        Me.XrLabel20.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel20.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 591.7919!)
        Me.XrLabel20.Name = "XrLabel20"
        Me.XrLabel20.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel20.SizeF = New System.Drawing.SizeF(70.87442!, 25.08331!)
        Me.XrLabel20.StylePriority.UseFont = False
        Me.XrLabel20.StylePriority.UsePadding = False
        Me.XrLabel20.StylePriority.UseTextAlignment = False
        Me.XrLabel20.Text = "Số hiệu:"
        Me.XrLabel20.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel19
        '
        Me.XrLabel19.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel19.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 617.2916!)
        Me.XrLabel19.Name = "XrLabel19"
        Me.XrLabel19.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel19.SizeF = New System.Drawing.SizeF(144.5417!, 25.08325!)
        Me.XrLabel19.StylePriority.UseFont = False
        Me.XrLabel19.StylePriority.UsePadding = False
        Me.XrLabel19.StylePriority.UseTextAlignment = False
        Me.XrLabel19.Text = "Reference number:"
        Me.XrLabel19.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel18
        '
        Me.XrLabel18.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel18.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 591.7502!)
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel18.SizeF = New System.Drawing.SizeF(117.4583!, 25.08328!)
        Me.XrLabel18.StylePriority.UseFont = False
        Me.XrLabel18.StylePriority.UsePadding = False
        Me.XrLabel18.StylePriority.UseTextAlignment = False
        Me.XrLabel18.Text = "Serial number:"
        Me.XrLabel18.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel17
        '
        Me.XrLabel17.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel17.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 408.9166!)
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel17.SizeF = New System.Drawing.SizeF(117.4583!, 25.08328!)
        Me.XrLabel17.StylePriority.UseFont = False
        Me.XrLabel17.StylePriority.UsePadding = False
        Me.XrLabel17.StylePriority.UseTextAlignment = False
        Me.XrLabel17.Text = "Mode of study:"
        Me.XrLabel17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel16
        '
        Me.XrLabel16.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 377.5833!)
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel16.SizeF = New System.Drawing.SizeF(164.3334!, 25.08328!)
        Me.XrLabel16.StylePriority.UseFont = False
        Me.XrLabel16.StylePriority.UsePadding = False
        Me.XrLabel16.StylePriority.UseTextAlignment = False
        Me.XrLabel16.Text = "Degree classification:"
        Me.XrLabel16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel15
        '
        Me.XrLabel15.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(1.041667!, 433.9999!)
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel15.SizeF = New System.Drawing.SizeF(75.92001!, 25.08328!)
        Me.XrLabel15.StylePriority.UseFont = False
        Me.XrLabel15.StylePriority.UsePadding = False
        Me.XrLabel15.StylePriority.UseTextAlignment = False
        Me.XrLabel15.Text = "Major in:"
        Me.XrLabel15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel15.Visible = False
        '
        'XrLabel14
        '
        Me.XrLabel14.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 313.1667!)
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel14.SizeF = New System.Drawing.SizeF(103.9167!, 25.08328!)
        Me.XrLabel14.StylePriority.UseFont = False
        Me.XrLabel14.StylePriority.UsePadding = False
        Me.XrLabel14.StylePriority.UseTextAlignment = False
        Me.XrLabel14.Text = "Date of birth:"
        Me.XrLabel14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel13
        '
        Me.XrLabel13.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 280.9583!)
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel13.SizeF = New System.Drawing.SizeF(62.37834!, 25.08331!)
        Me.XrLabel13.StylePriority.UseFont = False
        Me.XrLabel13.StylePriority.UsePadding = False
        Me.XrLabel13.StylePriority.UseTextAlignment = False
        Me.XrLabel13.Text = "Upon: "
        Me.XrLabel13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel12
        '
        Me.XrLabel12.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 408.9166!)
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel12.SizeF = New System.Drawing.SizeF(148.8744!, 25.08331!)
        Me.XrLabel12.StylePriority.UseFont = False
        Me.XrLabel12.StylePriority.UsePadding = False
        Me.XrLabel12.StylePriority.UseTextAlignment = False
        Me.XrLabel12.Text = "Hình thức đào tạo:"
        Me.XrLabel12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel11
        '
        Me.XrLabel11.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 377.5833!)
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(148.8744!, 25.08331!)
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UsePadding = False
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        Me.XrLabel11.Text = "Xếp loại tốt nghiệp:"
        Me.XrLabel11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel10
        '
        Me.XrLabel10.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(591.9807!, 501.5417!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(115.5411!, 25.08331!)
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UsePadding = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        Me.XrLabel10.Text = "Ngành đào tạo:"
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel10.Visible = False
        '
        'XrLabel9
        '
        Me.XrLabel9.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 313.1667!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(97.8327!, 25.08331!)
        Me.XrLabel9.StylePriority.UseFont = False
        Me.XrLabel9.StylePriority.UsePadding = False
        Me.XrLabel9.StylePriority.UseTextAlignment = False
        Me.XrLabel9.Text = "Ngày sinh:"
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(591.9806!, 526.6251!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(83.83273!, 25.08331!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UsePadding = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "Giới tính:"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel8.Visible = False
        '
        'XrLabel7
        '
        Me.XrLabel7.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(589.3139!, 280.9583!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(44.83276!, 25.08331!)
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UsePadding = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Cho:"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Nam
        '
        Me.Nam.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Nam.LocationFloat = New DevExpress.Utils.PointFloat(965.3337!, 458.9583!)
        Me.Nam.Name = "Nam"
        Me.Nam.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam.SizeF = New System.Drawing.SizeF(41.99951!, 25.08331!)
        Me.Nam.StylePriority.UseFont = False
        Me.Nam.StylePriority.UseTextAlignment = False
        Me.Nam.Text = "2012"
        Me.Nam.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Thang
        '
        Me.Thang.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Thang.LocationFloat = New DevExpress.Utils.PointFloat(905.7926!, 458.9583!)
        Me.Thang.Name = "Thang"
        Me.Thang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang.SizeF = New System.Drawing.SizeF(34.54108!, 25.08334!)
        Me.Thang.StylePriority.UseFont = False
        Me.Thang.StylePriority.UseTextAlignment = False
        Me.Thang.Text = "24"
        Me.Thang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ngay
        '
        Me.Ngay.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Ngay.LocationFloat = New DevExpress.Utils.PointFloat(846.2515!, 458.9583!)
        Me.Ngay.Name = "Ngay"
        Me.Ngay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay.SizeF = New System.Drawing.SizeF(34.54108!, 25.08334!)
        Me.Ngay.StylePriority.UseFont = False
        Me.Ngay.StylePriority.UseTextAlignment = False
        Me.Ngay.Text = "24"
        Me.Ngay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hieutruongta
        '
        Me.f_hieutruongta.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hieutruongta.LocationFloat = New DevExpress.Utils.PointFloat(57.24998!, 45.91668!)
        Me.f_hieutruongta.Name = "f_hieutruongta"
        Me.f_hieutruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruongta.SizeF = New System.Drawing.SizeF(341.9584!, 25.08332!)
        Me.f_hieutruongta.StylePriority.UseFont = False
        Me.f_hieutruongta.StylePriority.UseTextAlignment = False
        Me.f_hieutruongta.Text = "RECTOR"
        Me.f_hieutruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_hieutruongta.Visible = False
        '
        'f_tentruongta
        '
        Me.f_tentruongta.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruongta.LocationFloat = New DevExpress.Utils.PointFloat(53.08313!, 76.0!)
        Me.f_tentruongta.Name = "f_tentruongta"
        Me.f_tentruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruongta.SizeF = New System.Drawing.SizeF(352.3751!, 25.08331!)
        Me.f_tentruongta.StylePriority.UseFont = False
        Me.f_tentruongta.StylePriority.UseTextAlignment = False
        Me.f_tentruongta.Text = "SAMPLE STATE COLLEGE"
        Me.f_tentruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_tentruongta.Visible = False
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(10.0!, 153.4167!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(435.6459!, 37.5!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "THE DEGREE OF BACHELOR"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(29.56247!, 3.178914E-05!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(416.0834!, 35.5!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "SOCIALIST REPUBLIC OF VIETNAM"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel3
        '
        Me.XrLabel3.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(10.0!, 115.9167!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(435.6459!, 36.49998!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "has conferred"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_nganhdt
        '
        Me.f_nganhdt.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_nganhdt.LocationFloat = New DevExpress.Utils.PointFloat(707.5217!, 501.5417!)
        Me.f_nganhdt.Name = "f_nganhdt"
        Me.f_nganhdt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdt.SizeF = New System.Drawing.SizeF(302.4783!, 25.08331!)
        Me.f_nganhdt.StylePriority.UseFont = False
        Me.f_nganhdt.StylePriority.UseTextAlignment = False
        Me.f_nganhdt.Text = "Công nghệ kỹ thuật điện tử viễn thông"
        Me.f_nganhdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.f_nganhdt.Visible = False
        '
        'f_hedt
        '
        Me.f_hedt.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_hedt.LocationFloat = New DevExpress.Utils.PointFloat(738.1883!, 408.9166!)
        Me.f_hedt.Name = "f_hedt"
        Me.f_hedt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedt.SizeF = New System.Drawing.SizeF(269.145!, 25.08334!)
        Me.f_hedt.StylePriority.UseFont = False
        Me.f_hedt.StylePriority.UseTextAlignment = False
        Me.f_hedt.Text = "Chính quy"
        Me.f_hedt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploai
        '
        Me.f_xeploai.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_xeploai.LocationFloat = New DevExpress.Utils.PointFloat(738.1883!, 377.5833!)
        Me.f_xeploai.Name = "f_xeploai"
        Me.f_xeploai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploai.SizeF = New System.Drawing.SizeF(259.145!, 25.08337!)
        Me.f_xeploai.StylePriority.UseFont = False
        Me.f_xeploai.StylePriority.UseTextAlignment = False
        Me.f_xeploai.Text = "Giỏi"
        Me.f_xeploai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_phai
        '
        Me.f_phai.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_phai.LocationFloat = New DevExpress.Utils.PointFloat(676.855!, 526.6249!)
        Me.f_phai.Name = "f_phai"
        Me.f_phai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_phai.SizeF = New System.Drawing.SizeF(271.0829!, 25.08333!)
        Me.f_phai.StylePriority.UseFont = False
        Me.f_phai.StylePriority.UseTextAlignment = False
        Me.f_phai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.f_phai.Visible = False
        '
        'f_ngaysinh
        '
        Me.f_ngaysinh.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_ngaysinh.LocationFloat = New DevExpress.Utils.PointFloat(687.1466!, 313.1667!)
        Me.f_ngaysinh.Name = "f_ngaysinh"
        Me.f_ngaysinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinh.SizeF = New System.Drawing.SizeF(290.8322!, 25.08334!)
        Me.f_ngaysinh.StylePriority.UseFont = False
        Me.f_ngaysinh.StylePriority.UseTextAlignment = False
        Me.f_ngaysinh.Text = "02/ 03/ 1989"
        Me.f_ngaysinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hotenvn
        '
        Me.f_hotenvn.Font = New System.Drawing.Font("Lucida Calligraphy", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_hotenvn.LocationFloat = New DevExpress.Utils.PointFloat(634.1466!, 280.9583!)
        Me.f_hotenvn.Name = "f_hotenvn"
        Me.f_hotenvn.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenvn.SizeF = New System.Drawing.SizeF(342.9163!, 25.08331!)
        Me.f_hotenvn.StylePriority.UseFont = False
        Me.f_hotenvn.StylePriority.UsePadding = False
        Me.f_hotenvn.StylePriority.UseTextAlignment = False
        Me.f_hotenvn.Text = "TRẦN THỊ MAI"
        Me.f_hotenvn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hedtta
        '
        Me.f_hedtta.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_hedtta.LocationFloat = New DevExpress.Utils.PointFloat(117.4583!, 408.9166!)
        Me.f_hedtta.Name = "f_hedtta"
        Me.f_hedtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedtta.SizeF = New System.Drawing.SizeF(345.9168!, 25.08334!)
        Me.f_hedtta.StylePriority.UseFont = False
        Me.f_hedtta.StylePriority.UseTextAlignment = False
        Me.f_hedtta.Text = "Regular"
        Me.f_hedtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploaita
        '
        Me.f_xeploaita.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_xeploaita.LocationFloat = New DevExpress.Utils.PointFloat(164.3333!, 377.5833!)
        Me.f_xeploaita.Name = "f_xeploaita"
        Me.f_xeploaita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploaita.SizeF = New System.Drawing.SizeF(299.0417!, 25.08337!)
        Me.f_xeploaita.StylePriority.UseFont = False
        Me.f_xeploaita.StylePriority.UseTextAlignment = False
        Me.f_xeploaita.Text = "Good"
        Me.f_xeploaita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_nganhdtta
        '
        Me.f_nganhdtta.BorderWidth = 1.0!
        Me.f_nganhdtta.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_nganhdtta.LocationFloat = New DevExpress.Utils.PointFloat(76.96165!, 433.9999!)
        Me.f_nganhdtta.Name = "f_nganhdtta"
        Me.f_nganhdtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdtta.SizeF = New System.Drawing.SizeF(397.6669!, 25.08328!)
        Me.f_nganhdtta.StylePriority.UseBorderWidth = False
        Me.f_nganhdtta.StylePriority.UseFont = False
        Me.f_nganhdtta.StylePriority.UseTextAlignment = False
        Me.f_nganhdtta.Text = "Electronics Engineering Technology"
        Me.f_nganhdtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.f_nganhdtta.Visible = False
        '
        'f_ngaysinhta
        '
        Me.f_ngaysinhta.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_ngaysinhta.LocationFloat = New DevExpress.Utils.PointFloat(103.9167!, 313.1667!)
        Me.f_ngaysinhta.Name = "f_ngaysinhta"
        Me.f_ngaysinhta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinhta.SizeF = New System.Drawing.SizeF(359.4584!, 25.08334!)
        Me.f_ngaysinhta.StylePriority.UseFont = False
        Me.f_ngaysinhta.StylePriority.UseTextAlignment = False
        Me.f_ngaysinhta.Text = "December, 02, 2012"
        Me.f_ngaysinhta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hotenta
        '
        Me.f_hotenta.Font = New System.Drawing.Font("Lucida Calligraphy", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenta.LocationFloat = New DevExpress.Utils.PointFloat(62.37836!, 280.9583!)
        Me.f_hotenta.Name = "f_hotenta"
        Me.f_hotenta.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenta.SizeF = New System.Drawing.SizeF(383.2675!, 25.08331!)
        Me.f_hotenta.StylePriority.UseFont = False
        Me.f_hotenta.StylePriority.UsePadding = False
        Me.f_hotenta.StylePriority.UseTextAlignment = False
        Me.f_hotenta.Text = "TRẦN THỊ MAI"
        Me.f_hotenta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(492.9585!, 3.178914E-05!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(2.083313!, 643.4165!)
        '
        'XrLabel2
        '
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(559.834!, 3.178914E-05!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(439.166!, 35.50001!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "CỘNG HÒA XÃ HỘI CHỦ NGHĨA VIỆT NAM"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(590.2927!, 115.9167!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(410.2906!, 33.5!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "cấp"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel6
        '
        Me.XrLabel6.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(590.2927!, 149.9167!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(410.2906!, 36.49997!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "BẰNG CỬ NHÂN"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_tentruong
        '
        Me.f_tentruong.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruong.LocationFloat = New DevExpress.Utils.PointFloat(591.9592!, 75.99999!)
        Me.f_tentruong.Name = "f_tentruong"
        Me.f_tentruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruong.SizeF = New System.Drawing.SizeF(409.0407!, 25.08332!)
        Me.f_tentruong.StylePriority.UseFont = False
        Me.f_tentruong.StylePriority.UseTextAlignment = False
        Me.f_tentruong.Text = "TRƯỜNG CAO ĐẲNG MẪU"
        Me.f_tentruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_tentruong.Visible = False
        '
        'f_hieutruong
        '
        Me.f_hieutruong.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hieutruong.LocationFloat = New DevExpress.Utils.PointFloat(645.605!, 45.91668!)
        Me.f_hieutruong.Name = "f_hieutruong"
        Me.f_hieutruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruong.SizeF = New System.Drawing.SizeF(299.6662!, 25.08332!)
        Me.f_hieutruong.StylePriority.UseFont = False
        Me.f_hieutruong.StylePriority.UseTextAlignment = False
        Me.f_hieutruong.Text = "HIỆU TRƯỞNG"
        Me.f_hieutruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_hieutruong.Visible = False
        '
        'So_hieu
        '
        Me.So_hieu.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.So_hieu.LocationFloat = New DevExpress.Utils.PointFloat(117.4583!, 591.7502!)
        Me.So_hieu.Name = "So_hieu"
        Me.So_hieu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_hieu.SizeF = New System.Drawing.SizeF(182.0833!, 25.08337!)
        Me.So_hieu.StylePriority.UseFont = False
        Me.So_hieu.StylePriority.UseTextAlignment = False
        Me.So_hieu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_sovaosota
        '
        Me.f_sovaosota.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_sovaosota.LocationFloat = New DevExpress.Utils.PointFloat(144.5417!, 617.2917!)
        Me.f_sovaosota.Name = "f_sovaosota"
        Me.f_sovaosota.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaosota.SizeF = New System.Drawing.SizeF(168.5416!, 25.08331!)
        Me.f_sovaosota.StylePriority.UseFont = False
        Me.f_sovaosota.StylePriority.UseTextAlignment = False
        Me.f_sovaosota.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Tieu_de_noi_ky
        '
        Me.Tieu_de_noi_ky.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(733.1271!, 458.9583!)
        Me.Tieu_de_noi_ky.Name = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky.SizeF = New System.Drawing.SizeF(88.12439!, 25.08334!)
        Me.Tieu_de_noi_ky.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky.Text = "Hà Nội"
        Me.Tieu_de_noi_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_so_bang
        '
        Me.f_so_bang.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_so_bang.LocationFloat = New DevExpress.Utils.PointFloat(660.1883!, 591.7919!)
        Me.f_so_bang.Name = "f_so_bang"
        Me.f_so_bang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_so_bang.SizeF = New System.Drawing.SizeF(316.8745!, 25.08331!)
        Me.f_so_bang.StylePriority.UseFont = False
        Me.f_so_bang.StylePriority.UseTextAlignment = False
        Me.f_so_bang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_sovaoso
        '
        Me.f_sovaoso.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_sovaoso.LocationFloat = New DevExpress.Utils.PointFloat(738.1883!, 617.8749!)
        Me.f_sovaoso.Name = "f_sovaoso"
        Me.f_sovaoso.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaoso.SizeF = New System.Drawing.SizeF(231.0417!, 25.08331!)
        Me.f_sovaoso.StylePriority.UseFont = False
        Me.f_sovaoso.StylePriority.UseTextAlignment = False
        Me.f_sovaoso.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 65.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageBreak1})
        Me.BottomMargin.HeightF = 23.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'rpt_InBangTotNghiep2
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(78, 71, 65, 23)
        Me.PageHeight = 827
        Me.PageWidth = 1169
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "10.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hedtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploaita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinhta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hedt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenvn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaosota As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_hieu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaoso As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_so_bang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel20 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_namtotnghiep As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel22 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_namtotnghiepta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel24 As DevExpress.XtraReports.UI.XRLabel
End Class
