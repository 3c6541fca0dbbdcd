' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_TORSATRA_GiayChungNhan_TotNghiep
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Me.f_tentruong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_tentruong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.f_tentruong})
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1})
        Me.f_hotenvn = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_hotenvn", .LocationFloat = New DevExpress.Utils.PointFloat(350, 40), .SizeF = New SizeF(350, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Chứng nhận:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(350, 20)}, Me.f_hotenvn})
        Me.f_ngaysinh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_ngaysinh", .LocationFloat = New DevExpress.Utils.PointFloat(175, 60), .SizeF = New SizeF(175, 20)}
        Me.f_phai = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_phai", .LocationFloat = New DevExpress.Utils.PointFloat(525, 60), .SizeF = New SizeF(175, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Ngày sinh:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(175, 20)}, Me.f_ngaysinh, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Giới tính:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(175, 20)}, Me.f_phai})
        Me.f_nganhdt = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_nganhdt", .LocationFloat = New DevExpress.Utils.PointFloat(175, 80), .SizeF = New SizeF(175, 20)}
        Me.f_hedt = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_hedt", .LocationFloat = New DevExpress.Utils.PointFloat(525, 80), .SizeF = New SizeF(175, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Ngành:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(175, 20)}, Me.f_nganhdt, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Hệ:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(175, 20)}, Me.f_hedt})
        Me.f_xeploai = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_xeploai", .LocationFloat = New DevExpress.Utils.PointFloat(350, 100), .SizeF = New SizeF(350, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Xếp loại tốt nghiệp:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(350, 20)}, Me.f_xeploai})
        Me.f_sovaoso = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_sovaoso", .LocationFloat = New DevExpress.Utils.PointFloat(350, 120), .SizeF = New SizeF(350, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Số vào sổ:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(350, 20)}, Me.f_sovaoso})
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 140), .SizeF = New SizeF(100, 20)}
        Me.Ngay = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ngay", .LocationFloat = New DevExpress.Utils.PointFloat(200, 140), .SizeF = New SizeF(100, 20)}
        Me.Thang = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Thang", .LocationFloat = New DevExpress.Utils.PointFloat(400, 140), .SizeF = New SizeF(100, 20)}
        Me.Nam = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Nam", .LocationFloat = New DevExpress.Utils.PointFloat(600, 140), .SizeF = New SizeF(100, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "ngày", .LocationFloat = New DevExpress.Utils.PointFloat(100, 140), .SizeF = New SizeF(100, 20)}, Me.Ngay, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "tháng", .LocationFloat = New DevExpress.Utils.PointFloat(300, 140), .SizeF = New SizeF(100, 20)}, Me.Thang, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "năm", .LocationFloat = New DevExpress.Utils.PointFloat(500, 140), .SizeF = New SizeF(100, 20)}, Me.Nam})
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(0, 160), .SizeF = New SizeF(700, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh4})
        Me.f_hieutruong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "f_hieutruong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 180), .SizeF = New SizeF(700, 20)}
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.f_hieutruong})
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak() With {.Name = "XrPageBreak1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 200)}
        Me.Detail.Controls.Add(Me.XrPageBreak1)
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail})
    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents f_tentruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hotenvn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_ngaysinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_phai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_nganhdt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hedt As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_xeploai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_sovaoso As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Thang As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents f_hieutruong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
End Class
