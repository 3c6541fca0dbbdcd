' Fills a DevExpress report's controls from the columns of a DataView. The constructor sets the
' view as the report's data source and then calls Binding, which ties each control's Text to one
' named column of that source.
Imports DevExpress.XtraReports.UI

Public Class rpt_InBangTotNghiep4

    Public Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        ' Must come before Binding, because each Add call is passed the value Me.DataSource holds
        ' at that moment.
        Me.DataSource = dv
        Binding()
    End Sub


    Public Sub Binding()

        f_tentruong.DataBindings.Add("Text", Me.DataSource, "f_tentruong")
        f_tentruongta.DataBindings.Add("Text", Me.DataSource, "f_tentruongta")
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "f_hotenvn")
        f_hotenta.DataBindings.Add("Text", Me.DataSource, "f_hotenta")
        ' A date of 5 March 2001 shows here as 05-03-2001, day first.
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "f_ngaysinh", "{0:dd-MM-yyyy}")
        ' Month comes first in this field, so the same 5 March 2001 shows as 03-05-2001.
        f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "f_ngaysinhta", "{0:MM-dd-yyyy}")
        f_phai.DataBindings.Add("Text", Me.DataSource, "f_phai")
        f_nganhdt.DataBindings.Add("Text", Me.DataSource, "f_nganhdt")
        f_xeploai.DataBindings.Add("Text", Me.DataSource, "f_xeploai")
        f_hedt.DataBindings.Add("Text", Me.DataSource, "f_hedt")
        f_hedtta.DataBindings.Add("Text", Me.DataSource, "f_hedtta")
        f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "f_nganhdtta")
        f_xeploaita.DataBindings.Add("Text", Me.DataSource, "f_xeploaita")
        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "f_sovaoso")
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "f_sovaoso")
        Ngay.DataBindings.Add("Text", Me.DataSource, "Ngay")
        Thang.DataBindings.Add("Text", Me.DataSource, "Thang")
        Nam.DataBindings.Add("Text", Me.DataSource, "Nam")

    End Sub


End Class
