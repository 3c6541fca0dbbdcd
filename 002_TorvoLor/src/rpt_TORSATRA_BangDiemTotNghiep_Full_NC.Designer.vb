' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_TORSATRA_BangDiemTotNghiep_Full_NC
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong})
        Me.tieu_de = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "tieu_de", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tieu_de})
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ho_ten", .LocationFloat = New DevExpress.Utils.PointFloat(175, 60), .SizeF = New SizeF(175, 20)}
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ma_sv", .LocationFloat = New DevExpress.Utils.PointFloat(525, 60), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Họ và tên:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(175, 20)}, Me.Ho_ten, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Mã SV:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(175, 20)}, Me.Ma_sv})
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ngay_sinh", .LocationFloat = New DevExpress.Utils.PointFloat(175, 80), .SizeF = New SizeF(175, 20)}
        Me.Gioi_tinh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Gioi_tinh", .LocationFloat = New DevExpress.Utils.PointFloat(525, 80), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Ngày sinh:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(175, 20)}, Me.Ngay_sinh, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Giới tính:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 80), .SizeF = New SizeF(175, 20)}, Me.Gioi_tinh})
        Me.Ten_he = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_he", .LocationFloat = New DevExpress.Utils.PointFloat(117, 100), .SizeF = New SizeF(117, 20)}
        Me.Khoa_hoc = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Khoa_hoc", .LocationFloat = New DevExpress.Utils.PointFloat(350, 100), .SizeF = New SizeF(117, 20)}
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_lop", .LocationFloat = New DevExpress.Utils.PointFloat(583, 100), .SizeF = New SizeF(117, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Hệ:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(117, 20)}, Me.Ten_he, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Khóa:", .LocationFloat = New DevExpress.Utils.PointFloat(233, 100), .SizeF = New SizeF(117, 20)}, Me.Khoa_hoc, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Lớp:", .LocationFloat = New DevExpress.Utils.PointFloat(467, 100), .SizeF = New SizeF(117, 20)}, Me.Ten_lop})
        Me.Ten_nganh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_nganh", .LocationFloat = New DevExpress.Utils.PointFloat(175, 120), .SizeF = New SizeF(175, 20)}
        Me.Chuyen_nganh = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Chuyen_nganh", .LocationFloat = New DevExpress.Utils.PointFloat(525, 120), .SizeF = New SizeF(175, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Ngành:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(175, 20)}, Me.Ten_nganh, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Chuyên ngành:", .LocationFloat = New DevExpress.Utils.PointFloat(350, 120), .SizeF = New SizeF(175, 20)}, Me.Chuyen_nganh})
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Me.XrSubreport1 = New DevExpress.XtraReports.UI.XRSubreport() With {.Name = "XrSubreport1", .ReportSource = New rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC_Sub(), .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.Detail.Controls.Add(Me.XrSubreport1)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Dim tbl24 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row24 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.zSo_hoc_trinh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zSo_hoc_trinh"}
        Me.zTBCTH1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zTBCTH1"}
        row24.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tổng số tín chỉ"}, Me.zSo_hoc_trinh, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TBC toàn khóa"}, Me.zTBCTH1})
        tbl24.Rows.Add(row24)
        Me.ReportFooter.Controls.Add(tbl24)
        Me.TBCHT_DA = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "TBCHT_DA", .LocationFloat = New DevExpress.Utils.PointFloat(117, 20), .SizeF = New SizeF(117, 20)}
        Me.TBCHT = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "TBCHT", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(117, 20)}
        Me.Xep_loai_tn = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Xep_loai_tn", .LocationFloat = New DevExpress.Utils.PointFloat(583, 20), .SizeF = New SizeF(117, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Điểm đồ án/khóa luận:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(117, 20)}, Me.TBCHT_DA, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "TBC hệ 10:", .LocationFloat = New DevExpress.Utils.PointFloat(233, 20), .SizeF = New SizeF(117, 20)}, Me.TBCHT, New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Xếp loại:", .LocationFloat = New DevExpress.Utils.PointFloat(467, 20), .SizeF = New SizeF(117, 20)}, Me.Xep_loai_tn})
        Me.Ten_de_tai = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_de_tai", .LocationFloat = New DevExpress.Utils.PointFloat(350, 40), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Đề tài:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(350, 20)}, Me.Ten_de_tai})
        Me.Ghi_chu_tot_nghiep = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ghi_chu_tot_nghiep", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(700, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Ghi_chu_tot_nghiep})
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 80), .SizeF = New SizeF(700, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky})
        Me.Tieu_de_chuc_danh1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 100), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh3", .LocationFloat = New DevExpress.Utils.PointFloat(233, 100), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(467, 100), .SizeF = New SizeF(233, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh1, Me.Tieu_de_chuc_danh3, Me.Tieu_de_chuc_danh4})
        Me.Tieu_de_nguoi_ky1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 120), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky3", .LocationFloat = New DevExpress.Utils.PointFloat(233, 120), .SizeF = New SizeF(233, 20)}
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky4", .LocationFloat = New DevExpress.Utils.PointFloat(467, 120), .SizeF = New SizeF(233, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky1, Me.Tieu_de_nguoi_ky3, Me.Tieu_de_nguoi_ky4})
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.Detail, Me.ReportFooter})
    End Sub
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
End Class
