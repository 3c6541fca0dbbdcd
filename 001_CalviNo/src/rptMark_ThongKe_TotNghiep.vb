Imports DevExpress.XtraReports.UI

''' <summary>Graduates per programme and round by classification, with totals.</summary>
Public Class rptMark_ThongKe_TotNghiep
    Inherits XtraReport

    Public Sub New(ByVal dv As DataView)
        InitializeComponent()
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        Tieu_de1.Text = "THỐNG KÊ XẾP LOẠI TỐT NGHIỆP"
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki & GetReportDate()
        Tieu_de_chuc_danh3.Text = gTieu_de_chuc_danh3
        Tieu_de_chuc_danh4.Text = gTieu_de_chuc_danh4
        Tieu_de_nguoi_ky3.Text = gTieu_de_nguoi_ki3
        Tieu_de_nguoi_ky4.Text = gTieu_de_nguoi_ki4
        Me.DataSource = dv
        ' Each cell is bound to the column that shares its name, so renaming a cell or a column
        ' silently breaks its binding.
        For Each c As XRTableCell In {Ten_he, Ten_khoa, Ten_nganh, Chuyen_nganh, Nam_hoc, Lan_thu, Tong_so, Xuat_sac, Gioi, Kha, Trung_binh_kha, Trung_binh}
            c.DataBindings.Add("Text", dv, c.Name)
        Next
        ' Footer total cells are named "z" plus a column name. Substring(1) strips the "z", so
        ' zGioi binds Gioi, and the Sum summary adds that column over every row of the report.
        For Each c As XRTableCell In {zTong_so, zXuat_sac, zGioi, zKha, zTrung_binh_kha, zTrung_binh}
            c.DataBindings.Add("Text", dv, c.Name.Substring(1))
            c.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.Sum, "")
        Next
    End Sub
End Class
