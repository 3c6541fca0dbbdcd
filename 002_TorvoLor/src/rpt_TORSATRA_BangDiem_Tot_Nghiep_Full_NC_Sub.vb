''' <summary>
''' Binds each cell of this report section's row to the same-named column of the report's DataSource
''' (serial number from "STT"), passing Me.DataSource as it is when binding runs, so the data source
''' must be assigned before this is called.
''' </summary>
Public Class rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC_Sub

    Public Sub binding()
        ' The designer's report-wide record number numbers the rows.
        Me.So_thu_tu.DataBindings.Add("Text", Me.DataSource, "STT")
        Me.Ten_mon.DataBindings.Add("Text", Me.DataSource, "Ten_mon")
        ' The "{0:n1}" format shows one decimal place, so 3 prints as "3.0".
        Me.So_hoc_trinh.DataBindings.Add("Text", Me.DataSource, "So_hoc_trinh", "{0:n1}")
        ' Ten cells, Ky1_1 through Ky2_5, are bound as pairs with indexes 1 to 5, each to its own
        ' column.
        Me.Ky1_1.DataBindings.Add("Text", Me.DataSource, "Ky1_1")
        Me.Ky2_1.DataBindings.Add("Text", Me.DataSource, "Ky2_1")
        Me.Ky1_2.DataBindings.Add("Text", Me.DataSource, "Ky1_2")
        Me.Ky2_2.DataBindings.Add("Text", Me.DataSource, "Ky2_2")
        Me.Ky1_3.DataBindings.Add("Text", Me.DataSource, "Ky1_3")
        Me.Ky2_3.DataBindings.Add("Text", Me.DataSource, "Ky2_3")
        Me.Ky1_4.DataBindings.Add("Text", Me.DataSource, "Ky1_4")
        Me.Ky2_4.DataBindings.Add("Text", Me.DataSource, "Ky2_4")
        Me.Ky1_5.DataBindings.Add("Text", Me.DataSource, "Ky1_5")
        Me.Ky2_5.DataBindings.Add("Text", Me.DataSource, "Ky2_5")
    End Sub
End Class
