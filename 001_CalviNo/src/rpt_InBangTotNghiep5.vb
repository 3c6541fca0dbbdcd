' Binds the Text of labels on a DevExpress report to same-named columns of the DataView passed to
' the constructor, and Binding reads the report's DataSource, so it runs only after that property
' is assigned.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraReports.UI
Public Class rpt_InBangTotNghiep5
#Region "component form"
    Public Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        ' Assigned before Binding runs, because each binding added there takes the DataSource
        ' property's value at that moment.
        DataSource = dv
        Binding()
    End Sub
    Sub Binding()
        f_tentruong.DataBindings.Add("Text", DataSource, "f_tentruong")
        f_tentruongta.DataBindings.Add("Text", DataSource, "f_tentruongta")
        f_hotenvn.DataBindings.Add("Text", DataSource, "f_hotenvn")
        f_hotenta.DataBindings.Add("Text", DataSource, "f_hotenta")
        ' The format string shows this value day first (dd-MM-yyyy), while the next line shows its
        ' column month first.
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
        f_sovaosota.DataBindings.Add("Text", DataSource, "f_sovaoso")
        ' Ngay, Thang and Nam each bind their own column rather than being split from one date
        ' value.
        Ngay.DataBindings.Add("Text", DataSource, "Ngay")
        Thang.DataBindings.Add("Text", DataSource, "Thang")
        Nam.DataBindings.Add("Text", DataSource, "Nam")
    End Sub
#End Region
End Class
