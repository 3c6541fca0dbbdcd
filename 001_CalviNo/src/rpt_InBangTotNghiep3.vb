''' <summary>
''' Builds a report whose constructor sets the given DataView as its data source and then calls
''' Binding, which ties each control's Text to a column of that source, mostly the column with the
''' control's own name.
''' </summary>
Public Class rpt_InBangTotNghiep3
    Public Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        ' This must be set before Binding runs, because each binding takes Me.DataSource as it is
        ' when the binding is added.
        Me.DataSource = dv
        Binding()
    End Sub
    Public Sub Binding()
        f_hieutruong.DataBindings.Add("Text", Me.DataSource, "f_hieutruong")
        f_hieutruongta.DataBindings.Add("Text", Me.DataSource, "f_hieutruongta")
        f_tentruong.DataBindings.Add("Text", Me.DataSource, "f_tentruong")
        f_tentruongta.DataBindings.Add("Text", Me.DataSource, "f_tentruongta")
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "f_hotenvn")
        ' Prints the birth date day first, so 5 March 2001 shows as 05-03-2001.
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "f_ngaysinh", "{0:dd-MM-yyyy}")
        f_phai.DataBindings.Add("Text", Me.DataSource, "f_phai")
        f_nganhdt.DataBindings.Add("Text", Me.DataSource, "f_nganhdt")
        f_xeploai.DataBindings.Add("Text", Me.DataSource, "f_xeploai")
        f_hedt.DataBindings.Add("Text", Me.DataSource, "f_hedt")
        f_hedtta.DataBindings.Add("Text", Me.DataSource, "f_hedtta")
        f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "f_nganhdtta")
        f_xeploaita.DataBindings.Add("Text", Me.DataSource, "f_xeploaita")
        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "f_sovaoso")
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "f_sovaoso")


        ' Day, month and year come from separate columns, each bound to its own control.
        Ngay.DataBindings.Add("Text", Me.DataSource, "Ngay")
        Thang.DataBindings.Add("Text", Me.DataSource, "Thang")
        Nam.DataBindings.Add("Text", Me.DataSource, "Nam")

        f_hotenta.DataBindings.Add("Text", Me.DataSource, "f_hotenta")
        ' Prints this date month first, so the same 5 March 2001 shows as 03-05-2001.
        f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "f_ngaysinhta", "{0:MM-dd-yyyy}")

    End Sub

End Class
