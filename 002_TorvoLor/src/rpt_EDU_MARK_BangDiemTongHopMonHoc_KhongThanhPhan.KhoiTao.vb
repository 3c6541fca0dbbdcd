' Builds the report by running the designer setup and then copying each caller-supplied string
' into the label of the same name. The Tieu_de_phong_ban text fills two labels, Tieu_de_ngay_ky is
' filled from mdlCommon.GetReportDate, and the optional DataView is stored in dv.
Imports DevExpress.Utils
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.Data

Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_KhongThanhPhan
    Inherits DevExpress.XtraReports.UI.XtraReport

    Dim count As Integer = 0

    ''' <summary>
    ''' Tieu_de1 through Tieu_de7 default to empty strings, so any omitted heading leaves its label
    ''' blank.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, _
                   ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, _
                   ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, _
                   ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", _
                   Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", _
                   Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "", Optional ByVal dvCol As DataView = Nothing)
        InitializeComponent()
        ' InitializeComponent must come first because it creates the labels assigned here;
        ' assigning before it would dereference Nothing.
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban
        ' Tieu_de_phong_ban1 repeats the same Tieu_de_phong_ban argument in a second place on the
        ' report.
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
        ' This label's text is not taken from the caller but computed once at construction.
        Tieu_de_ngay_ky.Text = mdlCommon.GetReportDate()
        ' When dvCol is omitted, dv is still assigned and holds Nothing.
        dv = dvCol
    End Sub
End Class
