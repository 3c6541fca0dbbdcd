' Builds a printable report by filling the designer-created labels with heading and signature
' texts from the caller and keeping two optional data views in fields for the rest of the partial
' class. The constructor must call InitializeComponent first, because every label it sets is
' created there. The seven Tieu_de texts default to empty strings and both data views default to
' Nothing, so callers can leave them out.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_Nhom
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Starts at zero for each new report instance.
    ''' </summary>
    Dim count As Int32 = 0
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, _
                   ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, _
                   ByVal Tieu_de_chuc_danh4 As String, ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, _
                   ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, ByVal Tieu_de_noi_ky As String, _
                   Optional ByVal Tieu_de1 As String = "", _
                   Optional ByVal Tieu_de2 As String = "", _
                   Optional ByVal Tieu_de3 As String = "", _
                   Optional ByVal Tieu_de4 As String = "", _
                   Optional ByVal Tieu_de5 As String = "", _
                   Optional ByVal Tieu_de6 As String = "", _
                   Optional ByVal Tieu_de7 As String = "", _
                   Optional ByVal dvColTP As DataView = Nothing, Optional ByVal dvColThi As DataView = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban
        ' The same Tieu_de_phong_ban text also goes into a second label, so both places show it.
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
        ' This date is not passed in; it comes from GetReportDate when the report object is built.
        Tieu_de_ngay_ky.Text = GetReportDate()
        ' Either view may be Nothing when the caller omits it, so code that reads dvTP or dvThi
        ' must allow for that.
        Me.dvTP = dvColTP
        Me.dvThi = dvColThi
    End Sub

End Class
