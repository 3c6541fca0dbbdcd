' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rptMark_ThongKe_TotNghiep
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong})
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Dim tbl6 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row6 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Hệ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Khoa"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ngành"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Chuyên ngành"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Năm học"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Đợt"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tổng số"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Xuất sắc"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Giỏi"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Khá"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TB khá"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Trung bình"}})
        tbl6.Rows.Add(row6)
        Me.PageHeader.Controls.Add(tbl6)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Dim tbl11 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row11 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.Ten_he = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_he"}
        Me.Ten_khoa = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_khoa"}
        Me.Ten_nganh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_nganh"}
        Me.Chuyen_nganh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Chuyen_nganh"}
        Me.Nam_hoc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Nam_hoc"}
        Me.Lan_thu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Lan_thu"}
        Me.Tong_so = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Tong_so"}
        Me.Xuat_sac = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Xuat_sac"}
        Me.Gioi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Gioi"}
        Me.Kha = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Kha"}
        Me.Trung_binh_kha = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Trung_binh_kha"}
        Me.Trung_binh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Trung_binh"}
        row11.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.Ten_he, Me.Ten_khoa, Me.Ten_nganh, Me.Chuyen_nganh, Me.Nam_hoc, Me.Lan_thu, Me.Tong_so, Me.Xuat_sac, Me.Gioi, Me.Kha, Me.Trung_binh_kha, Me.Trung_binh})
        tbl11.Rows.Add(row11)
        Me.Detail.Controls.Add(tbl11)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Dim tbl28 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row28 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.zTong_so = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zTong_so"}
        Me.zXuat_sac = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zXuat_sac"}
        Me.zGioi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zGioi"}
        Me.zKha = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zKha"}
        Me.zTrung_binh_kha = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zTrung_binh_kha"}
        Me.zTrung_binh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zTrung_binh"}
        row28.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tổng cộng"}, Me.zTong_so, Me.zXuat_sac, Me.zGioi, Me.zKha, Me.zTrung_binh_kha, Me.zTrung_binh})
        tbl28.Rows.Add(row28)
        Me.ReportFooter.Controls.Add(tbl28)
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky})
        Me.Tieu_de_chuc_danh3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh3", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_chuc_danh4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_chuc_danh4", .LocationFloat = New DevExpress.Utils.PointFloat(350, 40), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_chuc_danh3, Me.Tieu_de_chuc_danh4})
        Me.Tieu_de_nguoi_ky3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky3", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_nguoi_ky4 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_nguoi_ky4", .LocationFloat = New DevExpress.Utils.PointFloat(350, 60), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_nguoi_ky3, Me.Tieu_de_nguoi_ky4})
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.PageHeader, Me.Detail, Me.ReportFooter})
    End Sub
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_khoa As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_nganh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Chuyen_nganh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Nam_hoc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Lan_thu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tong_so As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Xuat_sac As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Gioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Trung_binh_kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Trung_binh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents zTong_so As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zXuat_sac As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zGioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zKha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zTrung_binh_kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zTrung_binh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
End Class
