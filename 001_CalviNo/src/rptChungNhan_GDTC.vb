' Fills a certificate report's date fields from three dates and binds per-person fields to the
' DataView passed in. The constructor sets DataSource before calling Binding, because each binding
' reads Me.DataSource.
Imports ESS.Bussines
Public Class rptChungNhan_GDTC


    Sub New(Optional ByVal dv As DataView = Nothing _
            , Optional ByVal Tu_ngay As Date = Nothing _
            , Optional ByVal Den_ngay As Date = Nothing _
            , Optional ByVal dtpNgayQD As Date = Nothing)

        InitializeComponent()
        Me.DataSource = dv
        Ngay1.Text = Tu_ngay.Day.ToString
        Thang1.Text = Tu_ngay.Month.ToString
        nam1.Text = Tu_ngay.Year.ToString
        Ngay2.Text = Den_ngay.Day.ToString
        Thang2.Text = Den_ngay.Month.ToString
        Nam2.Text = Den_ngay.Year.ToString
        ' An omitted Date parameter is Nothing, which is Date.MinValue, so only the decision date
        ' falls back to today; omitted Tu_ngay and Den_ngay print as 1/1/1.
        If dtpNgayQD = Nothing Then dtpNgayQD = Date.Now
        With New DanhMuc_Bussines
            Me.Ngay.Text = .Cat_Xau("00" & dtpNgayQD.Day.ToString, 2)
            Me.Thang.Text = .Cat_Xau("00" & dtpNgayQD.Month.ToString, 2)
            Me.Nam.Text = dtpNgayQD.Year.ToString
        End With
        Call Binding()
    End Sub

    Sub Binding()
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' The format string renders a birth date such as 5 March 2001 as 05-03-2001.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd-MM-yyyy}")
        Me.Noi_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_tinh")
        Me.Hoi_dong.DataBindings.Add("Text", Me.DataSource, "Hoi_dong_thi")
        Me.Xep_loai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")
        Me.So_vao_so.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub
End Class
