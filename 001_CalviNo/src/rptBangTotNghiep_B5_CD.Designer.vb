<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptBangTotNghiep_B5_CD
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
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.f_tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.f_hedtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploai = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaoso = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hedt = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.f_Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinhta = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdtta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_tentruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruong = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_ngaysinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_phai = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_sovaosota = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_xeploaita = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang_en = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_nganhdt = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenvn = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hotenta = New DevExpress.XtraReports.UI.XRLabel()
        Me.f_hieutruongta = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 12.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_tieu_de_chuc_danh3
        '
        Me.f_tieu_de_chuc_danh3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tieu_de_chuc_danh3")})
        Me.f_tieu_de_chuc_danh3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_tieu_de_chuc_danh3.LocationFloat = New DevExpress.Utils.PointFloat(708.8189!, 543.2083!)
        Me.f_tieu_de_chuc_danh3.Name = "f_tieu_de_chuc_danh3"
        Me.f_tieu_de_chuc_danh3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tieu_de_chuc_danh3.SizeF = New System.Drawing.SizeF(274.5561!, 25.0!)
        Me.f_tieu_de_chuc_danh3.StylePriority.UseFont = False
        Me.f_tieu_de_chuc_danh3.StylePriority.UseTextAlignment = False
        Me.f_tieu_de_chuc_danh3.Text = "PHÓ HIỆU TRƯỞNG"
        Me.f_tieu_de_chuc_danh3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.f_tieu_de_chuc_danh3.Visible = False
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 681.0!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'f_hedtta
        '
        Me.f_hedtta.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ten_he_en")})
        Me.f_hedtta.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hedtta.LocationFloat = New DevExpress.Utils.PointFloat(192.0884!, 428.4166!)
        Me.f_hedtta.Name = "f_hedtta"
        Me.f_hedtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedtta.SizeF = New System.Drawing.SizeF(244.58!, 25.0!)
        Me.f_hedtta.StylePriority.UseFont = False
        Me.f_hedtta.StylePriority.UseTextAlignment = False
        Me.f_hedtta.Text = "Full-time"
        Me.f_hedtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_xeploai
        '
        Me.f_xeploai.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Xep_hang")})
        Me.f_xeploai.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_xeploai.LocationFloat = New DevExpress.Utils.PointFloat(740.4813!, 396.8125!)
        Me.f_xeploai.Name = "f_xeploai"
        Me.f_xeploai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploai.SizeF = New System.Drawing.SizeF(188.8109!, 25.0!)
        Me.f_xeploai.StylePriority.UseFont = False
        Me.f_xeploai.StylePriority.UseTextAlignment = False
        Me.f_xeploai.Text = "Giỏi"
        Me.f_xeploai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_sovaoso
        '
        Me.f_sovaoso.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "So_vao_so")})
        Me.f_sovaoso.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.f_sovaoso.LocationFloat = New DevExpress.Utils.PointFloat(698.9439!, 642.9167!)
        Me.f_sovaoso.Name = "f_sovaoso"
        Me.f_sovaoso.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaoso.SizeF = New System.Drawing.SizeF(181.0417!, 25.08331!)
        Me.f_sovaoso.StylePriority.UseFont = False
        Me.f_sovaoso.StylePriority.UseTextAlignment = False
        Me.f_sovaoso.Text = "444/b233- 14"
        Me.f_sovaoso.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft
        '
        'f_hedt
        '
        Me.f_hedt.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hedt.LocationFloat = New DevExpress.Utils.PointFloat(741.788!, 427.4166!)
        Me.f_hedt.Name = "f_hedt"
        Me.f_hedt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hedt.SizeF = New System.Drawing.SizeF(188.8108!, 25.0!)
        Me.f_hedt.StylePriority.UseFont = False
        Me.f_hedt.StylePriority.UseTextAlignment = False
        Me.f_hedt.Text = "Chính quy"
        Me.f_hedt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_tentruong
        '
        Me.f_tentruong.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tentruong")})
        Me.f_tentruong.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_tentruong.LocationFloat = New DevExpress.Utils.PointFloat(563.8517!, 107.0833!)
        Me.f_tentruong.Name = "f_tentruong"
        Me.f_tentruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruong.SizeF = New System.Drawing.SizeF(408.8545!, 25.08328!)
        Me.f_tentruong.StylePriority.UseFont = False
        Me.f_tentruong.StylePriority.UseTextAlignment = False
        Me.f_tentruong.Text = "EXAMPLE UNIVERSITY"
        Me.f_tentruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.f_tieu_de_chuc_danh3, Me.f_tieu_de_nguoi_ky4, Me.Thang_en, Me.Nam_en, Me.Tieu_de_noi_ky_en, Me.Ngay_en, Me.f_phai, Me.Nam, Me.Thang, Me.Ngay, Me.f_hieutruongta, Me.f_tentruongta, Me.f_nganhdt, Me.f_hedt, Me.f_xeploai, Me.f_Tieu_de_chuc_danh4, Me.f_ngaysinh, Me.f_hotenvn, Me.f_hedtta, Me.f_xeploaita, Me.f_nganhdtta, Me.f_ngaysinhta, Me.f_hotenta, Me.f_hieutruong, Me.f_sovaosota, Me.Tieu_de_noi_ky, Me.f_sovaoso, Me.XrPageBreak1, Me.f_tentruong})
        Me.Detail.HeightF = 707.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'f_Tieu_de_chuc_danh4
        '
        Me.f_Tieu_de_chuc_danh4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tieu_de_chuc_danh4")})
        Me.f_Tieu_de_chuc_danh4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_Tieu_de_chuc_danh4.LocationFloat = New DevExpress.Utils.PointFloat(708.8189!, 518.2083!)
        Me.f_Tieu_de_chuc_danh4.Name = "f_Tieu_de_chuc_danh4"
        Me.f_Tieu_de_chuc_danh4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_Tieu_de_chuc_danh4.SizeF = New System.Drawing.SizeF(274.5561!, 25.0!)
        Me.f_Tieu_de_chuc_danh4.StylePriority.UseFont = False
        Me.f_Tieu_de_chuc_danh4.StylePriority.UseTextAlignment = False
        Me.f_Tieu_de_chuc_danh4.Text = "KT. HIỆU TRƯỞNG"
        Me.f_Tieu_de_chuc_danh4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_ngaysinhta
        '
        Me.f_ngaysinhta.CanShrink = True
        Me.f_ngaysinhta.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ngay_sinh_En")})
        Me.f_ngaysinhta.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_ngaysinhta.LocationFloat = New DevExpress.Utils.PointFloat(147.7466!, 366.1041!)
        Me.f_ngaysinhta.Name = "f_ngaysinhta"
        Me.f_ngaysinhta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinhta.SizeF = New System.Drawing.SizeF(310.875!, 25.0!)
        Me.f_ngaysinhta.StylePriority.UseFont = False
        Me.f_ngaysinhta.StylePriority.UseTextAlignment = False
        Me.f_ngaysinhta.Text = "December, 02, 2012"
        Me.f_ngaysinhta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ngay_en
        '
        Me.Ngay_en.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ngay_en")})
        Me.Ngay_en.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Ngay_en.LocationFloat = New DevExpress.Utils.PointFloat(258.6543!, 483.7083!)
        Me.Ngay_en.Name = "Ngay_en"
        Me.Ngay_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay_en.SizeF = New System.Drawing.SizeF(26.60037!, 28.0!)
        Me.Ngay_en.StylePriority.UseFont = False
        Me.Ngay_en.StylePriority.UseTextAlignment = False
        Me.Ngay_en.Text = "18"
        Me.Ngay_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'f_nganhdtta
        '
        Me.f_nganhdtta.BorderWidth = 1.0!
        Me.f_nganhdtta.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ten_nganh_En_hoa")})
        Me.f_nganhdtta.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_nganhdtta.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 241.75!)
        Me.f_nganhdtta.Name = "f_nganhdtta"
        Me.f_nganhdtta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdtta.SizeF = New System.Drawing.SizeF(458.7071!, 36.49998!)
        Me.f_nganhdtta.StylePriority.UseBorderWidth = False
        Me.f_nganhdtta.StylePriority.UseFont = False
        Me.f_nganhdtta.StylePriority.UseTextAlignment = False
        Me.f_nganhdtta.Text = "INFOMATION TECHNOLOGY"
        Me.f_nganhdtta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_tieu_de_nguoi_ky4
        '
        Me.f_tieu_de_nguoi_ky4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tieu_de_nguoi_ky4")})
        Me.f_tieu_de_nguoi_ky4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.f_tieu_de_nguoi_ky4.LocationFloat = New DevExpress.Utils.PointFloat(708.8189!, 617.1251!)
        Me.f_tieu_de_nguoi_ky4.Name = "f_tieu_de_nguoi_ky4"
        Me.f_tieu_de_nguoi_ky4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tieu_de_nguoi_ky4.SizeF = New System.Drawing.SizeF(274.5561!, 25.0!)
        Me.f_tieu_de_nguoi_ky4.StylePriority.UseFont = False
        Me.f_tieu_de_nguoi_ky4.StylePriority.UseTextAlignment = False
        Me.f_tieu_de_nguoi_ky4.Text = "TS. LÊ MINH KHOA"
        Me.f_tieu_de_nguoi_ky4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_noi_ky
        '
        Me.Tieu_de_noi_ky.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tieu_de_noi_ky")})
        Me.Tieu_de_noi_ky.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(620.1543!, 481.7083!)
        Me.Tieu_de_noi_ky.Name = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky.SizeF = New System.Drawing.SizeF(128.7494!, 28.0!)
        Me.Tieu_de_noi_ky.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky.Text = "Bình Định"
        Me.Tieu_de_noi_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'Nam
        '
        Me.Nam.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Nam")})
        Me.Nam.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Nam.LocationFloat = New DevExpress.Utils.PointFloat(925.8133!, 481.7083!)
        Me.Nam.Name = "Nam"
        Me.Nam.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam.SizeF = New System.Drawing.SizeF(51.77002!, 28.0!)
        Me.Nam.StylePriority.UseFont = False
        Me.Nam.StylePriority.UseTextAlignment = False
        Me.Nam.Text = "2016"
        Me.Nam.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'Nam_en
        '
        Me.Nam_en.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Nam_en")})
        Me.Nam_en.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Nam_en.LocationFloat = New DevExpress.Utils.PointFloat(378.8032!, 483.7083!)
        Me.Nam_en.Name = "Nam_en"
        Me.Nam_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam_en.SizeF = New System.Drawing.SizeF(44.44812!, 28.0!)
        Me.Nam_en.StylePriority.UseFont = False
        Me.Nam_en.StylePriority.UseTextAlignment = False
        Me.Nam_en.Text = "2016"
        Me.Nam_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Thang
        '
        Me.Thang.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Thang")})
        Me.Thang.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Thang.LocationFloat = New DevExpress.Utils.PointFloat(857.875!, 481.7083!)
        Me.Thang.Name = "Thang"
        Me.Thang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang.SizeF = New System.Drawing.SizeF(34.54108!, 28.0!)
        Me.Thang.StylePriority.UseFont = False
        Me.Thang.StylePriority.UseTextAlignment = False
        Me.Thang.Text = "05"
        Me.Thang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'f_tentruongta
        '
        Me.f_tentruongta.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tentruongta")})
        Me.f_tentruongta.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_tentruongta.LocationFloat = New DevExpress.Utils.PointFloat(23.59552!, 107.0833!)
        Me.f_tentruongta.Name = "f_tentruongta"
        Me.f_tentruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_tentruongta.SizeF = New System.Drawing.SizeF(388.5772!, 25.08332!)
        Me.f_tentruongta.StylePriority.UseFont = False
        Me.f_tentruongta.StylePriority.UseTextAlignment = False
        Me.f_tentruongta.Text = "SAMPLE UNIVERSITY"
        Me.f_tentruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hieutruong
        '
        Me.f_hieutruong.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_hieutruong.LocationFloat = New DevExpress.Utils.PointFloat(575.8517!, 77.0!)
        Me.f_hieutruong.Name = "f_hieutruong"
        Me.f_hieutruong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruong.SizeF = New System.Drawing.SizeF(384.8545!, 25.08332!)
        Me.f_hieutruong.StylePriority.UseFont = False
        Me.f_hieutruong.StylePriority.UseTextAlignment = False
        Me.f_hieutruong.Text = "HIỆU TRƯỞNG"
        Me.f_hieutruong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_ngaysinh
        '
        Me.f_ngaysinh.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ngay_sinh_bang")})
        Me.f_ngaysinh.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_ngaysinh.LocationFloat = New DevExpress.Utils.PointFloat(680.196!, 365.1041!)
        Me.f_ngaysinh.Name = "f_ngaysinh"
        Me.f_ngaysinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_ngaysinh.SizeF = New System.Drawing.SizeF(249.0962!, 25.0!)
        Me.f_ngaysinh.StylePriority.UseFont = False
        Me.f_ngaysinh.StylePriority.UseTextAlignment = False
        Me.f_ngaysinh.Text = "02/ 03/ 1989"
        Me.f_ngaysinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'f_phai
        '
        Me.f_phai.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Gioi_tinh")})
        Me.f_phai.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_phai.LocationFloat = New DevExpress.Utils.PointFloat(916.8575!, 327.8958!)
        Me.f_phai.Name = "f_phai"
        Me.f_phai.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_phai.SizeF = New System.Drawing.SizeF(43.14246!, 33.20831!)
        Me.f_phai.StylePriority.UseFont = False
        Me.f_phai.StylePriority.UsePadding = False
        Me.f_phai.StylePriority.UseTextAlignment = False
        Me.f_phai.Text = "Nam"
        Me.f_phai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'Tieu_de_noi_ky_en
        '
        Me.Tieu_de_noi_ky_en.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Tieu_de_noi_ky_en")})
        Me.Tieu_de_noi_ky_en.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Tieu_de_noi_ky_en.LocationFloat = New DevExpress.Utils.PointFloat(152.3178!, 483.7083!)
        Me.Tieu_de_noi_ky_en.Name = "Tieu_de_noi_ky_en"
        Me.Tieu_de_noi_ky_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 5, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky_en.SizeF = New System.Drawing.SizeF(106.3365!, 28.0!)
        Me.Tieu_de_noi_ky_en.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky_en.StylePriority.UsePadding = False
        Me.Tieu_de_noi_ky_en.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky_en.Text = "Haoi"
        Me.Tieu_de_noi_ky_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'f_sovaosota
        '
        Me.f_sovaosota.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "So_vao_so")})
        Me.f_sovaosota.Font = New System.Drawing.Font("Times New Roman", 13.0!)
        Me.f_sovaosota.LocationFloat = New DevExpress.Utils.PointFloat(84.1127!, 642.9167!)
        Me.f_sovaosota.Name = "f_sovaosota"
        Me.f_sovaosota.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_sovaosota.SizeF = New System.Drawing.SizeF(168.5416!, 25.08331!)
        Me.f_sovaosota.StylePriority.UseFont = False
        Me.f_sovaosota.StylePriority.UseTextAlignment = False
        Me.f_sovaosota.Text = "444/b233- 14"
        Me.f_sovaosota.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft
        '
        'f_xeploaita
        '
        Me.f_xeploaita.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Xep_hang_En")})
        Me.f_xeploaita.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_xeploaita.LocationFloat = New DevExpress.Utils.PointFloat(206.9337!, 397.8125!)
        Me.f_xeploaita.Name = "f_xeploaita"
        Me.f_xeploaita.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_xeploaita.SizeF = New System.Drawing.SizeF(232.08!, 25.0!)
        Me.f_xeploaita.StylePriority.UseFont = False
        Me.f_xeploaita.StylePriority.UseTextAlignment = False
        Me.f_xeploaita.Text = "Good"
        Me.f_xeploaita.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Thang_en
        '
        Me.Thang_en.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Thang_en")})
        Me.Thang_en.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Thang_en.LocationFloat = New DevExpress.Utils.PointFloat(285.2547!, 483.7083!)
        Me.Thang_en.Name = "Thang_en"
        Me.Thang_en.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang_en.SizeF = New System.Drawing.SizeF(92.54855!, 28.0!)
        Me.Thang_en.StylePriority.UseFont = False
        Me.Thang_en.StylePriority.UseTextAlignment = False
        Me.Thang_en.Text = "May"
        Me.Thang_en.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Ngay
        '
        Me.Ngay.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ngay")})
        Me.Ngay.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.Ngay.LocationFloat = New DevExpress.Utils.PointFloat(781.875!, 481.7083!)
        Me.Ngay.Name = "Ngay"
        Me.Ngay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay.SizeF = New System.Drawing.SizeF(34.54108!, 28.0!)
        Me.Ngay.StylePriority.UseFont = False
        Me.Ngay.StylePriority.UseTextAlignment = False
        Me.Ngay.Text = "18"
        Me.Ngay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'f_nganhdt
        '
        Me.f_nganhdt.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ten_nganh_hoa")})
        Me.f_nganhdt.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_nganhdt.LocationFloat = New DevExpress.Utils.PointFloat(560.6849!, 241.75!)
        Me.f_nganhdt.Name = "f_nganhdt"
        Me.f_nganhdt.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_nganhdt.SizeF = New System.Drawing.SizeF(414.0212!, 36.49998!)
        Me.f_nganhdt.StylePriority.UseFont = False
        Me.f_nganhdt.StylePriority.UseTextAlignment = False
        Me.f_nganhdt.Text = "CÔNG NGHỆ THÔNG TIN"
        Me.f_nganhdt.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hotenvn
        '
        Me.f_hotenvn.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ho_ten_vn")})
        Me.f_hotenvn.Font = New System.Drawing.Font("Times New Roman", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenvn.LocationFloat = New DevExpress.Utils.PointFloat(575.2521!, 328.8958!)
        Me.f_hotenvn.Name = "f_hotenvn"
        Me.f_hotenvn.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenvn.SizeF = New System.Drawing.SizeF(311.1024!, 33.20831!)
        Me.f_hotenvn.StylePriority.UseFont = False
        Me.f_hotenvn.StylePriority.UsePadding = False
        Me.f_hotenvn.StylePriority.UseTextAlignment = False
        Me.f_hotenvn.Text = "TRẦN THỊ HOA"
        Me.f_hotenvn.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hotenta
        '
        Me.f_hotenta.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ho_ten_En")})
        Me.f_hotenta.Font = New System.Drawing.Font("Times New Roman", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hotenta.LocationFloat = New DevExpress.Utils.PointFloat(63.7049!, 329.75!)
        Me.f_hotenta.Name = "f_hotenta"
        Me.f_hotenta.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 2, 0, 0, 100.0!)
        Me.f_hotenta.SizeF = New System.Drawing.SizeF(405.0022!, 33.49997!)
        Me.f_hotenta.StylePriority.UseFont = False
        Me.f_hotenta.StylePriority.UsePadding = False
        Me.f_hotenta.StylePriority.UseTextAlignment = False
        Me.f_hotenta.Text = "Ms TRAN THI HOA"
        Me.f_hotenta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'f_hieutruongta
        '
        Me.f_hieutruongta.Font = New System.Drawing.Font("Times New Roman", 14.0!)
        Me.f_hieutruongta.LocationFloat = New DevExpress.Utils.PointFloat(46.90492!, 77.0!)
        Me.f_hieutruongta.Name = "f_hieutruongta"
        Me.f_hieutruongta.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.f_hieutruongta.SizeF = New System.Drawing.SizeF(341.9584!, 25.08332!)
        Me.f_hieutruongta.StylePriority.UseFont = False
        Me.f_hieutruongta.StylePriority.UseTextAlignment = False
        Me.f_hieutruongta.Text = "THE RECTOR OF"
        Me.f_hieutruongta.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 121.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'rptBangTotNghiep_B5_CD
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(30, 78, 121, 12)
        Me.PageHeight = 827
        Me.PageWidth = 1169
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Version = "10.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents f_tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents f_hedtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaoso As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hedt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents f_tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_en As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_tentruongta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenvn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploaita As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdtta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinhta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenta As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaosota As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
End Class
