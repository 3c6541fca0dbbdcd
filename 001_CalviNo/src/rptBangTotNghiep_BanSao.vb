''' <summary>
''' Fills a designer-built layout from an optional DataView. The constructor stores the view as
''' DataSource, writes the day, month and year labels, and copies the global gTieu_de_noi_ki into
''' Tieu_de_noi_ky. It then calls Binding, which links each field's Text to a column of DataSource,
''' so DataSource must be assigned first.
''' </summary>
Public Class rptBangTotNghiep_BanSao
    Sub New(Optional ByVal dv As DataView = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = dv

        '
        ' Tinh ngay
        '
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString <> "" Then
            ' Only row 0's Ngay_QD is used, and days below 10 get a leading zero: day 5 gives
            ' "05", while day 12 stays "12".
            Me.Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            Me.Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" & CDate(dv(0)("Ngay_QD")).Month.ToString)
            Me.Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString
        Else
            ' Today's date is used, padded the same way, when dv is Nothing, has no rows, or row
            ' 0's Ngay_QD is blank.
            Me.Ngay.Text = IIf(Now.Day > 9, Now.Day.ToString, "0" & Now.Day.ToString)
            Me.Thang.Text = IIf(Now.Month > 9, Now.Month.ToString, "0" & Now.Month.ToString)
            Me.Nam.Text = Now.Year.ToString
        End If

        Me.Tieu_de_noi_ky.Text = gTieu_de_noi_ki

        Binding()
    End Sub


    Sub Binding()
        'Binding data
        Me.f_hotenvn.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' The format string shows the birth date as day/month/year, for example 03/07/2001.
        Me.f_ngaysinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.f_phai.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        Me.f_nganhdt.DataBindings.Add("Text", DataSource, "Chuyen_nganh")
        Me.f_xeploai.DataBindings.Add("Text", DataSource, "Xep_hang")

        Me.f_hotenta.DataBindings.Add("Text", DataSource, "Ho_ten_En")
        Me.f_ngaysinhta.DataBindings.Add("Text", DataSource, "Ngay_sinh_En")
        Me.f_nganhdtta.DataBindings.Add("Text", DataSource, "Chuyen_nganh_En")
        Me.f_xeploaita.DataBindings.Add("Text", DataSource, "Xep_hang_En")
        Me.f_hedtta.DataBindings.Add("Text", DataSource, "Ten_he_en")
        Me.f_hedt.DataBindings.Add("Text", DataSource, "Ten_he")
        Me.f_sovaoso.DataBindings.Add("Text", DataSource, "So_vao_so")
        Me.f_sovaosota.DataBindings.Add("Text", DataSource, "So_vao_so")

        Me.f_so_hieu.DataBindings.Add("Text", DataSource, "So_hieu")
        Me.f_so_hieuta.DataBindings.Add("Text", DataSource, "So_hieu")
    End Sub
End Class
