' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_EDU_MARK_BangDiemTongHopMonHoc_ChiTiet
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "CỘNG HÒA XÃ HỘI CHỦ NGHĨA VIỆT NAM", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Độc lập - Tự do - Hạnh phúc", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(350, 20)}})
        Me.Tieu_de_phong_ban = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_phong_ban", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_phong_ban})
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1})
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de2, Me.Tieu_de3})
        Me.Tieu_de4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de4", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de5 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de5", .LocationFloat = New DevExpress.Utils.PointFloat(350, 100), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de4, Me.Tieu_de5})
        Me.Tieu_de6 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de6", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de7 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de7", .LocationFloat = New DevExpress.Utils.PointFloat(350, 120), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de6, Me.Tieu_de7})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Dim tbl19 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row19 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.FootLabel = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "FootLabel"}
        row19.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TT"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Mã SV"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Họ đệm"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tên"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Lớp"}, Me.FootLabel, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm thi"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm HP"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm chữ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Chữ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ghi chú"}})
        tbl19.Rows.Add(row19)
        Me.PageHeader.Controls.Add(tbl19)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Dim tbl25 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row25 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.TT = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "TT"}
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ma_sv"}
        Me.Ho_dem = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ho_dem"}
        Me.Ten = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten"}
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_lop"}
        Me.DataRow = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "DataRow"}
        Me.Diem_thi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Diem_thi"}
        Me.TBCMH = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "TBCMH"}
        Me.Diem_chu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Diem_chu"}
        Me.Bang_chu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Bang_chu"}
        Me.Ghi_chu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ghi_chu"}
        row25.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.TT, Me.Ma_sv, Me.Ho_dem, Me.Ten, Me.Ten_lop, Me.DataRow, Me.Diem_thi, Me.TBCMH, Me.Diem_chu, Me.Bang_chu, Me.Ghi_chu})
        tbl25.Rows.Add(row25)
        Me.Detail.Controls.Add(tbl25)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Dim tbl41 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row41 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row41.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Điểm"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "0"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=1"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=2"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=3"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=4"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=5"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=6"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=7"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=8"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=9"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "<=10"}})
        tbl41.Rows.Add(row41)
        Me.ReportFooter.Controls.Add(tbl41)
        Dim tbl45 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}, row45 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.So_0 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_0"}
        Me.So_1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_1"}
        Me.So_2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_2"}
        Me.So_3 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_3"}
        Me.So_4 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_4"}
        Me.So_5 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_5"}
        Me.So_6 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_6"}
        Me.So_7 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_7"}
        Me.So_8 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_8"}
        Me.So_9 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_9"}
        Me.So_10 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_10"}
        row45.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Số"}, Me.So_0, Me.So_1, Me.So_2, Me.So_3, Me.So_4, Me.So_5, Me.So_6, Me.So_7, Me.So_8, Me.So_9, Me.So_10})
        tbl45.Rows.Add(row45)
        Me.ReportFooter.Controls.Add(tbl45)
        Dim tbl60 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}, row60 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.Ty_le0 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le0"}
        Me.Ty_le1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le1"}
        Me.Ty_le2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le2"}
        Me.Ty_le3 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le3"}
        Me.Ty_le4 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le4"}
        Me.Ty_le5 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le5"}
        Me.Ty_le6 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le6"}
        Me.Ty_le7 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le7"}
        Me.Ty_le8 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le8"}
        Me.Ty_le9 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le9"}
        Me.Ty_le10 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ty_le10"}
        row60.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "%"}, Me.Ty_le0, Me.Ty_le1, Me.Ty_le2, Me.Ty_le3, Me.Ty_le4, Me.Ty_le5, Me.Ty_le6, Me.Ty_le7, Me.Ty_le8, Me.Ty_le9, Me.Ty_le10})
        tbl60.Rows.Add(row60)
        Me.ReportFooter.Controls.Add(tbl60)
        Me.Tong_so = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tong_so", .LocationFloat = New DevExpress.Utils.PointFloat(175, 60), .SizeF = New SizeF(175, 20)}
        Me.Vang_mat = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Vang_mat", .LocationFloat = New DevExpress.Utils.PointFloat(525, 60), .SizeF = New SizeF(175, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Số sinh viên dự thi:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(175, 20)}, Me.Tong_so, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Vắng mặt:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(175, 20)}, Me.Vang_mat})
        Me.Co_ly_do = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Co_ly_do", .LocationFloat = New DevExpress.Utils.PointFloat(117, 80), .SizeF = New SizeF(117, 20)}
        Me.Khong_ly_do = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Khong_ly_do", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(117, 20)}
        Me.Khong_DKDT = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Khong_DKDT", .LocationFloat = New DevExpress.Utils.PointFloat(583, 80), .SizeF = New SizeF(117, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Có lý do:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(117, 20)}, Me.Co_ly_do, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Không lý do:", .LocationFloat = New DevExpress.Utils.PointFloat(233, 80), .SizeF = New SizeF(117, 20)}, Me.Khong_ly_do, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Không đủ ĐKDT:", .LocationFloat = New DevExpress.Utils.PointFloat(467, 80), .SizeF = New SizeF(117, 20)}, Me.Khong_DKDT})
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_ngay_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ngay_ky", .LocationFloat = New DevExpress.Utils.PointFloat(350, 100), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky, Me.Tieu_de_ngay_ky})
        Me.Tieu_de_chuc_danh1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(140, 20)}
        Me.Tieu_de_chuc_danh2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh2", .LocationFloat = New DevExpress.Utils.PointFloat(140, 120), .SizeF = New SizeF(140, 20)}
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh3", .LocationFloat = New DevExpress.Utils.PointFloat(280, 120), .SizeF = New SizeF(140, 20)}
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(420, 120), .SizeF = New SizeF(140, 20)}
        Me.Tieu_de_phong_ban1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_phong_ban1", .LocationFloat = New DevExpress.Utils.PointFloat(560, 120), .SizeF = New SizeF(140, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh1, Me.Tieu_de_chuc_danh2, Me.Tieu_de_chuc_danh3, Me.Tieu_de_chuc_danh4, Me.Tieu_de_phong_ban1})
        Me.Tieu_de_nguoi_ky1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 140), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky2", .LocationFloat = New DevExpress.Utils.PointFloat(175, 140), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky3", .LocationFloat = New DevExpress.Utils.PointFloat(350, 140), .SizeF = New SizeF(175, 20)}
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky4", .LocationFloat = New DevExpress.Utils.PointFloat(525, 140), .SizeF = New SizeF(175, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky1, Me.Tieu_de_nguoi_ky2, Me.Tieu_de_nguoi_ky3, Me.Tieu_de_nguoi_ky4})
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.PageHeader, Me.Detail, Me.ReportFooter})
    End Sub
End Class
