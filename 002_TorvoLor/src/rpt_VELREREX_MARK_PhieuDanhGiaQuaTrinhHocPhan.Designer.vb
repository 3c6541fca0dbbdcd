' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_VELREREX_MARK_PhieuDanhGiaQuaTrinhHocPhan
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo, Me.Tieu_de1})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong, Me.Tieu_de2})
        Me.Tieu_de_phong_ban = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_phong_ban", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 40), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_phong_ban, Me.Tieu_de3})
        Me.Tieu_de4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de4", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de5 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de5", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de4, Me.Tieu_de5})
        Me.Tieu_de6 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de6", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de7 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de7", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de6, Me.Tieu_de7})
        Me.Ten_he = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_he", .LocationFloat = New DevExpress.Utils.PointFloat(175, 100), .SizeF = New SizeF(175, 20)}
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_lop", .LocationFloat = New DevExpress.Utils.PointFloat(525, 100), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Hệ:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(175, 20)}, Me.Ten_he, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Lớp:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 100), .SizeF = New SizeF(175, 20)}, Me.Ten_lop})
        Me.Ten_mon = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_mon", .LocationFloat = New DevExpress.Utils.PointFloat(100, 120), .SizeF = New SizeF(100, 20)}
        Me.Ky_hieu = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ky_hieu", .LocationFloat = New DevExpress.Utils.PointFloat(200, 120), .SizeF = New SizeF(100, 20)}
        Me.Nhom = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Nhom", .LocationFloat = New DevExpress.Utils.PointFloat(400, 120), .SizeF = New SizeF(100, 20)}
        Me.So_tin_chi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_tin_chi", .LocationFloat = New DevExpress.Utils.PointFloat(600, 120), .SizeF = New SizeF(100, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Học phần:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(100, 20)}, Me.Ten_mon, Me.Ky_hieu, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Nhóm:", .LocationFloat = New DevExpress.Utils.PointFloat(300, 120), .SizeF = New SizeF(100, 20)}, Me.Nhom, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Số tín chỉ:", .LocationFloat = New DevExpress.Utils.PointFloat(500, 120), .SizeF = New SizeF(100, 20)}, Me.So_tin_chi})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Dim tbl25 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row25 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row25.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "STT"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Mã SV"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Họ đệm"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tên"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ngày sinh"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm quá trình"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ghi chú"}})
        tbl25.Rows.Add(row25)
        Me.PageHeader.Controls.Add(tbl25)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Dim tbl30 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row30 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.STT = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "STT"}
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ma_sv"}
        Me.Ho_dem = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ho_dem"}
        Me.Ten = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten"}
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ngay_sinh"}
        Me.Diem_X = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Diem_X"}
        Me.Ghi_chu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ghi_chu"}
        row30.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.STT, Me.Ma_sv, Me.Ho_dem, Me.Ten, Me.Ngay_sinh, Me.Diem_X, Me.Ghi_chu})
        tbl30.Rows.Add(row30)
        Me.Detail.Controls.Add(tbl30)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_ngay_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ngay_ky", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky, Me.Tieu_de_ngay_ky})
        Me.Tieu_de_chuc_danh1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_chuc_danh2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh2", .LocationFloat = New DevExpress.Utils.PointFloat(175, 20), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(525, 20), .SizeF = New SizeF(175, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh1, Me.Tieu_de_chuc_danh2, Me.Tieu_de_chuc_danh3, Me.Tieu_de_chuc_danh4})
        Me.Tieu_de_nguoi_ky1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky2", .LocationFloat = New DevExpress.Utils.PointFloat(175, 40), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 40), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky4", .LocationFloat = New DevExpress.Utils.PointFloat(525, 40), .SizeF = New SizeF(175, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky1, Me.Tieu_de_nguoi_ky2, Me.Tieu_de_nguoi_ky3, Me.Tieu_de_nguoi_ky4})
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.PageHeader, Me.Detail, Me.ReportFooter})
    End Sub
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_mon As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents STT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ho_dem As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ghi_chu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ngay_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
End Class
