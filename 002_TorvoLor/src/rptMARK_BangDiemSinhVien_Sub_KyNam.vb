' Lays out a DevExpress subreport that lists a student's subjects and scores, grouped into one
' section per term.
Imports DevExpress.XtraReports.UI
Public Class rptMARK_BangDiemSinhVien_Sub_KyNam

    Dim count As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Groups rows by ThongTin_Ky, so each distinct term value starts a new group header.
        Dim ngroup As New DevExpress.XtraReports.UI.GroupField("ThongTin_Ky")
        Me.GroupHeader1.GroupFields.Add(ngroup)
    End Sub

    ''' <summary>
    ''' Reads Me.DataSource at call time, so call it after the data source is assigned.
    ''' </summary>
    Public Sub binding()
        TT.DataBindings.Add("Text", Me.DataSource, "TT")
        Ky_hieu.DataBindings.Add("Text", Me.DataSource, "Ky_hieu")
        Ten_mon.DataBindings.Add("Text", Me.DataSource, "Ten_mon")
        So_hoc_trinh.DataBindings.Add("Text", Me.DataSource, "So_hoc_trinh")
        Nhom.DataBindings.Add("Text", Me.DataSource, "Nhom")
        Ty_le.DataBindings.Add("Text", Me.DataSource, "Ty_le")
        ' Scores show one decimal place, so 7.46 appears as 7.5.
        X.DataBindings.Add("Text", Me.DataSource, "Diem", "{0:n1}")
        Y.DataBindings.Add("Text", Me.DataSource, "DiemThi_L1", "{0:n1}")
        Y2.DataBindings.Add("Text", Me.DataSource, "DiemThi_L2", "{0:n1}")
        Z.DataBindings.Add("Text", Me.DataSource, "TBCMH_Max", "{0:n1}")
        Header_ky.DataBindings.Add("Text", Me.DataSource, "ThongTin_Ky")
        Footer_ky.DataBindings.Add("Text", Me.DataSource, "ThongTin_Diem")
    End Sub

End Class
