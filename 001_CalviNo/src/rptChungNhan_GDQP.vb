Public Class rptChungNhan_GDQP
    Public Sub New(Optional ByVal dv As DataView = Nothing, Optional ByVal Tu_ngay As Date = Nothing, Optional ByVal Den_ngay As Date = Nothing, Optional ByVal dtpNgayQD As Date = Nothing)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        '-------------------------gán nguồn dữ liệu-----------------------------
        Me.DataSource = dv
        '-----------------hiển thị ngày, tháng, năm khóa hoc----------------------
        Ngay1.Text = Tu_ngay.Day.ToString
        ' Omitted course dates are not defaulted and would print as day 1, month 1, year 1; these
        ' labels are hidden in the layout.
        Thang1.Text = Tu_ngay.Month.ToString
        nam1.Text = Tu_ngay.Year.ToString
        Ngay2.Text = Den_ngay.Day.ToString
        Thang2.Text = Den_ngay.Month.ToString
        Nam2.Text = Den_ngay.Year.ToString
        '-----------------hiển thị ngày, tháng, năm Quyết định----------------------
        If dtpNgayQD = Nothing Then
            ' An omitted decision date arrives as Date's default value, 1/1/0001, so it falls back
            ' to today.
            dtpNgayQD = Date.Now
        End If
        Dim Obj As New ESS.Bussines.DanhMuc_Bussines
        Ngay.Text = Obj.Cat_Xau("00" & dtpNgayQD.Day.ToString, 2)
        Thang.Text = Obj.Cat_Xau("00" & dtpNgayQD.Month.ToString, 2)
        Nam.Text = dtpNgayQD.Year.ToString()
        '---------------------binding dữ liệu------------------
        Binding()

    End Sub
    Public Sub Binding()
        ' Reads the source the constructor just assigned, so it must run after DataSource is set.
        Dim ms As Object = DataSource()
        Ho_ten.DataBindings.Add("Text", ms, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", ms, "Ngay_sinh", "{0:dd-MM-yyyy}")
        Noi_sinh.DataBindings.Add("Text", ms, "Ten_tinh")
        Hoi_dong.DataBindings.Add("Text", ms, "Hoi_dong_thi")
        Xep_loai.DataBindings.Add("Text", ms, "Xep_hang")
        So_vao_so.DataBindings.Add("Text", ms, "So_vao_so")
    End Sub

End Class
