Imports DevExpress.XtraReports.UI

''' <summary>The diploma hand-out list: one row per graduate, with a column to sign.</summary>
Public Class rptDanhSachPhatBangTN
    Inherits XtraReport

    Public Sub New(ByVal dv As DataView, ByVal Tieu_de As String)
        InitializeComponent()
        ' The shared titles are read again for the signed-in unit before they are used below.
        ReportModel.GetReportHeader(ESS.Utility.mdlCommon.gobjUser.ID_dv, ESS.Utility.mdlCommon.gobjUser.UserID)
        Tieu_de_ten_bo.Text = ReportModel.Tieu_de_ten_bo
        Tieu_de_ten_truong.Text = ReportModel.Tieu_de_ten_truong
        Tieu_de1.Text = Tieu_de
        Tieu_de_noi_ky.Text = ReportModel.Tieu_de_noi_ki & ESS.Utility.mdlCommon.GetReportDate()
        Tieu_de_chuc_danh3.Text = ReportModel.Tieu_de_chuc_danh3
        Tieu_de_chuc_danh4.Text = ReportModel.Tieu_de_chuc_danh4
        Tieu_de_nguoi_ky3.Text = ReportModel.Tieu_de_nguoi_ki3
        Tieu_de_nguoi_ky4.Text = ReportModel.Tieu_de_nguoi_ki4
        Me.DataSource = dv
        ' STT numbers the rows from 1 over the whole report.
        STT.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.RecordNumber, "")
        ' Each cell is bound to the dv column with its own name.
        For Each c As XRTableCell In {Ma_sv, Ho_ten, Ten_lop, Xep_hang, So_hieu, So_vao_so}
            c.DataBindings.Add("Text", dv, c.Name)
        Next
        Ngay_sinh.DataBindings.Add("Text", dv, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Tong_so.DataBindings.Add("Text", dv, "Ma_sv")
        ' Tong_so counts the Ma_sv values over the whole report. For example, 40 rows print as
        ' "Tổng số: 40 sinh viên".
        Tong_so.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.Count, "Tổng số: {0} sinh viên")
    End Sub
End Class
