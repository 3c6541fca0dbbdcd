Imports DevExpress.XtraReports.UI

''' <summary>
''' List of the reviewed students at one warning level (Lan_canh_bao): level 1 here; the level-2
''' and expulsion lists derive from it.
''' </summary>
Public Class rptMark_DanhSachCanhBao1
    Inherits XtraReport

    Public Sub New(ByVal dv As DataView)
        Me.New(dv, "DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KẾT QUẢ HỌC TẬP LẦN 1", "Lan_canh_bao = 1")
    End Sub

    ''' <summary>
    ''' Shared by the level-2 and expulsion subclasses. Loc is a DataView row-filter expression on
    ''' Lan_canh_bao, and Tieu_de becomes the report title.
    ''' </summary>
    Protected Sub New(ByVal dv As DataView, ByVal Tieu_de As String, ByVal Loc As String)
        InitializeComponent()
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        Tieu_de1.Text = Tieu_de
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki & GetReportDate()
        Tieu_de_chuc_danh3.Text = gTieu_de_chuc_danh3
        Tieu_de_chuc_danh4.Text = gTieu_de_chuc_danh4
        Tieu_de_nguoi_ky3.Text = gTieu_de_nguoi_ki3
        Tieu_de_nguoi_ky4.Text = gTieu_de_nguoi_ki4
        ' Only the table and sort of the caller's view are reused, so any filter on dv is replaced
        ' by Loc. For example, with Loc "Lan_canh_bao = 2", a view showing every level yields just
        ' its level-2 rows.
        Me.DataSource = New DataView(dv.Table, Loc, dv.Sort, DataViewRowState.CurrentRows)
        Binding()
    End Sub

    Public Sub Binding()
        ' STT prints a running record number (1, 2, 3, …) across the whole report.
        STT.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.RecordNumber, "")
        Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        So_TCTL.DataBindings.Add("Text", Me.DataSource, "So_TCTL")
        TBCTL.DataBindings.Add("Text", Me.DataSource, "TBCTL", "{0:n2}")
        Lan_canh_bao.DataBindings.Add("Text", Me.DataSource, "Lan_canh_bao")
        Ly_do.DataBindings.Add("Text", Me.DataSource, "Ly_do")
        ' Tong_so is bound to Ma_sv only so the Count summary has a field to count. With 12 rows
        ' it prints "Tổng số: 12 sinh viên".
        Tong_so.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Tong_so.Summary = New XRSummary(SummaryRunning.Report, SummaryFunc.Count, "Tổng số: {0} sinh viên")
    End Sub
End Class

Public Class rptMark_DanhSachCanhBao2
    Inherits rptMark_DanhSachCanhBao1
    Public Sub New(ByVal dv As DataView)
        MyBase.New(dv, "DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KẾT QUẢ HỌC TẬP LẦN 2", "Lan_canh_bao = 2")
    End Sub
End Class

Public Class rptMark_DanhSach_ThoiHoc
    Inherits rptMark_DanhSachCanhBao1
    Public Sub New(ByVal dv As DataView)
        ' Every level from 3 upward counts as expulsion, so a row at level 4 also appears here.
        MyBase.New(dv, "DANH SÁCH SINH VIÊN BỊ BUỘC THÔI HỌC", "Lan_canh_bao >= 3")
    End Sub
End Class
