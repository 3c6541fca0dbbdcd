Imports DevExpress.XtraReports.UI

''' <summary>
''' A student's transcript: details and titles from the first row of dtMain, the subject rows
''' (SetupDatasource) through the BangDiem_Chung_Chi_Full_Sub sub-report, then the averages.
''' </summary>
Public Class rpt_BangDiemTotNghiep
    Inherits XtraReport

    Public Sub New(ByVal Tieu_de As String, ByVal dtMain As DataTable)
        InitializeComponent()
        Tieu_de1.Text = Tieu_de
        If dtMain.Rows.Count = 0 Then Exit Sub
        For Each c As XRControl In ReportHeader.Controls.Concat(ReportFooter.Controls)
            If c.Name <> "" AndAlso dtMain.Columns.Contains(c.Name) Then c.Text = dtMain.Rows(0)(c.Name).ToString
        Next
        Tieu_de_noi_ky.Text &= ESS.Utility.mdlCommon.GetReportDate()
    End Sub

    ''' <summary>The subject rows.</summary>
    Public Sub SetupDatasource(ByVal dv As DataView)
        Dim sub_report As BangDiem_Chung_Chi_Full_Sub = CType(XrSubreport1.ReportSource, BangDiem_Chung_Chi_Full_Sub)
        sub_report.DataSource = dv
        sub_report.binding()
    End Sub
End Class
