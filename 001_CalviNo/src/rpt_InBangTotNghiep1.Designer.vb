<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt_InBangTotNghiep1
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
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.f_namtienganh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_phaita = New DevExpress.XtraReports.UI.XRLabel()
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
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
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
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.f_namtienganh, Me.XrLabel8, Me.f_phaita, Me.f_namtotnghiepta, Me.XrLabel24, Me.f_namtotnghiep, Me.XrLabel22, Me.XrLabel21, Me.XrLabel20, Me.XrLabel19, Me.XrLabel18, Me.XrLabel17, Me.XrLabel16, Me.XrLabel14, Me.XrLabel13, Me.XrLabel12, Me.XrLabel11, Me.XrLabel9, Me.XrLabel7, Me.Nam, Me.Thang, Me.Ngay, Me.f_hieutruongta, Me.f_tentruongta, Me.XrLabel4, Me.XrLabel1, Me.XrLabel3, Me.f_nganhdt, Me.f_hedt, Me.f_xeploai, Me.f_phai, Me.f_ngaysinh, Me.f_hotenvn, Me.f_hedtta, Me.f_xeploaita, Me.f_nganhdtta, Me.f_ngaysinhta, Me.f_hotenta, Me.XrLine1, Me.XrLabel2, Me.XrLabel5, Me.XrLabel6, Me.f_tentruong, Me.f_hieutruong, Me.So_hieu, Me.f_sovaosota, Me.Tieu_de_noi_ky, Me.f_so_bang, Me.f_sovaoso})
        Me.Detail.HeightF = 721.1249!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_namtienganh
        '
        Me.f_namtienganh.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.f_namtienganh.LocationFloat = New DevExpress.Utils.PointFloat(351.5913!, 516.25!)
        Me.f_namtienganh.Name = "f_namtienganh"
        Me.f_namtienganh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_namtienganh.SizeF = New System.Drawing.SizeF(210.5828!, 25.08325!)
        Me.f_namtienganh.StylePriority.UseFont = False
        Me.f_namtienganh.StylePriority.UseTextAlignment = False
        Me.f_namtienganh.Text = "12 July 2013"
        Me.f_namtienganh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(263.4669!, 516.25!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(88.12439!, 25.08334!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "Hà Nội"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_phaita
        '
        Me.f_phaita.Font = New System.Drawing.Font("Lucida Calligraphy", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_phaita.LocationFloat = New DevExpress.Utils.PointFloat(103.6109!, 340.3333!)
        Me.f_phaita.Name = "f_phaita"
        Me.f_phaita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_phaita.SizeF = New System.Drawing.SizeF(63.02118!, 25.08331!)
        Me.f_phaita.StylePriority.UseFont = False
        Me.f_phaita.StylePriority.UseTextAlignment = False
        Me.f_phaita.Text = "MR"
        Me.f_phaita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_namtotnghiepta
        '
        Me.f_namtotnghiepta.BorderWidth = 1.0!
        Me.f_namtotnghiepta.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_namtotnghiepta.LocationFloat = New DevExpress.Utils.PointFloat(233.0799!, 414.0833!)
        Me.f_namtotnghiepta.Name = "f_namtotnghiepta"
        Me.f_namtotnghiepta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_namtotnghiepta.SizeF = New System.Drawing.SizeF(282.1702!, 25.08328!)
        Me.f_namtotnghiepta.StylePriority.UseBorderWidth = False
        Me.f_namtotnghiepta.StylePriority.UseFont = False
        Me.f_namtotnghiepta.StylePriority.UseTextAlignment = False
        Me.f_namtotnghiepta.Text = "2013"
        Me.f_namtotnghiepta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel24
        '
        Me.XrLabel24.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel24.LocationFloat = New DevExpress.Utils.PointFloat(0.430584!, 414.0833!)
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
        Me.f_namtotnghiep.LocationFloat = New DevExpress.Utils.PointFloat(830.321!, 414.0833!)
        Me.f_namtotnghiep.Name = "f_namtotnghiep"
        Me.f_namtotnghiep.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_namtotnghiep.SizeF = New System.Drawing.SizeF(226.5399!, 25.08331!)
        Me.f_namtotnghiep.StylePriority.UseFont = False
        Me.f_namtotnghiep.StylePriority.UseTextAlignment = False
        Me.f_namtotnghiep.Text = "2013"
        Me.f_namtotnghiep.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel22
        '
        Me.XrLabel22.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel22.LocationFloat = New DevExpress.Utils.PointFloat(637.7518!, 414.0834!)
        Me.XrLabel22.Name = "XrLabel22"
        Me.XrLabel22.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel22.SizeF = New System.Drawing.SizeF(148.8744!, 25.08334!)
        Me.XrLabel22.StylePriority.UseFont = False
        Me.XrLabel22.StylePriority.UsePadding = False
        Me.XrLabel22.StylePriority.UseTextAlignment = False
        Me.XrLabel22.Text = "Năm tốt nghiệp:"
        Me.XrLabel22.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel21
        '
        Me.XrLabel21.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel21.LocationFloat = New DevExpress.Utils.PointFloat(637.7518!, 696.0416!)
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
        Me.XrLabel20.LocationFloat = New DevExpress.Utils.PointFloat(638.7306!, 669.8752!)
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
        Me.XrLabel19.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 696.0416!)
        Me.XrLabel19.Name = "XrLabel19"
        Me.XrLabel19.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel19.SizeF = New System.Drawing.SizeF(73.83668!, 25.08325!)
        Me.XrLabel19.StylePriority.UseFont = False
        Me.XrLabel19.StylePriority.UsePadding = False
        Me.XrLabel19.StylePriority.UseTextAlignment = False
        Me.XrLabel19.Text = "Reg No:"
        Me.XrLabel19.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel18
        '
        Me.XrLabel18.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel18.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 599.0419!)
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel18.SizeF = New System.Drawing.SizeF(117.4583!, 25.08328!)
        Me.XrLabel18.StylePriority.UseFont = False
        Me.XrLabel18.StylePriority.UsePadding = False
        Me.XrLabel18.StylePriority.UseTextAlignment = False
        Me.XrLabel18.Text = "Serial number:"
        Me.XrLabel18.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrLabel18.Visible = False
        '
        'XrLabel17
        '
        Me.XrLabel17.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel17.LocationFloat = New DevExpress.Utils.PointFloat(0.430584!, 476.6249!)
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
        Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(0.430584!, 445.2916!)
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel16.SizeF = New System.Drawing.SizeF(164.3334!, 25.08328!)
        Me.XrLabel16.StylePriority.UseFont = False
        Me.XrLabel16.StylePriority.UsePadding = False
        Me.XrLabel16.StylePriority.UseTextAlignment = False
        Me.XrLabel16.Text = "Degree classification:"
        Me.XrLabel16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel14
        '
        Me.XrLabel14.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(0.430584!, 378.0!)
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
        Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 340.3333!)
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
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(637.7518!, 476.625!)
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
        Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(637.7518!, 445.2917!)
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(148.8744!, 25.08331!)
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UsePadding = False
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        Me.XrLabel11.Text = "Xếp loại tốt nghiệp:"
        Me.XrLabel11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel9
        '
        Me.XrLabel9.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(637.7518!, 378.0!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(97.8327!, 25.08331!)
        Me.XrLabel9.StylePriority.UseFont = False
        Me.XrLabel9.StylePriority.UsePadding = False
        Me.XrLabel9.StylePriority.UseTextAlignment = False
        Me.XrLabel9.Text = "Ngày sinh:"
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel7
        '
        Me.XrLabel7.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(637.3488!, 340.3333!)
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
        Me.Nam.LocationFloat = New DevExpress.Utils.PointFloat(1039.271!, 516.2499!)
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
        Me.Thang.LocationFloat = New DevExpress.Utils.PointFloat(967.2297!, 516.2499!)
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
        Me.Ngay.LocationFloat = New DevExpress.Utils.PointFloat(908.7302!, 516.2499!)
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
        Me.f_hieutruongta.LocationFloat = New DevExpress.Utils.PointFloat(84.78476!, 45.91668!)
        Me.f_hieutruongta.Name = "f_hieutruongta"
        Me.f_hieutruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruongta.SizeF = New System.Drawing.SizeF(341.9584!, 25.08332!)
        Me.f_hieutruongta.StylePriority.UseFont = False
        Me.f_hieutruongta.StylePriority.UseTextAlignment = False
        Me.f_hieutruongta.Text = "RECTOR"
        Me.f_hieutruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_tentruongta
        '
        Me.f_tentruongta.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruongta.LocationFloat = New DevExpress.Utils.PointFloat(79.57642!, 88.5!)
        Me.f_tentruongta.Name = "f_tentruongta"
        Me.f_tentruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruongta.SizeF = New System.Drawing.SizeF(352.3751!, 25.08331!)
        Me.f_tentruongta.StylePriority.UseFont = False
        Me.f_tentruongta.StylePriority.UseTextAlignment = False
        Me.f_tentruongta.Text = "NORTHFIELD INSTITUTE OF TECHNOLOGY"
        Me.f_tentruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(37.94117!, 184.6667!)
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
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(47.72226!, 3.178914E-05!)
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
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(37.94117!, 147.1667!)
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
        Me.f_nganhdt.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_nganhdt.LocationFloat = New DevExpress.Utils.PointFloat(678.7307!, 235.9166!)
        Me.f_nganhdt.Name = "f_nganhdt"
        Me.f_nganhdt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdt.SizeF = New System.Drawing.SizeF(378.8317!, 36.49997!)
        Me.f_nganhdt.StylePriority.UseFont = False
        Me.f_nganhdt.StylePriority.UseTextAlignment = False
        Me.f_nganhdt.Text = "Công nghệ kỹ thuật điện tử viễn thông"
        Me.f_nganhdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hedt
        '
        Me.f_hedt.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_hedt.LocationFloat = New DevExpress.Utils.PointFloat(830.321!, 476.6249!)
        Me.f_hedt.Name = "f_hedt"
        Me.f_hedt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedt.SizeF = New System.Drawing.SizeF(227.165!, 25.08334!)
        Me.f_hedt.StylePriority.UseFont = False
        Me.f_hedt.StylePriority.UseTextAlignment = False
        Me.f_hedt.Text = "Chính quy"
        Me.f_hedt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploai
        '
        Me.f_xeploai.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_xeploai.LocationFloat = New DevExpress.Utils.PointFloat(830.321!, 445.2917!)
        Me.f_xeploai.Name = "f_xeploai"
        Me.f_xeploai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploai.SizeF = New System.Drawing.SizeF(227.165!, 25.0834!)
        Me.f_xeploai.StylePriority.UseFont = False
        Me.f_xeploai.StylePriority.UseTextAlignment = False
        Me.f_xeploai.Text = "Giỏi"
        Me.f_xeploai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_phai
        '
        Me.f_phai.Font = New System.Drawing.Font("Lucida Calligraphy", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_phai.LocationFloat = New DevExpress.Utils.PointFloat(706.543!, 340.3333!)
        Me.f_phai.Name = "f_phai"
        Me.f_phai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_phai.SizeF = New System.Drawing.SizeF(63.02118!, 25.08331!)
        Me.f_phai.StylePriority.UseFont = False
        Me.f_phai.StylePriority.UseTextAlignment = False
        Me.f_phai.Text = "ÔNG"
        Me.f_phai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_ngaysinh
        '
        Me.f_ngaysinh.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_ngaysinh.LocationFloat = New DevExpress.Utils.PointFloat(793.2793!, 378.0!)
        Me.f_ngaysinh.Name = "f_ngaysinh"
        Me.f_ngaysinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinh.SizeF = New System.Drawing.SizeF(264.2068!, 25.08334!)
        Me.f_ngaysinh.StylePriority.UseFont = False
        Me.f_ngaysinh.StylePriority.UseTextAlignment = False
        Me.f_ngaysinh.Text = "02/ 03/ 1989"
        Me.f_ngaysinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hotenvn
        '
        Me.f_hotenvn.Font = New System.Drawing.Font("Lucida Calligraphy", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_hotenvn.LocationFloat = New DevExpress.Utils.PointFloat(769.5642!, 340.3333!)
        Me.f_hotenvn.Name = "f_hotenvn"
        Me.f_hotenvn.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenvn.SizeF = New System.Drawing.SizeF(286.8937!, 25.08334!)
        Me.f_hotenvn.StylePriority.UseFont = False
        Me.f_hotenvn.StylePriority.UsePadding = False
        Me.f_hotenvn.StylePriority.UseTextAlignment = False
        Me.f_hotenvn.Text = "NGUYỄN MINH TUẤN"
        Me.f_hotenvn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hedtta
        '
        Me.f_hedtta.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_hedtta.LocationFloat = New DevExpress.Utils.PointFloat(244.5381!, 476.6249!)
        Me.f_hedtta.Name = "f_hedtta"
        Me.f_hedtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedtta.SizeF = New System.Drawing.SizeF(260.5001!, 25.08334!)
        Me.f_hedtta.StylePriority.UseFont = False
        Me.f_hedtta.StylePriority.UseTextAlignment = False
        Me.f_hedtta.Text = "Regular"
        Me.f_hedtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploaita
        '
        Me.f_xeploaita.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_xeploaita.LocationFloat = New DevExpress.Utils.PointFloat(257.0382!, 445.2916!)
        Me.f_xeploaita.Name = "f_xeploaita"
        Me.f_xeploaita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploaita.SizeF = New System.Drawing.SizeF(248.0!, 25.0834!)
        Me.f_xeploaita.StylePriority.UseFont = False
        Me.f_xeploaita.StylePriority.UseTextAlignment = False
        Me.f_xeploaita.Text = "Good"
        Me.f_xeploaita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_nganhdtta
        '
        Me.f_nganhdtta.BorderWidth = 1.0!
        Me.f_nganhdtta.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_nganhdtta.LocationFloat = New DevExpress.Utils.PointFloat(37.94117!, 235.9166!)
        Me.f_nganhdtta.Name = "f_nganhdtta"
        Me.f_nganhdtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdtta.SizeF = New System.Drawing.SizeF(435.6459!, 36.49997!)
        Me.f_nganhdtta.StylePriority.UseBorderWidth = False
        Me.f_nganhdtta.StylePriority.UseFont = False
        Me.f_nganhdtta.StylePriority.UseTextAlignment = False
        Me.f_nganhdtta.Text = "Electronics Engineering Technology"
        Me.f_nganhdtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_ngaysinhta
        '
        Me.f_ngaysinhta.Font = New System.Drawing.Font("Times New Roman", 13.0!, System.Drawing.FontStyle.Bold)
        Me.f_ngaysinhta.LocationFloat = New DevExpress.Utils.PointFloat(177.8716!, 378.0!)
        Me.f_ngaysinhta.Name = "f_ngaysinhta"
        Me.f_ngaysinhta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinhta.SizeF = New System.Drawing.SizeF(327.1667!, 25.08334!)
        Me.f_ngaysinhta.StylePriority.UseFont = False
        Me.f_ngaysinhta.StylePriority.UseTextAlignment = False
        Me.f_ngaysinhta.Text = "December, 02, 2012"
        Me.f_ngaysinhta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_hotenta
        '
        Me.f_hotenta.Font = New System.Drawing.Font("Lucida Calligraphy", 12.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenta.LocationFloat = New DevExpress.Utils.PointFloat(166.6321!, 340.3333!)
        Me.f_hotenta.Name = "f_hotenta"
        Me.f_hotenta.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenta.SizeF = New System.Drawing.SizeF(306.955!, 25.08331!)
        Me.f_hotenta.StylePriority.UseFont = False
        Me.f_hotenta.StylePriority.UsePadding = False
        Me.f_hotenta.StylePriority.UseTextAlignment = False
        Me.f_hotenta.Text = "NGUYỄN MINH TUẤN"
        Me.f_hotenta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(574.8488!, 0.0!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(2.083313!, 643.4165!)
        '
        'XrLabel2
        '
        Me.XrLabel2.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(664.2928!, 0.0!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(407.7073!, 35.50002!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "CỘNG HÒA XÃ HỘI CHỦ NGHĨA VIỆT NAM"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(678.7307!, 147.1667!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(378.8317!, 33.5!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "cấp"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel6
        '
        Me.XrLabel6.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(678.7307!, 181.1667!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(378.8317!, 36.49997!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "BẰNG KỸ SƯ"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_tentruong
        '
        Me.f_tentruong.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_tentruong.LocationFloat = New DevExpress.Utils.PointFloat(679.3554!, 88.49996!)
        Me.f_tentruong.Name = "f_tentruong"
        Me.f_tentruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruong.SizeF = New System.Drawing.SizeF(377.5819!, 25.08332!)
        Me.f_tentruong.StylePriority.UseFont = False
        Me.f_tentruong.StylePriority.UseTextAlignment = False
        Me.f_tentruong.Text = "VIỆN KỸ THUẬT BẮC SƠN"
        Me.f_tentruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hieutruong
        '
        Me.f_hieutruong.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hieutruong.LocationFloat = New DevExpress.Utils.PointFloat(734.0427!, 45.91665!)
        Me.f_hieutruong.Name = "f_hieutruong"
        Me.f_hieutruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruong.SizeF = New System.Drawing.SizeF(268.2075!, 25.08332!)
        Me.f_hieutruong.StylePriority.UseFont = False
        Me.f_hieutruong.StylePriority.UseTextAlignment = False
        Me.f_hieutruong.Text = "HIỆU TRƯỞNG"
        Me.f_hieutruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'So_hieu
        '
        Me.So_hieu.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.So_hieu.LocationFloat = New DevExpress.Utils.PointFloat(127.4583!, 599.0419!)
        Me.So_hieu.Name = "So_hieu"
        Me.So_hieu.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_hieu.SizeF = New System.Drawing.SizeF(182.0833!, 25.08337!)
        Me.So_hieu.StylePriority.UseFont = False
        Me.So_hieu.StylePriority.UseTextAlignment = False
        Me.So_hieu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.So_hieu.Visible = False
        '
        'f_sovaosota
        '
        Me.f_sovaosota.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_sovaosota.LocationFloat = New DevExpress.Utils.PointFloat(73.83668!, 696.0416!)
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
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(769.5641!, 516.2499!)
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
        Me.f_so_bang.LocationFloat = New DevExpress.Utils.PointFloat(709.605!, 669.8752!)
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
        Me.f_sovaoso.LocationFloat = New DevExpress.Utils.PointFloat(786.6262!, 695.5834!)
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
        Me.TopMargin.HeightF = 75.0!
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
        'rpt_InBangTotNghiep1
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(75, 12, 75, 23)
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
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel20 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_namtotnghiep As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel22 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_namtotnghiepta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel24 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phaita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_hieu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaosota As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_namtienganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
End Class
