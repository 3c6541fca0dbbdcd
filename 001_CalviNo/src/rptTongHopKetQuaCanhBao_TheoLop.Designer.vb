' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rptTongHopKetQuaCanhBao_TheoLop
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong})
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1})
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de2})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Dim tbl8 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row8 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        row8.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "STT"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Hệ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Khóa"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Lớp"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Số SV"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Bình thường"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Cảnh báo lần 1"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Cảnh báo lần 2"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Thôi học"}})
        tbl8.Rows.Add(row8)
        Me.PageHeader.Controls.Add(tbl8)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Dim tbl13 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row13 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.STT = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "STT"}
        Me.Ten_he = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_he"}
        Me.Khoa_hoc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Khoa_hoc"}
        Me.Ten_lop = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Ten_lop"}
        Me.So_sv = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_sv"}
        Me.So_binh_thuong = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_binh_thuong"}
        Me.So_canh_bao1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_canh_bao1"}
        Me.So_canh_bao2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_canh_bao2"}
        Me.So_thoi_hoc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "So_thoi_hoc"}
        row13.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.STT, Me.Ten_he, Me.Khoa_hoc, Me.Ten_lop, Me.So_sv, Me.So_binh_thuong, Me.So_canh_bao1, Me.So_canh_bao2, Me.So_thoi_hoc})
        tbl13.Rows.Add(row13)
        Me.Detail.Controls.Add(tbl13)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Dim tbl27 As DevExpress.XtraReports.UI.XRTable = New DevExpress.XtraReports.UI.XRTable() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}, row27 As DevExpress.XtraReports.UI.XRTableRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.zSo_sv = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zSo_sv"}
        Me.zSo_binh_thuong = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zSo_binh_thuong"}
        Me.zSo_canh_bao1 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zSo_canh_bao1"}
        Me.zSo_canh_bao2 = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zSo_canh_bao2"}
        Me.zSo_thoi_hoc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zSo_thoi_hoc"}
        row27.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Tổng cộng"}, Me.zSo_sv, Me.zSo_binh_thuong, Me.zSo_canh_bao1, Me.zSo_canh_bao2, Me.zSo_thoi_hoc})
        tbl27.Rows.Add(row27)
        Me.ReportFooter.Controls.Add(tbl27)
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
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents STT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Khoa_hoc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_binh_thuong As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_canh_bao1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_canh_bao2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_thoi_hoc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents zSo_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zSo_binh_thuong As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zSo_canh_bao1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zSo_canh_bao2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zSo_thoi_hoc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
End Class
