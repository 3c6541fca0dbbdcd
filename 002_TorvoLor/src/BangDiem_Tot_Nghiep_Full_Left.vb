''' <summary>
''' Binds six controls' Text to fields of DataSource, which is read once when binding runs, so it
''' must be set first.
''' </summary>
Public Class BangDiem_Tot_Nghiep_Full_Left

    Public Sub binding()
        Ten_mon.DataBindings.Add("Text", Me.DataSource, "Ten_mon")
        So_hoc_trinh.DataBindings.Add("Text", Me.DataSource, "So_hoc_trinh")
        ' Field names differ from control names here, for example Diem10 shows TBCMH.
        Diem10.DataBindings.Add("Text", Me.DataSource, "TBCMH")
        DiemChu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        Diem4.DataBindings.Add("Text", Me.DataSource, "Diem_so")
        So_thu_tu.DataBindings.Add("Text", Me.DataSource, "STT")
    End Sub

End Class
