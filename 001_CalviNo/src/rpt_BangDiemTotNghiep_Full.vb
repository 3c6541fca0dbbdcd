Imports DevExpress.XtraReports.UI

''' <summary>
''' A student's full transcript: the student's details from the first row of dtMain, the subject
''' rows (SetupDatasource) through the BangDiem_Tot_Nghiep_Full_Left sub-report, then the averages.
''' </summary>
Public Class rpt_BangDiemTotNghiep_Full
    Inherits XtraReport

    Public Sub New(ByVal Tieu_de As String, ByVal dtMain As DataTable, Optional ByVal Tieu_de2 As String = "",
                   Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "")
        InitializeComponent()
        ' GetReportHeader has to run before the ReportModel properties below are read, since those
        ' properties supply the header and signature texts.
        TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
        Tieu_de_ten_bo.Text = TorvoLor.ReportModel.Tieu_de_ten_bo
        Tieu_de_ten_truong.Text = TorvoLor.ReportModel.Tieu_de_ten_truong
        Tieu_de1.Text = Tieu_de
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de3.Text = Tieu_de3
        Me.Tieu_de4.Text = Tieu_de4
        Tieu_de_noi_ky.Text = TorvoLor.ReportModel.Tieu_de_noi_ki & GetReportDate()
        Tieu_de_chuc_danh3.Text = TorvoLor.ReportModel.Tieu_de_chuc_danh3
        Tieu_de_chuc_danh4.Text = TorvoLor.ReportModel.Tieu_de_chuc_danh4
        Tieu_de_nguoi_ky3.Text = TorvoLor.ReportModel.Tieu_de_nguoi_ki3
        Tieu_de_nguoi_ky4.Text = TorvoLor.ReportModel.Tieu_de_nguoi_ki4
        ' With an empty table the titles and signatures are still set, but the student fields keep
        ' their designer text.
        If dtMain.Rows.Count = 0 Then Exit Sub
        ' Any named header or footer control whose name matches a dtMain column takes that
        ' column's value from the first row. Unnamed controls and controls with no matching column
        ' are skipped.
        For Each c As XRControl In ReportHeader.Controls.Concat(ReportFooter.Controls)
            If c.Name <> "" AndAlso dtMain.Columns.Contains(c.Name) Then c.Text = dtMain.Rows(0)(c.Name).ToString
        Next
    End Sub

    ''' <summary>The subject rows.</summary>
    Public Sub SetupDatasource(ByVal dv As DataView)
        ' CType throws if the sub-report's source is not this type. The data source is assigned
        ' before binding() is called on it.
        Dim sub_report As TorvoLor.BangDiem_Tot_Nghiep_Full_Left = CType(XrSubreport1.ReportSource, TorvoLor.BangDiem_Tot_Nghiep_Full_Left)
        sub_report.DataSource = dv
        sub_report.binding()
    End Sub
End Class
