' Builds the report by first calling InitializeComponent, then copying the caller's heading,
' title, signer and place strings into the report's label controls of the same names. It then
' fills the signing-date label from GetReportDate and keeps the two optional DataViews in dvTP and
' dvThi. The labels exist only after InitializeComponent runs, so every assignment must come after
' it.
Imports TELVILIO.Utils
Imports DevExpress.XtraReports.UI
Imports TELVILIO.Utils.mdlCommon
Imports TELVILIO.Objects
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_LT
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' The twelve leading strings are required. Tieu_de1 to Tieu_de7 default to empty text and both
    ''' DataViews default to Nothing, so callers can pass only the headings they need.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, _
                   ByVal Tieu_de_ten_truong As String, _
                   ByVal Tieu_de_phong_ban As String, _
                   ByVal Tieu_de_chuc_danh1 As String, _
                   ByVal Tieu_de_chuc_danh2 As String, _
                   ByVal Tieu_de_chuc_danh3 As String, _
                   ByVal Tieu_de_chuc_danh4 As String, _
                   ByVal Tieu_de_nguoi_ky1 As String, _
                   ByVal Tieu_de_nguoi_ky2 As String, _
                   ByVal Tieu_de_nguoi_ky3 As String, _
                   ByVal Tieu_de_nguoi_ky4 As String, _
                   ByVal Tieu_de_noi_ky As String, _
                   Optional ByVal Tieu_de1 As String = "", _
                   Optional ByVal Tieu_de2 As String = "", _
                   Optional ByVal Tieu_de3 As String = "", _
                   Optional ByVal Tieu_de4 As String = "", _
                   Optional ByVal Tieu_de5 As String = "", _
                   Optional ByVal Tieu_de6 As String = "", _
                   Optional ByVal Tieu_de7 As String = "", _
                   Optional ByVal dvColTP As DataView = Nothing, _
                   Optional ByVal dvColThi As DataView = Nothing)
        InitializeComponent()
        ' Me. is required because each parameter has the same name as a control. Without it, the
        ' name resolves to the String parameter instead of the label.
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban
        ' Tieu_de_phong_ban1 has no parameter of its own, so it shows the same text as
        ' Tieu_de_phong_ban. It needs no Me. because no parameter shares its name.
        Tieu_de_phong_ban1.Text = Tieu_de_phong_ban
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de3.Text = Tieu_de3
        Me.Tieu_de4.Text = Tieu_de4
        Me.Tieu_de5.Text = Tieu_de5
        Me.Tieu_de6.Text = Tieu_de6
        Me.Tieu_de7.Text = Tieu_de7
        Me.Tieu_de_chuc_danh1.Text = Tieu_de_chuc_danh1
        Me.Tieu_de_chuc_danh2.Text = Tieu_de_chuc_danh2
        Me.Tieu_de_chuc_danh3.Text = Tieu_de_chuc_danh3
        Me.Tieu_de_chuc_danh4.Text = Tieu_de_chuc_danh4

        Me.Tieu_de_nguoi_ky1.Text = Tieu_de_nguoi_ky1
        Me.Tieu_de_nguoi_ky2.Text = Tieu_de_nguoi_ky2
        Me.Tieu_de_nguoi_ky3.Text = Tieu_de_nguoi_ky3
        Me.Tieu_de_nguoi_ky4.Text = Tieu_de_nguoi_ky4

        Me.Tieu_de_noi_ky.Text = Tieu_de_noi_ky
        ' The date label's text comes from GetReportDate rather than from any caller argument.
        Tieu_de_ngay_ky.Text = GetReportDate()
        ' The DataViews are stored as given, so a caller that omits them leaves dvTP and dvThi as
        ' Nothing.
        dvTP = dvColTP
        dvThi = dvColThi
    End Sub
    ''' <summary>
    ''' count starts at 0 for each report instance, because field initializers run as part of
    ''' construction.
    ''' </summary>
    Dim count As Integer = 0
End Class
