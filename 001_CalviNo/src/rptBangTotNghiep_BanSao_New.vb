' A DevExpress report that prints diploma copies with Vietnamese and English fields side by side,
' one per row of the DataView it is given. The constructor sets that view as DataSource, then
' fills the day, month and year labels in both languages from a single decision date. It sets the
' signing-place titles from gTieu_de_noi_ki and finally calls Binding, which ties the remaining
' labels to columns of Me.DataSource, so DataSource must be assigned before Binding runs.
Imports ESS.Bussines
Imports DevExpress.XtraReports.UI

Public Class rptBangTotNghiep_BanSao_New

    Public Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        Me.DataSource = dv
        ' The decision date is taken from the first row only and printed on every diploma. A missing
        ' or empty view, or an empty Ngay_QD, DBNull included, falls back to today's date.
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString() <> "" Then
            ' Days and months below 10 get a leading zero. For example, day 5 prints as "05" and
            ' day 12 as "12". A non-empty Ngay_QD that CDate cannot convert raises an exception
            ' here.
            Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" & CDate(dv(0)("Ngay_QD")).Month.ToString)
            Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString

            Ngay_en.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            ' Month is always 1 to 12, so exactly one case sets the English month name.
            Select Case CDate(dv(0)("Ngay_QD")).Month
                Case 1
                    Thang_en.Text = "January"
                Case 2
                    Thang_en.Text = "February"
                Case 3
                    Thang_en.Text = "March"
                Case 4
                    Thang_en.Text = "April"
                Case 5
                    Thang_en.Text = "May"
                Case 6
                    Thang_en.Text = "June"
                Case 7
                    Thang_en.Text = "July"
                Case 8
                    Thang_en.Text = "August"
                Case 9
                    Thang_en.Text = "September"
                Case 10
                    Thang_en.Text = "October"
                Case 11
                    Thang_en.Text = "November"
                Case 12
                    Thang_en.Text = "December"
            End Select
            Nam_en.Text = CDate(dv(0)("Ngay_QD")).Year.ToString
        Else
            ' The fallback repeats the same padding and month naming on Date.Now, so both
            ' languages show today's date in the same form.
            Ngay.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" & Date.Now.Day.ToString)
            Thang.Text = IIf(Date.Now.Month > 9, Date.Now.Month.ToString, "0" & Date.Now.Month.ToString)
            Nam.Text = Date.Now.Year.ToString

            Ngay_en.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" & Date.Now.Day.ToString)
            Select Case Date.Now.Month
                Case 1
                    Thang_en.Text = "January"
                Case 2
                    Thang_en.Text = "February"
                Case 3
                    Thang_en.Text = "March"
                Case 4
                    Thang_en.Text = "April"
                Case 5
                    Thang_en.Text = "May"
                Case 6
                    Thang_en.Text = "June"
                Case 7
                    Thang_en.Text = "July"
                Case 8
                    Thang_en.Text = "August"
                Case 9
                    Thang_en.Text = "September"
                Case 10
                    Thang_en.Text = "October"
                Case 11
                    Thang_en.Text = "November"
                Case 12
                    Thang_en.Text = "December"
            End Select
            Nam_en.Text = Date.Now.Year.ToString
        End If
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        ' The English title is the same global text passed through ChuyenSangKhongDau, so the two
        ' titles always match in content.
        Tieu_de_noi_ky_en.Text = ChuyenSangKhongDau(gTieu_de_noi_ki)
        Binding()
    End Sub

    ''' <summary>
    ''' Each call adds new bindings to the labels, using whatever DataSource holds at that moment.
    ''' </summary>
    Public Sub Binding()

        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Only the Vietnamese birth date is formatted. For example, 3 March 1990 prints as
        ' 03/03/1990, while Ngay_sinh_En is shown as the column supplies it.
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

        ' Both language labels read the same column, so the number and its English counterpart
        ' always print identically.
        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        f_so_hieu.DataBindings.Add("Text", Me.DataSource, "So_hieu")
        f_so_hieuta.DataBindings.Add("Text", Me.DataSource, "So_hieu")

    End Sub
End Class
