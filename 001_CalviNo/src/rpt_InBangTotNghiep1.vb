''' <summary>
''' Report layout whose constructor stores the passed DataView as its DataSource and then calls
''' Binding, which ties each control's Text to a named column of that source. Two date columns get
''' format strings, and a few columns feed more than one control.
''' </summary>
Public Class rpt_InBangTotNghiep1
    Sub New(Optional ByVal dv As DataView = Nothing)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = dv
        ' Binding must run after DataSource is assigned, because each Add call passes the
        ' DataSource value current at that moment.
        Binding()
    End Sub
    Sub Binding()
        Me.f_hieutruong.DataBindings.Add("Text", DataSource, "f_hieutruong")
        Me.f_hieutruongta.DataBindings.Add("Text", DataSource, "f_hieutruongta")
        Me.f_tentruong.DataBindings.Add("Text", DataSource, "f_tentruong")
        Me.f_tentruongta.DataBindings.Add("Text", DataSource, "f_tentruongta")
        Me.f_hotenvn.DataBindings.Add("Text", DataSource, "f_hotenvn")
        ' The format string orders the date day first, so 5 March 2000 shows as 05-03-2000.
        Me.f_ngaysinh.DataBindings.Add("Text", DataSource, "f_ngaysinh", "{0:dd-MM-yyyy}")
        Me.f_phai.DataBindings.Add("Text", DataSource, "f_phai")
        Me.f_nganhdt.DataBindings.Add("Text", DataSource, "f_nganhdt")
        Me.f_xeploai.DataBindings.Add("Text", DataSource, "f_xeploai")
        Me.f_hedt.DataBindings.Add("Text", DataSource, "f_hedt")
        Me.f_hedtta.DataBindings.Add("Text", DataSource, "f_hedtta")
        Me.f_nganhdtta.DataBindings.Add("Text", DataSource, "f_nganhdtta")
        Me.f_xeploaita.DataBindings.Add("Text", DataSource, "f_xeploaita")
        Me.f_sovaoso.DataBindings.Add("Text", DataSource, "f_sovaoso")
        Me.f_sovaosota.DataBindings.Add("Text", DataSource, "f_sovaoso")
        Me.Ngay.DataBindings.Add("Text", DataSource, "Ngay")
        Me.Thang.DataBindings.Add("Text", DataSource, "Thang")
        Me.Nam.DataBindings.Add("Text", DataSource, "Nam")
        Me.f_namtienganh.DataBindings.Add("Text", DataSource, "f_namtienganh")
        Me.f_namtotnghiep.DataBindings.Add("Text", DataSource, "Nam")
        Me.f_namtotnghiepta.DataBindings.Add("Text", DataSource, "Nam")
        Me.f_hotenta.DataBindings.Add("Text", DataSource, "f_hotenta")
        Me.f_phaita.DataBindings.Add("Text", DataSource, "f_phaita")
        ' This format puts the month first, so the same date 5 March 2000 shows as 03-05-2000
        ' here.
        Me.f_ngaysinhta.DataBindings.Add("Text", DataSource, "f_ngaysinhta", "{0:MM-dd-yyyy}")

    End Sub

End Class
