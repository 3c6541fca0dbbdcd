' Binds the report's cells to columns of its data source, with score columns shown to one decimal
' place, and groups rows by the ThongTin_Ky column. The grouping is added in binding() and, if
' still missing, again just before the group header prints. binding() passes the DataSource it
' holds at call time, so DataSource must be set first.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Public Class rptMARK_BangDiemSinhVien_Sub_KyNam_He4
    Private count As Integer = 0
    Public Sub binding()
        TT.DataBindings.Add("Text", DataSource, "TT")
        Ky_hieu.DataBindings.Add("Text", DataSource, "Ky_hieu")
        Ten_mon.DataBindings.Add("Text", DataSource, "Ten_mon")
        So_hoc_trinh.DataBindings.Add("Text", DataSource, "So_hoc_trinh")
        Nhom.DataBindings.Add("Text", DataSource, "Nhom")
        Ty_le.DataBindings.Add("Text", DataSource, "Ty_le")
        ' The n1 format prints one decimal digit, so a score of 8 shows as 8.0.
        X.DataBindings.Add("Text", DataSource, "Diem", "{0:n1}")
        Y1.DataBindings.Add("Text", DataSource, "DiemThi_L1", "{0:n1}")
        Z1.DataBindings.Add("Text", DataSource, "TBCHT_L1", "{0:n1}")
        Y2.DataBindings.Add("Text", DataSource, "DiemThi_L2", "{0:n1}")
        Z2.DataBindings.Add("Text", DataSource, "TBCHT_L2", "{0:n1}")
        Z.DataBindings.Add("Text", DataSource, "TBCMH_Max", "{0:n1}")
        Diem_so_max.DataBindings.Add("Text", DataSource, "Diem_so_max", "{0:n1}")
        Header_ky.DataBindings.Add("Text", DataSource, "ThongTin_Ky")
        Footer_ky.DataBindings.Add("Text", DataSource, "ThongTin_Diem")
        ' The count check keeps a repeat call from adding a second grouping on the same column.
        If GroupHeader1.GroupFields.Count = 0 Then
            GroupHeader1.GroupFields.Add(New GroupField("ThongTin_Ky"))
        End If

    End Sub

    Private Sub GroupHeader1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles GroupHeader1.BeforePrint
        Dim groupField1 As New GroupField("ThongTin_Ky")

        ' The field is only added when none exists, so rows still group by term even if binding()
        ' never ran.
        If GroupHeader1.GroupFields.Count = 0 Then
            GroupHeader1.GroupFields.Add(groupField1)
        End If
    End Sub
End Class
