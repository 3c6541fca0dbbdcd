' Builds a DevExpress report and fills its title and signature labels from the constructor
' arguments. The constructor sets the count field to zero and creates the controls. It copies each
' heading, job title and signer string into the label of the same name, then takes the signing
' date from mdlCommon.GetReportDate. It stores the two optional DataViews in dvTP and dvThi for
' the rest of the class.
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, _
                   ByVal Tieu_de_phong_ban As String, _
                    ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, _
                    ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, _
                    ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, _
                    ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, _
                   ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", _
                   Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", _
                   Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "", _
                   Optional ByVal dvColTP As DataView = Nothing, Optional ByVal dvColThi As DataView = Nothing)
        count = 0
        InitializeComponent()
        ' Me. selects the report's label, since the parameter with the same name hides it inside
        ' this constructor.
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban
        ' The department title is written to two labels.
        Me.Tieu_de_phong_ban1.Text = Tieu_de_phong_ban
        ' Tieu_de1 to Tieu_de7 default to an empty string, so omitted titles leave their labels
        ' blank.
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
        Me.Tieu_de_ngay_ky.Text = mdlCommon.GetReportDate()

        ' Both views default to Nothing and are stored unchecked, so dvTP and dvThi can be
        ' Nothing.
        dvTP = dvColTP
        dvThi = dvColThi
    End Sub

End Class
