Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

''' <summary>
''' What the run-time table reports share: the report titles of the signed-in unit, the columns of
''' the next GarviLin_Report_Complex (HeaderTable, ListHeaderDynamicTable) and the preview call.
''' </summary>
Public NotInheritable Class ReportModel
#Region "Tiêu đề"
    Public Shared Tieu_de_ten_bo As String = ""
    Public Shared Tieu_de_ten_truong As String = ""
    Public Shared Tieu_de_chuc_danh1 As String = ""
    Public Shared Tieu_de_chuc_danh2 As String = ""
    Public Shared Tieu_de_chuc_danh3 As String = ""
    Public Shared Tieu_de_chuc_danh4 As String = ""
    Public Shared Tieu_de_nguoi_ki1 As String = ""
    Public Shared Tieu_de_nguoi_ki2 As String = ""
    Public Shared Tieu_de_nguoi_ki3 As String = ""
    Public Shared Tieu_de_nguoi_ki4 As String = ""
    Public Shared Tieu_de_noi_ki As String = ""

    ''' <summary>Reads the titles of the unit and user.</summary>
    Public Shared Sub GetReportHeader(ByVal ID_dv As String, ByVal UserID As Integer)
        Dim td As ESS.Objects.ESSBaoCaoTieuDe = New ESS.Bussines.BaoCaoTieuDe_Bussines(ID_dv, UserID).ESSBaoCaoTieuDe
        Tieu_de_ten_bo = td.Tieu_de_ten_bo
        Tieu_de_ten_truong = td.Tieu_de_ten_truong
        Tieu_de_chuc_danh1 = td.Tieu_de_chuc_danh1
        Tieu_de_chuc_danh2 = td.Tieu_de_chuc_danh2
        Tieu_de_chuc_danh3 = td.Tieu_de_chuc_danh3
        Tieu_de_chuc_danh4 = td.Tieu_de_chuc_danh4
        Tieu_de_nguoi_ki1 = td.Tieu_de_nguoi_ky1
        Tieu_de_nguoi_ki2 = td.Tieu_de_nguoi_ky2
        Tieu_de_nguoi_ki3 = td.Tieu_de_nguoi_ky3
        Tieu_de_nguoi_ki4 = td.Tieu_de_nguoi_ky4
        Tieu_de_noi_ki = td.Tieu_de_noi_ky
    End Sub
#End Region

#Region "Cột của bảng"
    ''' <summary>The columns in order; a "_dynamic…" key heads the next group of ListHeaderDynamicTable.</summary>
    Public Shared HeaderTable As New Dictionary(Of String, CellReport)
    Public Shared ListHeaderDynamicTable As New List(Of Dictionary(Of String, CellReport))

    Public Shared Sub Init()
        HeaderTable = New Dictionary(Of String, CellReport)
        ListHeaderDynamicTable = New List(Of Dictionary(Of String, CellReport))
    End Sub
#End Region

#Region "Xem, in"
    ''' <summary>Shows the report's preview: modal, or beside the screen when ShowDialog is False.</summary>
    Public Shared Sub PrintXtraReport(ByVal rpt As XtraReport, Optional ByVal ShowDialog As Boolean = True)
        If ShowDialog Then
            rpt.ShowPreviewDialog()
        Else
            rpt.ShowPreview()
        End If
    End Sub

    Public Shared Sub PrintXtraReport_v2(ByVal rpt As XtraReport, Optional ByVal ShowDialog As Boolean = True)
        PrintXtraReport(rpt, ShowDialog)
    End Sub
#End Region
End Class

''' <summary>One column of a GarviLin_Report_Complex: caption, width (0 shares what is left), field and format.</summary>
Public Class CellReport
    Public Property Caption As String
    Public Property Width As Single
    Public Property FieldName As String
    Public Property FormatString As String
    Public Property Alignment As TextAlignment
    Public Property Key As String
    Public Property Border As BorderSide
    Public Property Angle As Integer

    Public Sub New(ByVal Caption As String, ByVal Width As Single, ByVal FieldName As String, ByVal FormatString As String,
                   ByVal Alignment As TextAlignment, ByVal Key As String, ByVal Border As BorderSide, Optional ByVal Angle As Integer = 0)
        Me.Caption = Caption
        Me.Width = Width
        Me.FieldName = FieldName
        Me.FormatString = FormatString
        Me.Alignment = Alignment
        Me.Key = Key
        Me.Border = Border
        Me.Angle = Angle
    End Sub
End Class
