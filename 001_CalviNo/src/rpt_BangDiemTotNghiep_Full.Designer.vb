' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_BangDiemTotNghiep_Full
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong})
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1})
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de3", .LocationFloat = New DevExpress.Utils.PointFloat(233, 60), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de4", .LocationFloat = New DevExpress.Utils.PointFloat(467, 60), .SizeF = New SizeF(233, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de2, Me.Tieu_de3, Me.Tieu_de4})
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ho_ten", .LocationFloat = New DevExpress.Utils.PointFloat(175, 80), .SizeF = New SizeF(175, 20)}
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ma_sv", .LocationFloat = New DevExpress.Utils.PointFloat(525, 80), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Họ và tên:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(175, 20)}, Me.Ho_ten, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Mã SV:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(175, 20)}, Me.Ma_sv})
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ngay_sinh", .LocationFloat = New DevExpress.Utils.PointFloat(175, 100), .SizeF = New SizeF(175, 20)}
        Me.Ten_tinh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_tinh", .LocationFloat = New DevExpress.Utils.PointFloat(525, 100), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Ngày sinh:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(175, 20)}, Me.Ngay_sinh, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Nơi sinh:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 100), .SizeF = New SizeF(175, 20)}, Me.Ten_tinh})
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_lop", .LocationFloat = New DevExpress.Utils.PointFloat(117, 120), .SizeF = New SizeF(117, 20)}
        Me.Khoa_hoc = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Khoa_hoc", .LocationFloat = New DevExpress.Utils.PointFloat(350, 120), .SizeF = New SizeF(117, 20)}
        Me.Nien_khoa = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Nien_khoa", .LocationFloat = New DevExpress.Utils.PointFloat(583, 120), .SizeF = New SizeF(117, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Lớp:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(117, 20)}, Me.Ten_lop, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Khóa:", .LocationFloat = New DevExpress.Utils.PointFloat(233, 120), .SizeF = New SizeF(117, 20)}, Me.Khoa_hoc, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Niên khóa:", .LocationFloat = New DevExpress.Utils.PointFloat(467, 120), .SizeF = New SizeF(117, 20)}, Me.Nien_khoa})
        Me.Ten_nganh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_nganh", .LocationFloat = New DevExpress.Utils.PointFloat(175, 140), .SizeF = New SizeF(175, 20)}
        Me.Chuyen_nganh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Chuyen_nganh", .LocationFloat = New DevExpress.Utils.PointFloat(525, 140), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Ngành:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 140), .SizeF = New SizeF(175, 20)}, Me.Ten_nganh, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Chuyên ngành:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 140), .SizeF = New SizeF(175, 20)}, Me.Chuyen_nganh})
        Dim tbl24 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 160), .SizeF = New SizeF(700, 20)}, row24 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row24.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "STT"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tên học phần"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Số TC"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm hệ 10"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm chữ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm hệ 4"}})
        tbl24.Rows.Add(row24)
        Me.ReportHeader.Controls.Add(tbl24)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Me.XrSubreport1 = New DevExpress.XtraReports.UI.XRSubreport() With {.Name = "XrSubreport1", .ReportSource = New TorvoLor.BangDiem_Tot_Nghiep_Full_Left(), .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.Detail.Controls.Add(Me.XrSubreport1)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Me.TBCHT = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "TBCHT", .LocationFloat = New DevExpress.Utils.PointFloat(117, 0), .SizeF = New SizeF(117, 20)}
        Me.TBCHT10 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "TBCHT10", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(117, 20)}
        Me.XEP_LOAI = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "XEP_LOAI", .LocationFloat = New DevExpress.Utils.PointFloat(583, 0), .SizeF = New SizeF(117, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Điểm TBC học tập:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(117, 20)}, Me.TBCHT, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Điểm TBC hệ 10:", .LocationFloat = New DevExpress.Utils.PointFloat(233, 0), .SizeF = New SizeF(117, 20)}, Me.TBCHT10, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Xếp loại:", .LocationFloat = New DevExpress.Utils.PointFloat(467, 0), .SizeF = New SizeF(117, 20)}, Me.XEP_LOAI})
        Me.TBC_RL = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "TBC_RL", .LocationFloat = New DevExpress.Utils.PointFloat(117, 20), .SizeF = New SizeF(117, 20)}
        Me.Xep_loai_RL = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Xep_loai_RL", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(117, 20)}
        Me.PhanTram_ThiLai = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "PhanTram_ThiLai", .LocationFloat = New DevExpress.Utils.PointFloat(583, 20), .SizeF = New SizeF(117, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Điểm rèn luyện:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(117, 20)}, Me.TBC_RL, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Xếp loại rèn luyện:", .LocationFloat = New DevExpress.Utils.PointFloat(233, 20), .SizeF = New SizeF(117, 20)}, Me.Xep_loai_RL, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Tỷ lệ thi lại:", .LocationFloat = New DevExpress.Utils.PointFloat(467, 20), .SizeF = New SizeF(117, 20)}, Me.PhanTram_ThiLai})
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky})
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh3", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh3, Me.Tieu_de_chuc_danh4})
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky3", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky4", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky3, Me.Tieu_de_nguoi_ky4})
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.Detail, Me.ReportFooter})
    End Sub
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_tinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Khoa_hoc As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nien_khoa As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Chuyen_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrSubreport1 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents TBCHT As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TBCHT10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XEP_LOAI As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TBC_RL As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Xep_loai_RL As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PhanTram_ThiLai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
End Class
