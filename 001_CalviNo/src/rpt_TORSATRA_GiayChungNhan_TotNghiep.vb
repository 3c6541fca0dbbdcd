Imports DevExpress.XtraReports.UI

''' <summary>The graduation certificate, one page per row of the diploma sheet.</summary>
Public Class rpt_TORSATRA_GiayChungNhan_TotNghiep
    Inherits XtraReport

    Public Sub New(ByVal dv As DataView)
        InitializeComponent()
        ' The certificate title is fixed here, not taken from the data.
        Tieu_de1.Text = "GIẤY CHỨNG NHẬN TỐT NGHIỆP TẠM THỜI"
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        Tieu_de_chuc_danh4.Text = gTieu_de_chuc_danh4
        Me.DataSource = dv
        ' Each label is bound to the dv column with the same name as the label, so renaming a
        ' label means renaming its column too.
        For Each l As XRLabel In {f_tentruong, f_hotenvn, f_ngaysinh, f_phai, f_nganhdt, f_hedt, f_xeploai, f_sovaoso, Ngay, Thang, Nam, f_hieutruong}
            l.DataBindings.Add("Text", dv, l.Name)
        Next
    End Sub
End Class
