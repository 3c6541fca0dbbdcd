' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_VELREREX_MARK_KetQuanDanhGiaHocPhan
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo, Me.Tieu_de1})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong, Me.Tieu_de2})
        Me.Tieu_de_phong_ban = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_phong_ban", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_phong_ban})
        Me.Ten_he = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_he", .LocationFloat = New DevExpress.Utils.PointFloat(175, 60), .SizeF = New SizeF(175, 20)}
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_lop", .LocationFloat = New DevExpress.Utils.PointFloat(525, 60), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Hệ:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(175, 20)}, Me.Ten_he, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Lớp:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(175, 20)}, Me.Ten_lop})
        Me.Ten_mon = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_mon", .LocationFloat = New DevExpress.Utils.PointFloat(175, 80), .SizeF = New SizeF(175, 20)}
        Me.So_hoc_trinh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "So_hoc_trinh", .LocationFloat = New DevExpress.Utils.PointFloat(525, 80), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Học phần:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(175, 20)}, Me.Ten_mon, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Số tín chỉ:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(175, 20)}, Me.So_hoc_trinh})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Dim tbl16 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row16 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row16.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TT"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Mã SV"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Họ đệm"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tên"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ngày sinh"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm BP"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm thi"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TBCMH"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm chữ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ghi chú"}})
        tbl16.Rows.Add(row16)
        Me.PageHeader.Controls.Add(tbl16)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Dim tbl21 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row21 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.TT = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "TT"}
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ma_sv"}
        Me.Ho_dem = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ho_dem"}
        Me.Ten = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten"}
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ngay_sinh"}
        Me.TBCBP = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "TBCBP"}
        Me.Diem_thi12 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Diem_thi12"}
        Me.TBCMH1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "TBCMH1"}
        Me.Diem_chu1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Diem_chu1"}
        Me.Ghi_chu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ghi_chu"}
        row21.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.TT, Me.Ma_sv, Me.Ho_dem, Me.Ten, Me.Ngay_sinh, Me.TBCBP, Me.Diem_thi12, Me.TBCMH1, Me.Diem_chu1, Me.Ghi_chu})
        tbl21.Rows.Add(row21)
        Me.Detail.Controls.Add(tbl21)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Me.Tong_SV1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tong_SV1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(233, 20)}
        Me.So_sv_khong_du_dk = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "So_sv_khong_du_dk", .LocationFloat = New DevExpress.Utils.PointFloat(233, 0), .SizeF = New SizeF(233, 20)}
        Me.Ket_qua_diem_hp = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ket_qua_diem_hp", .LocationFloat = New DevExpress.Utils.PointFloat(467, 0), .SizeF = New SizeF(233, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tong_SV1, Me.So_sv_khong_du_dk, Me.Ket_qua_diem_hp})
        Me.In_ngay = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "In_ngay", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(233, 20), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de_ngay_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ngay_ky", .LocationFloat = New DevExpress.Utils.PointFloat(467, 20), .SizeF = New SizeF(233, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.In_ngay, Me.Tieu_de_noi_ky, Me.Tieu_de_ngay_ky})
        Me.Tieu_de_chuc_danh1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_chuc_danh2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh2", .LocationFloat = New DevExpress.Utils.PointFloat(175, 40), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 40), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(525, 40), .SizeF = New SizeF(175, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh1, Me.Tieu_de_chuc_danh2, Me.Tieu_de_chuc_danh3, Me.Tieu_de_chuc_danh4})
        Me.Tieu_de_nguoi_ky1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky2", .LocationFloat = New DevExpress.Utils.PointFloat(175, 60), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky4", .LocationFloat = New DevExpress.Utils.PointFloat(525, 60), .SizeF = New SizeF(175, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky1, Me.Tieu_de_nguoi_ky2, Me.Tieu_de_nguoi_ky3, Me.Tieu_de_nguoi_ky4})
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.PageHeader, Me.Detail, Me.ReportFooter})
    End Sub
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
End Class
