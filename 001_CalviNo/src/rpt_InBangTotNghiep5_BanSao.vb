' Builds the report from an optional DataView set as its DataSource in the constructor, then binds
' each label's Text to a same-named column, with Vietnamese and foreign-language labels paired per
' field. Binding must run after InitializeComponent, which creates the labels it binds.
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Public Class rpt_InBangTotNghiep5_BanSao

    Sub New(Optional dv As DataView = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = dv
        ' Each binding is added against whatever DataSource holds at this point, so the assignment
        ' above must come first.
        Binding()

    End Sub

    Sub Binding()
        f_tentruong.DataBindings.Add("Text", DataSource, "f_tentruong")
        f_tentruongta.DataBindings.Add("Text", DataSource, "f_tentruongta")
        f_hotenvn.DataBindings.Add("Text", DataSource, "f_hotenvn")
        f_hotenta.DataBindings.Add("Text", DataSource, "f_hotenta")
        ' The two birth dates differ in order: 2000-03-05 prints 05-03-2000 here and 03-05-2000
        ' below.
        f_ngaysinh.DataBindings.Add("Text", DataSource, "f_ngaysinh", "{0:dd-MM-yyyy}")
        f_ngaysinhta.DataBindings.Add("Text", DataSource, "f_ngaysinhta", "{0:MM-dd-yyyy}")
        f_phai.DataBindings.Add("Text", DataSource, "f_phai")
        f_nganhdt.DataBindings.Add("Text", DataSource, "f_nganhdt")
        f_xeploai.DataBindings.Add("Text", DataSource, "f_xeploai")

        f_hedt.DataBindings.Add("Text", DataSource, "f_hedt")
        f_hedtta.DataBindings.Add("Text", DataSource, "f_hedtta")
        f_nganhdtta.DataBindings.Add("Text", DataSource, "f_nganhdtta")
        f_xeploaita.DataBindings.Add("Text", DataSource, "f_xeploaita")

        f_sovaoso.DataBindings.Add("Text", DataSource, "f_sovaoso")
        ' The foreign-language register and serial labels bind the same columns as their
        ' Vietnamese counterparts, so each pair shows identical text.
        f_sovaosota.DataBindings.Add("Text", DataSource, "f_sovaoso")
        f_so_hieu.DataBindings.Add("Text", DataSource, "f_so_hieu")
        f_so_hieuta.DataBindings.Add("Text", DataSource, "f_so_hieu")

        Ngay.DataBindings.Add("Text", DataSource, "Ngay")
        Thang.DataBindings.Add("Text", DataSource, "Thang")
        Nam.DataBindings.Add("Text", DataSource, "Nam")
    End Sub

End Class
