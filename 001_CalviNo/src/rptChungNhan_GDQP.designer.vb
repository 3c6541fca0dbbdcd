Partial Class rptChungNhan_GDQP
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

    ' NOTE: The following procedure is required by the Report Designer
    ' It can be modified using the Report Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.label1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Xep_loai = New DevExpress.XtraReports.UI.XRLabel()
        Me.label2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRLabel()
        Me.FormattingRule1 = New DevExpress.XtraReports.UI.FormattingRule()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.Hoi_dong = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.Noi_sinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Thang = New DevExpress.XtraReports.UI.XRLabel()
        Me.label3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.Thang1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay = New DevExpress.XtraReports.UI.XRLabel()
        Me.Ngay1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Nam = New DevExpress.XtraReports.UI.XRLabel()
        Me.nam1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.So_vao_so = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'label1
        '
        Me.label1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "aTieu_de_chuc_danh_4")})
        Me.label1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.label1.LocationFloat = New DevExpress.Utils.PointFloat(359.0835!, 201.5417!)
        Me.label1.Name = "label1"
        Me.label1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.label1.SizeF = New System.Drawing.SizeF(206.4166!, 20.0!)
        Me.label1.StylePriority.UseFont = False
        Me.label1.StylePriority.UseTextAlignment = False
        Me.label1.Text = "KT. HIỆU TRƯỞNG"
        Me.label1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Xep_loai
        '
        Me.Xep_loai.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Xep_hang")})
        Me.Xep_loai.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Xep_loai.LocationFloat = New DevExpress.Utils.PointFloat(82.62507!, 160.8751!)
        Me.Xep_loai.Name = "Xep_loai"
        Me.Xep_loai.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Xep_loai.SizeF = New System.Drawing.SizeF(136.5102!, 20.0!)
        Me.Xep_loai.StylePriority.UseFont = False
        Me.Xep_loai.StylePriority.UseTextAlignment = False
        Me.Xep_loai.Text = "Giỏi"
        Me.Xep_loai.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'label2
        '
        Me.label2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "aTieu_de_chuc_danh_3")})
        Me.label2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.label2.LocationFloat = New DevExpress.Utils.PointFloat(359.0835!, 221.5417!)
        Me.label2.Name = "label2"
        Me.label2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.label2.SizeF = New System.Drawing.SizeF(206.4166!, 20.0!)
        Me.label2.StylePriority.UseFont = False
        Me.label2.StylePriority.UseTextAlignment = False
        Me.label2.Text = "label2"
        Me.label2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Thang2
        '
        Me.Thang2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Thang2.LocationFloat = New DevExpress.Utils.PointFloat(440.6667!, 105.5!)
        Me.Thang2.Name = "Thang2"
        Me.Thang2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang2.SizeF = New System.Drawing.SizeF(26.12466!, 20.0!)
        Me.Thang2.StylePriority.UseFont = False
        Me.Thang2.StylePriority.UseTextAlignment = False
        Me.Thang2.Text = "5"
        Me.Thang2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Thang2.Visible = False
        '
        'Ho_ten
        '
        Me.Ho_ten.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ho_ten")})
        Me.Ho_ten.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Ho_ten.LocationFloat = New DevExpress.Utils.PointFloat(99.4584!, 45.4166!)
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ho_ten.SizeF = New System.Drawing.SizeF(479.625!, 20.0!)
        Me.Ho_ten.StylePriority.UseFont = False
        Me.Ho_ten.StylePriority.UseTextAlignment = False
        Me.Ho_ten.Text = "Nguyễn Thị Lan"
        Me.Ho_ten.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'FormattingRule1
        '
        Me.FormattingRule1.Name = "FormattingRule1"
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'Hoi_dong
        '
        Me.Hoi_dong.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Hoi_dong_thi")})
        Me.Hoi_dong.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Hoi_dong.LocationFloat = New DevExpress.Utils.PointFloat(129.5417!, 132.5417!)
        Me.Hoi_dong.Name = "Hoi_dong"
        Me.Hoi_dong.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Hoi_dong.SizeF = New System.Drawing.SizeF(466.9584!, 20.0!)
        Me.Hoi_dong.StylePriority.UseFont = False
        Me.Hoi_dong.StylePriority.UseTextAlignment = False
        Me.Hoi_dong.Text = "Hội đồng thi HỌC VIỆN MẪU"
        Me.Hoi_dong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Hoi_dong.Visible = False
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 347.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'Noi_sinh
        '
        Me.Noi_sinh.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Noi_sinh")})
        Me.Noi_sinh.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Noi_sinh.LocationFloat = New DevExpress.Utils.PointFloat(404.0835!, 73.4166!)
        Me.Noi_sinh.Name = "Noi_sinh"
        Me.Noi_sinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Noi_sinh.SizeF = New System.Drawing.SizeF(192.4166!, 20.0!)
        Me.Noi_sinh.StylePriority.UseFont = False
        Me.Noi_sinh.StylePriority.UseTextAlignment = False
        Me.Noi_sinh.Text = "Noi_sinh"
        Me.Noi_sinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Thang
        '
        Me.Thang.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Thang.LocationFloat = New DevExpress.Utils.PointFloat(496.3334!, 174.5417!)
        Me.Thang.Name = "Thang"
        Me.Thang.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang.SizeF = New System.Drawing.SizeF(25.16608!, 20.0!)
        Me.Thang.StylePriority.UseFont = False
        Me.Thang.StylePriority.UseTextAlignment = False
        Me.Thang.Text = "05"
        Me.Thang.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'label3
        '
        Me.label3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "aTieu_de_nguoi_ki_3")})
        Me.label3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.label3.LocationFloat = New DevExpress.Utils.PointFloat(359.0835!, 288.6667!)
        Me.label3.Name = "label3"
        Me.label3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.label3.SizeF = New System.Drawing.SizeF(206.4166!, 20.0!)
        Me.label3.StylePriority.UseFont = False
        Me.label3.StylePriority.UseTextAlignment = False
        Me.label3.Text = "label3"
        Me.label3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Tieu_de_noi_ky
        '
        Me.Tieu_de_noi_ky.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Tieu_de_noi_ky.LocationFloat = New DevExpress.Utils.PointFloat(308.0417!, 174.5417!)
        Me.Tieu_de_noi_ky.Name = "Tieu_de_noi_ky"
        Me.Tieu_de_noi_ky.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Tieu_de_noi_ky.SizeF = New System.Drawing.SizeF(88.74185!, 20.0!)
        Me.Tieu_de_noi_ky.StylePriority.UseFont = False
        Me.Tieu_de_noi_ky.StylePriority.UseTextAlignment = False
        Me.Tieu_de_noi_ky.Text = "Bình Định"
        Me.Tieu_de_noi_ky.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Tieu_de_noi_ky.XlsxFormatString = ""
        '
        'Nam2
        '
        Me.Nam2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Nam2.LocationFloat = New DevExpress.Utils.PointFloat(501.4167!, 105.5!)
        Me.Nam2.Name = "Nam2"
        Me.Nam2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam2.SizeF = New System.Drawing.SizeF(52.0!, 20.0!)
        Me.Nam2.StylePriority.UseFont = False
        Me.Nam2.StylePriority.UseTextAlignment = False
        Me.Nam2.Text = "2016"
        Me.Nam2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Nam2.Visible = False
        '
        'Ngay2
        '
        Me.Ngay2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Ngay2.LocationFloat = New DevExpress.Utils.PointFloat(370.6251!, 105.5!)
        Me.Ngay2.Name = "Ngay2"
        Me.Ngay2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay2.SizeF = New System.Drawing.SizeF(24.64514!, 20.0!)
        Me.Ngay2.StylePriority.UseFont = False
        Me.Ngay2.StylePriority.UseTextAlignment = False
        Me.Ngay2.Text = "30"
        Me.Ngay2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Ngay2.Visible = False
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageBreak1})
        Me.BottomMargin.HeightF = 19.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.label3, Me.label2, Me.label1, Me.nam1, Me.Thang2, Me.Ngay2, Me.Thang1, Me.Tieu_de_noi_ky, Me.Thang, Me.Nam2, Me.Ngay, Me.So_vao_so, Me.Hoi_dong, Me.Ngay1, Me.Xep_loai, Me.Noi_sinh, Me.Ngay_sinh, Me.Ho_ten, Me.Nam})
        Me.Detail.HeightF = 310.6667!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'Thang1
        '
        Me.Thang1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Thang1.LocationFloat = New DevExpress.Utils.PointFloat(146.6251!, 105.5!)
        Me.Thang1.Name = "Thang1"
        Me.Thang1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Thang1.SizeF = New System.Drawing.SizeF(25.08315!, 20.0!)
        Me.Thang1.StylePriority.UseFont = False
        Me.Thang1.StylePriority.UseTextAlignment = False
        Me.Thang1.Text = "4"
        Me.Thang1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Thang1.Visible = False
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Ngay_sinh", "{0:dd-MM-yyyy}")})
        Me.Ngay_sinh.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.Ngay_sinh.LocationFloat = New DevExpress.Utils.PointFloat(99.4584!, 75.4166!)
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay_sinh.SizeF = New System.Drawing.SizeF(153.1561!, 20.0!)
        Me.Ngay_sinh.StylePriority.UseFont = False
        Me.Ngay_sinh.StylePriority.UseTextAlignment = False
        XrSummary1.FormatString = "dd/MM/yyyy"
        Me.Ngay_sinh.Summary = XrSummary1
        Me.Ngay_sinh.Text = "15/06/1993"
        Me.Ngay_sinh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Ngay_sinh.XlsxFormatString = ""
        '
        'Ngay
        '
        Me.Ngay.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Ngay.LocationFloat = New DevExpress.Utils.PointFloat(428.6667!, 174.5417!)
        Me.Ngay.Name = "Ngay"
        Me.Ngay.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay.SizeF = New System.Drawing.SizeF(24.12448!, 20.0!)
        Me.Ngay.StylePriority.UseFont = False
        Me.Ngay.StylePriority.UseTextAlignment = False
        Me.Ngay.Text = "30"
        Me.Ngay.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Ngay1
        '
        Me.Ngay1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Ngay1.LocationFloat = New DevExpress.Utils.PointFloat(74.62508!, 105.5!)
        Me.Ngay1.Name = "Ngay1"
        Me.Ngay1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Ngay1.SizeF = New System.Drawing.SizeF(24.04148!, 20.0!)
        Me.Ngay1.StylePriority.UseFont = False
        Me.Ngay1.StylePriority.UseTextAlignment = False
        Me.Ngay1.Text = "30"
        Me.Ngay1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.Ngay1.Visible = False
        '
        'Nam
        '
        Me.Nam.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.Nam.LocationFloat = New DevExpress.Utils.PointFloat(556.3334!, 174.5417!)
        Me.Nam.Name = "Nam"
        Me.Nam.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Nam.SizeF = New System.Drawing.SizeF(54.16675!, 20.0!)
        Me.Nam.StylePriority.UseFont = False
        Me.Nam.StylePriority.UseTextAlignment = False
        Me.Nam.Text = "2016"
        Me.Nam.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'nam1
        '
        Me.nam1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.nam1.LocationFloat = New DevExpress.Utils.PointFloat(207.6251!, 105.5!)
        Me.nam1.Name = "nam1"
        Me.nam1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.nam1.SizeF = New System.Drawing.SizeF(65.07272!, 20.0!)
        Me.nam1.StylePriority.UseFont = False
        Me.nam1.StylePriority.UseTextAlignment = False
        Me.nam1.Text = "2016"
        Me.nam1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.nam1.Visible = False
        '
        'So_vao_so
        '
        Me.So_vao_so.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "So_vao_so")})
        Me.So_vao_so.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic)
        Me.So_vao_so.LocationFloat = New DevExpress.Utils.PointFloat(171.4478!, 290.6667!)
        Me.So_vao_so.Name = "So_vao_so"
        Me.So_vao_so.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.So_vao_so.SizeF = New System.Drawing.SizeF(143.8333!, 20.0!)
        Me.So_vao_so.StylePriority.UseFont = False
        Me.So_vao_so.StylePriority.UseTextAlignment = False
        Me.So_vao_so.Text = "A000158"
        Me.So_vao_so.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'rptChungNhan_GDQP
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.FormattingRuleSheet.AddRange(New DevExpress.XtraReports.UI.FormattingRule() {Me.FormattingRule1})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(73, 70, 347, 19)
        Me.PageHeight = 685
        Me.PageWidth = 925
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.Version = "10.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents label1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Xep_loai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents label2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents FormattingRule1 As DevExpress.XtraReports.UI.FormattingRule
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Friend WithEvents Hoi_dong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents Noi_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents label3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents nam1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_vao_so As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRLabel
End Class
