Imports DevExpress.XtraReports.UI

''' <summary>Per class: the students reviewed and how many are at each warning level, with totals.</summary>
Public Class rptTongHopKetQuaCanhBao_TheoLop
    Inherits XtraReport

    Public Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String)
        InitializeComponent()
        Me.Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        ' Me is required because the constructor's Tieu_de1 and Tieu_de2 parameters hide the
        ' controls of the same name.
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki & GetReportDate()
        Tieu_de_chuc_danh3.Text = gTieu_de_chuc_danh3
        Tieu_de_chuc_danh4.Text = gTieu_de_chuc_danh4
        Tieu_de_nguoi_ky3.Text = gTieu_de_nguoi_ki3
        Tieu_de_nguoi_ky4.Text = gTieu_de_nguoi_ki4
        Me.DataSource = dv
        ' STT gives each class row its running number across the report.
        STT.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.RecordNumber, "")
        ' Binding by c.Name ties each cell to the dv column of the same name, so cell and column
        ' names must stay in step.
        For Each c As XRTableCell In {Ten_he, Khoa_hoc, Ten_lop, So_sv, So_binh_thuong, So_canh_bao1, So_canh_bao2, So_thoi_hoc}
            c.DataBindings.Add("Text", dv, c.Name)
        Next
        ' Footer cells named "z" plus a column name get that column through Substring(1), then sum
        ' it over all rows: for example zSo_thoi_hoc totals So_thoi_hoc.
        For Each c As XRTableCell In {zSo_sv, zSo_binh_thuong, zSo_canh_bao1, zSo_canh_bao2, zSo_thoi_hoc}
            c.DataBindings.Add("Text", dv, c.Name.Substring(1))
            c.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.Sum, "")
        Next
    End Sub
End Class
