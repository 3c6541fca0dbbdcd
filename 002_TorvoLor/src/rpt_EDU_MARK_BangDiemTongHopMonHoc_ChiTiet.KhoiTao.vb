' Builds a DevExpress report whose constructor copies the caller's heading, title and signer
' strings into the matching labels, fills the signing-date label from GetReportDate, and stores an
' optional data view in dv for the rest of the class.
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_ChiTiet
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' The seven Tieu_de parameters default to empty strings, so a caller can leave heading labels
    ''' blank. dvCol defaults to Nothing.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "", Optional ByVal dvCol As DataView = Nothing)
        count = 0
        InitializeComponent()
        ' Each parameter shadows the label field of the same name, so Me is needed to reach the
        ' label rather than the String argument.
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban
        ' The department text is shown twice. This second label has no same-named parameter, so it
        ' needs no Me.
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
        Tieu_de_ngay_ky.Text = GetReportDate()
        ' Stored as passed, so dv is Nothing when the caller omits dvCol.
        dv = dvCol
    End Sub

End Class
