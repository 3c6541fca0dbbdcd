' Builds a report whose text fields show columns from the DataView given to the constructor. The
' constructor sets that view as the report's DataSource and then calls Binding, which ties each
' field's Text to a column. Several fields share one column.
Imports CalneTix
Imports System.Data.SqlClient
Imports ZendeNia.Class_Utility
Imports ZendeNia.Class_Message
Public Class rpt_InBangTotNghiep2
    Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        ' DataSource must be assigned before Binding runs, because each binding is created against
        ' the current DataSource.
        DataSource = dv
        Me.Binding()
    End Sub
    Sub Binding()
        f_hieutruong.DataBindings.Add("Text", DataSource, "f_hieutruong")
        f_hieutruongta.DataBindings.Add("Text", DataSource, "f_hieutruongta")
        f_tentruong.DataBindings.Add("Text", DataSource, "f_tentruong")
        f_tentruongta.DataBindings.Add("Text", DataSource, "f_tentruongta")
        f_hotenvn.DataBindings.Add("Text", DataSource, "f_hotenvn")
        ' Shows the date as day-month-year, so 5 March 2001 appears as 05-03-2001.
        f_ngaysinh.DataBindings.Add("Text", DataSource, "f_ngaysinh", "{0:dd-MM-yyyy}")
        f_phai.DataBindings.Add("Text", DataSource, "f_phai")
        f_nganhdt.DataBindings.Add("Text", DataSource, "f_nganhdt")
        f_xeploai.DataBindings.Add("Text", DataSource, "f_xeploai")
        f_hedt.DataBindings.Add("Text", DataSource, "f_hedt")
        f_hedtta.DataBindings.Add("Text", DataSource, "f_hedtta")
        f_nganhdtta.DataBindings.Add("Text", DataSource, "f_nganhdtta")
        f_xeploaita.DataBindings.Add("Text", DataSource, "f_xeploaita")
        f_sovaoso.DataBindings.Add("Text", DataSource, "f_sovaoso")
        ' Reads the same column as f_sovaoso above, so both fields show one value.
        f_sovaosota.DataBindings.Add("Text", DataSource, "f_sovaoso")
        Ngay.DataBindings.Add("Text", DataSource, "Ngay")
        Thang.DataBindings.Add("Text", DataSource, "Thang")
        Nam.DataBindings.Add("Text", DataSource, "Nam")
        ' The "Nam" column feeds three fields: Nam and both graduation-year fields.
        f_namtotnghiep.DataBindings.Add("Text", DataSource, "Nam")
        f_namtotnghiepta.DataBindings.Add("Text", DataSource, "Nam")
        f_hotenta.DataBindings.Add("Text", DataSource, "f_hotenta")
        ' Shows the date as month-day-year, so 5 March 2001 appears as 03-05-2001.
        f_ngaysinhta.DataBindings.Add("Text", DataSource, "f_ngaysinhta", "{0:MM-dd-yyyy}")

    End Sub
End Class
