' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rptPLAN_ThongKeSinhVienDangKyTinChi
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo, Me.Tieu_de1})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(350, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong, Me.Tieu_de2})
        Me.Tieu_de3 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de3", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de3})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Dim tbl10 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row10 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row10.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "STT"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Mã SV"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Họ và tên"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Ngày sinh"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Số học phần"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Số tín chỉ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TC học đi"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TC học lại"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "TC chưa duyệt"}})
        tbl10.Rows.Add(row10)
        Me.PageHeader.Controls.Add(tbl10)
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand() With {.Name = "GroupHeader1"}
        Me.GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ten_he"))
        Me.GroupHeader1.Level = 3
        Me.Ten_he = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_he", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Hệ:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}, Me.Ten_he})
        Me.GroupHeader2 = New DevExpress.XtraReports.UI.GroupHeaderBand() With {.Name = "GroupHeader2"}
        Me.GroupHeader2.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ten_khoa"))
        Me.GroupHeader2.Level = 2
        Me.Ten_khoa = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Ten_khoa", .LocationFloat = New DevExpress.Utils.PointFloat(350, 0), .SizeF = New SizeF(350, 20)}
        Me.GroupHeader2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {New DevExpress.XtraReports.UI.XRLabel() With {.Text = "Khoa:", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(350, 20)}, Me.Ten_khoa})
        Me.GroupHeader3 = New DevExpress.XtraReports.UI.GroupHeaderBand() With {.Name = "GroupHeader3"}
        Me.GroupHeader3.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Khoa_hoc"))
        Me.GroupHeader3.Level = 1
        Me.XrTable5 = New DevExpress.XtraReports.UI.XRTable() With {.Name = "XrTable5", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "XrTableRow5"}
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "XrTableCell11"}
        Me.Khoa_hoc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Khoa_hoc"}
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell11, Me.Khoa_hoc})
        Me.XrTable5.Rows.Add(Me.XrTableRow5)
        Me.GroupHeader3.Controls.Add(Me.XrTable5)
        Me.XrTableCell11.Text = "Khóa học:"
        Me.GroupHeader4 = New DevExpress.XtraReports.UI.GroupHeaderBand() With {.Name = "GroupHeader4"}
        Me.GroupHeader4.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ten_lop"))
        Me.XrTable10 = New DevExpress.XtraReports.UI.XRTable() With {.Name = "XrTable10", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.XrTableRow10 = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "XrTableRow10"}
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "XrTableCell14"}
        Me.GTen_lop = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "GTen_lop"}
        Me.XrTableRow10.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell14, Me.GTen_lop})
        Me.XrTable10.Rows.Add(Me.XrTableRow10)
        Me.GroupHeader4.Controls.Add(Me.XrTable10)
        Me.XrTableCell14.Text = "Lớp:"
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Dim tbl46 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row46 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.STT = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "STT"}
        Me.Ma_sv = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ma_sv"}
        Me.Ho_ten = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ho_ten"}
        Me.Ngay_sinh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ngay_sinh"}
        Me.So_hoc_phan1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_hoc_phan1"}
        Me.so_tin_chi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "so_tin_chi"}
        Me.so_tin_chi_hoc_di = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "so_tin_chi_hoc_di"}
        Me.so_tin_chi_hoc_lai = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "so_tin_chi_hoc_lai"}
        Me.so_tin_chi_chua_duyet = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "so_tin_chi_chua_duyet"}
        row46.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.STT, Me.Ma_sv, Me.Ho_ten, Me.Ngay_sinh, Me.So_hoc_phan1, Me.so_tin_chi, Me.so_tin_chi_hoc_di, Me.so_tin_chi_hoc_lai, Me.so_tin_chi_chua_duyet})
        tbl46.Rows.Add(row46)
        Me.Detail.Controls.Add(tbl46)
        Me.GroupFooter4 = New DevExpress.XtraReports.UI.GroupFooterBand() With {.Name = "GroupFooter4"}
        Me.XrTable11 = New DevExpress.XtraReports.UI.XRTable() With {.Name = "XrTable11", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.XrTableRow11 = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "XrTableRow11"}
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "XrTableCell15"}
        Me.zso_tin_chi0 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi0"}
        Me.zso_tin_chi_hoc_di0 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_di0"}
        Me.zso_tin_chi_hoc_lai0 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_lai0"}
        Me.zso_tin_chi_chua_duyet0 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_chua_duyet0"}
        Me.XrTableRow11.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell15, Me.zso_tin_chi0, Me.zso_tin_chi_hoc_di0, Me.zso_tin_chi_hoc_lai0, Me.zso_tin_chi_chua_duyet0})
        Me.XrTable11.Rows.Add(Me.XrTableRow11)
        Me.GroupFooter4.Controls.Add(Me.XrTable11)
        Me.XrTableCell15.Text = "Cộng lớp"
        Me.GroupFooter3 = New DevExpress.XtraReports.UI.GroupFooterBand() With {.Name = "GroupFooter3"}
        Me.GroupFooter3.Level = 1
        Me.XrTable9 = New DevExpress.XtraReports.UI.XRTable() With {.Name = "XrTable9", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.XrTableRow9 = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "XrTableRow9"}
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "XrTableCell12"}
        Me.zso_tin_chi3 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi3"}
        Me.zso_tin_chi_hoc_di3 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_di3"}
        Me.zso_tin_chi_hoc_lai3 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_lai3"}
        Me.zso_tin_chi_chua_duyet3 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_chua_duyet3"}
        Me.XrTableRow9.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell12, Me.zso_tin_chi3, Me.zso_tin_chi_hoc_di3, Me.zso_tin_chi_hoc_lai3, Me.zso_tin_chi_chua_duyet3})
        Me.XrTable9.Rows.Add(Me.XrTableRow9)
        Me.GroupFooter3.Controls.Add(Me.XrTable9)
        Me.XrTableCell12.Text = "Cộng khóa"
        Me.GroupFooter2 = New DevExpress.XtraReports.UI.GroupFooterBand() With {.Name = "GroupFooter2"}
        Me.GroupFooter2.Level = 2
        Dim tbl86 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row86 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.zso_tin_chi2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi2"}
        Me.zso_tin_chi_hoc_di2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_di2"}
        Me.zso_tin_chi_hoc_lai2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_lai2"}
        Me.zso_tin_chi_chua_duyet2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_chua_duyet2"}
        row86.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Cộng khoa"}, Me.zso_tin_chi2, Me.zso_tin_chi_hoc_di2, Me.zso_tin_chi_hoc_lai2, Me.zso_tin_chi_chua_duyet2})
        tbl86.Rows.Add(row86)
        Me.GroupFooter2.Controls.Add(tbl86)
        Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand() With {.Name = "GroupFooter1"}
        Me.GroupFooter1.Level = 3
        Dim tbl96 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row96 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.zso_tin_chi1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi1"}
        Me.zso_tin_chi_hoc_di1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_di1"}
        Me.zso_tin_chi_hoc_lai1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_lai1"}
        Me.zso_tin_chi_chua_duyet1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_chua_duyet1"}
        row96.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Cộng hệ"}, Me.zso_tin_chi1, Me.zso_tin_chi_hoc_di1, Me.zso_tin_chi_hoc_lai1, Me.zso_tin_chi_chua_duyet1})
        tbl96.Rows.Add(row96)
        Me.GroupFooter1.Controls.Add(tbl96)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Dim tbl105 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row105 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.zso_tin_chi4 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi4"}
        Me.zso_tin_chi_hoc_di4 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_di4"}
        Me.zso_tin_chi_hoc_lai4 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_hoc_lai4"}
        Me.zso_tin_chi_chua_duyet4 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zso_tin_chi_chua_duyet4"}
        row105.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tổng cộng"}, Me.zso_tin_chi4, Me.zso_tin_chi_hoc_di4, Me.zso_tin_chi_hoc_lai4, Me.zso_tin_chi_chua_duyet4})
        tbl105.Rows.Add(row105)
        Me.ReportFooter.Controls.Add(tbl105)
        Me.Tieu_de_noi_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_noi_ky", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(350, 20)}
        Me.Tieu_de_ngay_ky = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ngay_ky", .LocationFloat = New DevExpress.Utils.PointFloat(350, 20), .SizeF = New SizeF(350, 20)}
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_noi_ky, Me.Tieu_de_ngay_ky})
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
        For Each c As DevExpress.XtraReports.UI.XRTableCell In {zso_tin_chi0, zso_tin_chi_hoc_di0, zso_tin_chi_hoc_lai0, zso_tin_chi_chua_duyet0, zso_tin_chi1, zso_tin_chi_hoc_di1, zso_tin_chi_hoc_lai1, zso_tin_chi_chua_duyet1, zso_tin_chi2, zso_tin_chi_hoc_di2, zso_tin_chi_hoc_lai2, zso_tin_chi_chua_duyet2, zso_tin_chi3, zso_tin_chi_hoc_di3, zso_tin_chi_hoc_lai3, zso_tin_chi_chua_duyet3}
            c.Summary = New DevExpress.XtraReports.UI.XRSummary(DevExpress.XtraReports.UI.SummaryRunning.Group, DevExpress.XtraReports.UI.SummaryFunc.Sum, "")
        Next
        For Each c As DevExpress.XtraReports.UI.XRTableCell In {zso_tin_chi4, zso_tin_chi_hoc_di4, zso_tin_chi_hoc_lai4, zso_tin_chi_chua_duyet4}
            c.Summary = New DevExpress.XtraReports.UI.XRSummary(DevExpress.XtraReports.UI.SummaryRunning.Report, DevExpress.XtraReports.UI.SummaryFunc.Sum, "")
        Next
        Me.STT.Summary = New DevExpress.XtraReports.UI.XRSummary(DevExpress.XtraReports.UI.SummaryRunning.Report, DevExpress.XtraReports.UI.SummaryFunc.RecordNumber, "")
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.PageHeader, Me.GroupHeader1, Me.GroupHeader2, Me.GroupHeader3, Me.GroupHeader4, Me.Detail, Me.GroupFooter4, Me.GroupFooter3, Me.GroupFooter2, Me.GroupFooter1, Me.ReportFooter})
    End Sub
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupHeader2 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents Ten_khoa As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents STT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_hoc_phan1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents so_tin_chi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents so_tin_chi_hoc_di As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents so_tin_chi_hoc_lai As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents so_tin_chi_chua_duyet As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupFooter2 As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents zso_tin_chi2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_di2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_lai2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_chua_duyet2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupFooter1 As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents zso_tin_chi1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_di1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents zso_tin_chi4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_di4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_lai4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_chua_duyet4 As DevExpress.XtraReports.UI.XRTableCell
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
    Dim count As Integer
End Class
