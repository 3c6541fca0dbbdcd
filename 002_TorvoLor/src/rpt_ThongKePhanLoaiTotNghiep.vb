Imports DevExpress.XtraReports.UI

''' <summary>
''' Graduates counted by sex, ethnicity and classification, one row per group; the group columns
''' (dtNhom: Ten_truong, Ten_hien_thi) come first, then the counts, with totals.
''' </summary>
Public Class rpt_ThongKePhanLoaiTotNghiep
    Inherits XtraReport

    ''' <summary>
    ''' Sets the report titles from ReportModel, binds the report to dt, then adds one leading
    ''' column per group in dtNhom before the count columns; group rows with an empty Ten_truong are
    ''' skipped.
    ''' </summary>
    Public Sub New(ByVal dt As DataTable, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal dtNhom As DataTable)
        InitializeComponent()
        ReportModel.GetReportHeader(ESS.Utility.mdlCommon.gobjUser.ID_dv, ESS.Utility.mdlCommon.gobjUser.UserID)
        Tieu_de_ten_bo.Text = ReportModel.Tieu_de_ten_bo
        Tieu_de_ten_truong.Text = ReportModel.Tieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Tieu_de_noi_ky.Text = ReportModel.Tieu_de_noi_ki & ESS.Utility.mdlCommon.GetReportDate()
        Tieu_de_chuc_danh3.Text = ReportModel.Tieu_de_chuc_danh3
        Tieu_de_chuc_danh4.Text = ReportModel.Tieu_de_chuc_danh4
        Tieu_de_nguoi_ky3.Text = ReportModel.Tieu_de_nguoi_ki3
        Tieu_de_nguoi_ky4.Text = ReportModel.Tieu_de_nguoi_ki4
        Me.DataSource = dt
        HeaderCell.Text = "Tổng số"
        ' Each insert goes directly left of the same anchor cell, so group columns keep dtNhom's
        ' order; (0) is the newly inserted cell of that row.
        For Each r As DataRow In dtNhom.Rows
            If r("Ten_truong").ToString = "" Then Continue For
            Header.InsertColumnToLeft(HeaderCell)(0).Text = r("Ten_hien_thi").ToString
            DetailTable.InsertColumnToLeft(Tong_so)(0).DataBindings.Add("Text", dt, r("Ten_truong").ToString)
            ' The anchor's index reaches 1 only after the first insert, so only the first group's
            ' footer cell reads "Tổng cộng" and the rest stay blank.
            FooterTable.InsertColumnToLeft(zTong_so)(0).Text = If(FooterRow.Cells.IndexOf(zTong_so) = 1, "Tổng cộng", "")
        Next
        ' Each count cell binds to the dt column with its own name.
        For Each c As XRTableCell In {Tong_so, Nam, Nu, Dan_toc, Xuat_sac, Gioi, Kha, Trung_binh}
            c.DataBindings.Add("Text", dt, c.Name)
        Next
        ' Footer names carry a leading z, so Substring(1) maps zNam to Nam; each footer sums its
        ' column over the whole report.
        For Each c As XRTableCell In {zTong_so, zNam, zNu, zDan_toc, zXuat_sac, zGioi, zKha, zTrung_binh}
            c.DataBindings.Add("Text", dt, c.Name.Substring(1))
            c.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.Sum, "")
        Next
    End Sub
End Class
