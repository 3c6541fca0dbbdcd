' Binds each cell of this DevExpress sub-report to a column of its own DataSource, so every data
' row prints one subject line.
Imports DevExpress.XtraReports.UI


Public Class BangDiem_Chung_Chi_Full_Sub
    ''' <summary>
    ''' Call only after DataSource is set, because each binding receives the value Me.DataSource
    ''' holds at this moment.
    ''' </summary>
    Public Sub binding()
        Ten_mon.DataBindings.Add("Text", Me.DataSource, "Ten_mon")
        So_hoc_trinh.DataBindings.Add("Text", Me.DataSource, "So_hoc_trinh")
        ' Diem10 shows the TBCMH column.
        Diem10.DataBindings.Add("Text", Me.DataSource, "TBCMH")
        Diem4.DataBindings.Add("Text", Me.DataSource, "Diem4")
        DiemChu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        ' The designer's per-page record number numbers the rows.
        So_thu_tu.DataBindings.Add("Text", Me.DataSource, "STT")
    End Sub
End Class
