' Fills a bilingual graduation-certificate report from a DataView. The constructor sets the data
' source first. It then fills the Vietnamese and English date labels from the first row's Ngay_QD,
' or from the current date when that value is missing. It also sets both title labels from
' gTieu_de_noi_ki. Finally it calls Binding, which binds each field label to a column of that same
' source, so the source must be assigned before Binding runs.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Public Class rptBangTotNghiep_B5J
    Sub New(Optional ByVal dv As DataView = Nothing)

        ' Cho phép thiết kế này.
        InitializeComponent()
        ' Binding reads Me.DataSource, so this assignment has to come before the call to Binding
        ' at the end of the constructor.
        Me.DataSource = dv

        ' Only row 0 drives the date. A Nothing view, zero rows, or a value whose ToString is
        ' empty (such as DBNull) all fall through to the current date.
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString <> "" Then

            ' Pads the day to two digits, so day 5 gives "05" and day 12 gives "12". The month
            ' below is padded the same way.
            Me.Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            Me.Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" & CDate(dv(0)("Ngay_QD")).Month.ToString)
            Me.Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString

            Me.Ngay_en.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            ' Maps the month number to an English name, for example month 3 gives "March".
            Select Case CDate(dv(0)("Ngay_QD")).Month
                Case 1 : Me.Thang_en.Text = "January"
                Case 2 : Me.Thang_en.Text = "February"
                Case 3 : Me.Thang_en.Text = "March"
                Case 4 : Me.Thang_en.Text = "April"
                Case 5 : Me.Thang_en.Text = "May"
                Case 6 : Me.Thang_en.Text = "June"
                Case 7 : Me.Thang_en.Text = "July"
                Case 8 : Me.Thang_en.Text = "August"
                Case 9 : Me.Thang_en.Text = "September"
                Case 10 : Me.Thang_en.Text = "October"
                Case 11 : Me.Thang_en.Text = "November"
                Case 12 : Me.Thang_en.Text = "December"
            End Select
            Me.Nam_en.Text = CDate(dv(0)("Ngay_QD")).Year.ToString
        Else
            ' Same layout as the branch above, but each Date.Now call reads the clock separately.
            Me.Ngay.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" & Date.Now.Day.ToString)
            Me.Thang.Text = IIf(Date.Now.Month > 9, Date.Now.Month.ToString, "0" & Date.Now.Month.ToString)
            Me.Nam.Text = Date.Now.Year.ToString

            Me.Ngay_en.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" & Date.Now.Day.ToString)
            Select Case Date.Now.Month
                Case 1 : Me.Thang_en.Text = "January"
                Case 2 : Me.Thang_en.Text = "February"
                Case 3 : Me.Thang_en.Text = "March"
                Case 4 : Me.Thang_en.Text = "April"
                Case 5 : Me.Thang_en.Text = "May"
                Case 6 : Me.Thang_en.Text = "June"
                Case 7 : Me.Thang_en.Text = "July"
                Case 8 : Me.Thang_en.Text = "August"
                Case 9 : Me.Thang_en.Text = "September"
                Case 10 : Me.Thang_en.Text = "October"
                Case 11 : Me.Thang_en.Text = "November"
                Case 12 : Me.Thang_en.Text = "December"
            End Select
            Me.Nam_en.Text = Date.Now.Year.ToString
        End If
        Me.Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        ' The English title is the same global text passed through ChuyenSangKhongDau.
        Me.Tieu_de_noi_ky_en.Text = ChuyenSangKhongDau(gTieu_de_noi_ki)

        Binding()
    End Sub
    Sub Binding()

        Me.f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Only the Vietnamese birth date is formatted as dd/MM/yyyy. The English one binds
        ' Ngay_sinh_En as stored.
        Me.f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")

        Me.f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")

        Me.f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")

        Me.f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        Me.f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        Me.f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh_En")

        Me.f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        Me.f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")
        Me.f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")

        ' Both the Vietnamese and English number labels show the same So_vao_so column.
        Me.f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        Me.f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")

    End Sub
End Class
