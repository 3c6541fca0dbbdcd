' Builds a DevExpress graduation-list report over an optional DataView. The constructor assigns
' the view as the data source, fills separate day, month and year labels for the signing date, and
' sets the signing-place title from the global gTieu_de_noi_ki. It then calls Binding to bind the
' Vietnamese and English labels to their columns; Binding reads Me.DataSource, so it must run
' after that is assigned.
Imports DevExpress.XtraReports.UI

Public Class rptBangTotNghiep_BanSao1

    Public Sub New(Optional dv As DataView = Nothing)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.DataSource = dv
        ' Only row 0's Ngay_QD sets the signing date, and a missing or empty view or an empty or
        ' null value falls back to today.
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv(0).Item("Ngay_QD").ToString <> "" Then
            ' Day and month are zero-padded to two digits: a date with day 5 and month 3 gives
            ' Ngay "05" and Thang "03", while day 12 stays "12".
            Ngay.Text = IIf(CDate(dv(0).Item("Ngay_QD")).Day > 9, CDate(dv(0).Item("Ngay_QD")).Day.ToString, "0" & CDate(dv(0).Item("Ngay_QD")).Day.ToString)
            Thang.Text = IIf(CDate(dv(0).Item("Ngay_QD")).Month > 9, CDate(dv(0).Item("Ngay_QD")).Month.ToString, "0" & CDate(dv(0).Item("Ngay_QD")).Month.ToString)
            Nam.Text = CDate(dv(0).Item("Ngay_QD")).Year.ToString
        Else
            Ngay.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" & Date.Now.Day.ToString)
            Thang.Text = IIf(Date.Now.Month > 9, Date.Now.Month.ToString, "0" & Date.Now.Month.ToString)
            Nam.Text = Date.Now.Year.ToString
        End If
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        Call Binding()

    End Sub

    Public Sub Binding()
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Only the Vietnamese birth date gets a dd/MM/yyyy format; the English birth-date column
        ' at the next group is shown as stored.
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")

        f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh_En")
        f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")


        f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        ' The same So_vao_so column feeds both the Vietnamese and the English register-number
        ' fields.
        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub

End Class
