Imports DevExpress.XtraReports.UI

''' <summary>Showing reports and their titles.</summary>
Partial Public Module mdlCommon
#Region "Report"
    ''' <summary>Shows the report's preview: modal, or beside the screen when ShowDialog is False.</summary>
    Public Sub PrintXtraReport(ByVal rpt As XtraReport, Optional ByVal ShowDialog As Boolean = True)
        TorvoLor.ReportModel.PrintXtraReport(rpt, ShowDialog)
    End Sub

    ''' <summary>Builds the report's document without showing it; the caller prints it.</summary>
    Public Sub Hide_PrintXtraReport(ByVal rpt As XtraReport)
        rpt.CreateDocument()
    End Sub

    ''' <summary>Reads the signed-in unit's report titles into the gTieu_de_* globals.</summary>
    Public Sub GetReportHeader()
        Dim td As ESS.Objects.ESSBaoCaoTieuDe = New ESS.Bussines.BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID).ESSBaoCaoTieuDe
        gTieu_de_ten_truong = td.Tieu_de_ten_truong
        gTieu_de_noi_ki = td.Tieu_de_noi_ky
        gTieu_de_chuc_danh3 = td.Tieu_de_chuc_danh3
        gTieu_de_chuc_danh4 = td.Tieu_de_chuc_danh4
        gTieu_de_nguoi_ki3 = td.Tieu_de_nguoi_ky3
        gTieu_de_nguoi_ki4 = td.Tieu_de_nguoi_ky4
    End Sub

    ''' <summary>Gives every row of the label's data a column Ten_cot holding Gia_tri, and binds the label to it.</summary>
    Public Sub AddDataBinding(ByVal lbl As XRLabel, ByVal DataSource As Object, ByVal Gia_tri As String, ByVal Ten_cot As String, ByVal FormatString As String)
        Dim dt As DataTable = If(TypeOf DataSource Is DataView, CType(DataSource, DataView).Table, TryCast(DataSource, DataTable))
        If Not dt.Columns.Contains(Ten_cot) Then dt.Columns.Add(Ten_cot)
        For Each r As DataRow In dt.Rows
            r(Ten_cot) = Gia_tri
        Next
        lbl.DataBindings.Add("Text", DataSource, Ten_cot, FormatString)
    End Sub
#End Region
End Module
