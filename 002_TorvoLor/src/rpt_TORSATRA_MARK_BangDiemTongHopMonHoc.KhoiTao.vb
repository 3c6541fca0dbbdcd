' Builds a DevExpress report, filling its heading, title and signer labels from constructor
' arguments and keeping an optional DataView in dv. The order of steps matters: count is reset,
' InitializeComponent runs, and only then are label texts assigned, so they are written to the
' controls it sets up.
Partial Public Class rpt_TORSATRA_MARK_BangDiemTongHopMonHoc
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' The twelve leading strings are required, while the seven Tieu_de parameters and dvCol are
    ''' optional, so callers may omit them.
    ''' </summary>
    Sub New(ByVal Tieu_de_ten_bo As String, _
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
          Optional ByVal Tieu_de7 As String = "", Optional ByVal dvCol As System.Data.DataView = Nothing)
        count = 0
        InitializeComponent()
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban
        ' One Tieu_de_phong_ban argument fills two labels, Tieu_de_phong_ban and
        ' Tieu_de_phong_ban1.
        Me.Tieu_de_phong_ban1.Text = Tieu_de_phong_ban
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
        ' This is the only label not taken from a parameter; its text comes from GetReportDate.
        Me.Tieu_de_ngay_ky.Text = GetReportDate()

        ' dv holds Nothing when no DataView is passed.
        dv = dvCol
    End Sub
End Class
