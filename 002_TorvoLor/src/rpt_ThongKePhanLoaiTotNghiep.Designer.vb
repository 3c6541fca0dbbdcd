' Layout written for the report's own code, which came without a designer part: the controls it
' uses, in the bands where they print.
Partial Class rpt_ThongKePhanLoaiTotNghiep
    Private Sub InitializeComponent()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand() With {.Name = "ReportHeader"}
        Me.Tieu_de_ten_bo = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_bo", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_bo})
        Me.Tieu_de_ten_truong = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de_ten_truong", .LocationFloat = New DevExpress.Utils.PointFloat(0, 20), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de_ten_truong})
        Me.Tieu_de1 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de1", .LocationFloat = New DevExpress.Utils.PointFloat(0, 40), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de1})
        Me.Tieu_de2 = New DevExpress.XtraReports.UI.XRLabel() With {.Name = "Tieu_de2", .LocationFloat = New DevExpress.Utils.PointFloat(0, 60), .SizeF = New SizeF(700, 20)}
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Tieu_de2})
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand() With {.Name = "PageHeader"}
        Me.Header = New DevExpress.XtraReports.UI.XRTable() With {.Name = "Header", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.HeaderRow = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "HeaderRow"}
        Me.HeaderCell = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "HeaderCell"}
        Me.HeaderRow.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.HeaderCell, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Nam"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Nữ"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Dân tộc"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Xuất sắc"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Giỏi"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Khá"}, New DevExpress.XtraReports.UI.XRTableCell() With {.Text = "Trung bình"}})
        Me.Header.Rows.Add(Me.HeaderRow)
        Me.PageHeader.Controls.Add(Me.Header)
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand() With {.Name = "Detail"}
        Me.DetailTable = New DevExpress.XtraReports.UI.XRTable() With {.Name = "DetailTable", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.DetailRow = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "DetailRow"}
        Me.Tong_so = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Tong_so"}
        Me.Nam = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Nam"}
        Me.Nu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Nu"}
        Me.Dan_toc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Dan_toc"}
        Me.Xuat_sac = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Xuat_sac"}
        Me.Gioi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Gioi"}
        Me.Kha = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Kha"}
        Me.Trung_binh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "Trung_binh"}
        Me.DetailRow.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.Tong_so, Me.Nam, Me.Nu, Me.Dan_toc, Me.Xuat_sac, Me.Gioi, Me.Kha, Me.Trung_binh})
        Me.DetailTable.Rows.Add(Me.DetailRow)
        Me.Detail.Controls.Add(Me.DetailTable)
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand() With {.Name = "ReportFooter"}
        Me.FooterTable = New DevExpress.XtraReports.UI.XRTable() With {.Name = "FooterTable", .LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(700, 20)}
        Me.FooterRow = New DevExpress.XtraReports.UI.XRTableRow() With {.Name = "FooterRow"}
        Me.zTong_so = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zTong_so"}
        Me.zNam = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zNam"}
        Me.zNu = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zNu"}
        Me.zDan_toc = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zDan_toc"}
        Me.zXuat_sac = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zXuat_sac"}
        Me.zGioi = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zGioi"}
        Me.zKha = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zKha"}
        Me.zTrung_binh = New DevExpress.XtraReports.UI.XRTableCell() With {.Name = "zTrung_binh"}
        Me.FooterRow.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.zTong_so, Me.zNam, Me.zNu, Me.zDan_toc, Me.zXuat_sac, Me.zGioi, Me.zKha, Me.zTrung_binh})
        Me.FooterTable.Rows.Add(Me.FooterRow)
        Me.ReportFooter.Controls.Add(Me.FooterTable)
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
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents Header As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents HeaderRow As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents HeaderCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents DetailTable As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents DetailRow As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents Tong_so As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Nam As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Nu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Dan_toc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Xuat_sac As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Gioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Kha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Trung_binh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents FooterTable As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents FooterRow As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents zTong_so As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zNam As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zNu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zDan_toc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zXuat_sac As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zGioi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zKha As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zTrung_binh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
End Class
