' Binds the Text of each control in this report section to a column of the current DataSource, so
' binding must be called only after DataSource is assigned.
Partial Public Class rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC3Nam_Sub

    Public Sub binding()

        So_thu_tu.DataBindings.Add("Text", DataSource, "STT")
        Ten_mon.DataBindings.Add("Text", DataSource, "Ten_mon")
        ' The n1 format gives one decimal place with group separators, so a value of 3 prints as
        ' 3.0 under a culture that uses a dot.
        So_hoc_trinh.DataBindings.Add("Text", DataSource, "So_hoc_trinh", "{0:n1}")
        ' Each field name here has a C-suffixed partner, and both are bound to controls with
        ' matching names.
        Ky1_1.DataBindings.Add("Text", DataSource, "Ky1_1")
        Ky1_1C.DataBindings.Add("Text", DataSource, "Ky1_1C")

        Ky2_1.DataBindings.Add("Text", DataSource, "Ky2_1")
        Ky2_1C.DataBindings.Add("Text", DataSource, "Ky2_1C")

        Ky1_2.DataBindings.Add("Text", DataSource, "Ky1_2")
        Ky1_2C.DataBindings.Add("Text", DataSource, "Ky1_2C")

        Ky2_2.DataBindings.Add("Text", DataSource, "Ky2_2")
        Ky2_2C.DataBindings.Add("Text", DataSource, "Ky2_2C")


        Ky1_3.DataBindings.Add("Text", DataSource, "Ky1_3")
        Ky1_3C.DataBindings.Add("Text", DataSource, "Ky1_3C")

        Ky2_3.DataBindings.Add("Text", DataSource, "Ky2_3")
        Ky2_3C.DataBindings.Add("Text", DataSource, "Ky2_3C")

    End Sub

End Class
