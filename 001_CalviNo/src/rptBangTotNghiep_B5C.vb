''' <summary>
''' A DevExpress report that prints one or more records from a DataView, with Vietnamese-language
''' and English-language labels side by side. The constructor sets the view as the data source and
''' fills the day, month and year labels in both languages. The date comes from the first row's
''' Ngay_QD column, or from the current date when there is no usable value. It then sets two title
''' labels from mdlCommon.gTieu_de_noi_ki and calls Binding, which attaches each field label to a
''' column of that same data source.
''' </summary>
Public Class rptBangTotNghiep_B5C
    Inherits DevExpress.XtraReports.UI.XtraReport

    Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        Me.DataSource = dv
        ' Only row 0 supplies the date. AndAlso stops early, so a Nothing or empty view is never
        ' indexed. A blank Ngay_QD also falls to the current-date branch, but a non-blank value
        ' that is not a date makes CDate throw.
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv.Item(0)("Ngay_QD").ToString() <> "" Then
            ' The day and month are padded to two digits, so 5 becomes "05" and 12 stays "12". The
            ' year is not padded.
            Ngay.Text = IIf(CDate(dv.Item(0)("Ngay_QD")).Day > 9, CDate(dv.Item(0)("Ngay_QD")).Day.ToString, "0" + CDate(dv.Item(0)("Ngay_QD")).Day.ToString)
            Thang.Text = IIf(CDate(dv.Item(0)("Ngay_QD")).Month > 9, CDate(dv.Item(0)("Ngay_QD")).Month.ToString, "0" + CDate(dv.Item(0)("Ngay_QD")).Month.ToString)
            Nam.Text = CDate(dv.Item(0)("Ngay_QD")).Year.ToString

            Ngay_en.Text = IIf(CDate(dv.Item(0)("Ngay_QD")).Day > 9, CDate(dv.Item(0)("Ngay_QD")).Day.ToString, "0" + CDate(dv.Item(0)("Ngay_QD")).Day.ToString)
            ' The month number from 1 to 12 picks its English name, for example 3 gives "March".
            ' All twelve cases are listed, so Thang_en is always set.
            Select Case CDate(dv.Item(0)("Ngay_QD")).Month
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
            Nam_en.Text = CDate(dv.Item(0)("Ngay_QD")).Year.ToString
        Else
            Ngay.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" + Date.Now.Day.ToString)
            Thang.Text = IIf(Date.Now.Month > 9, Date.Now.Month.ToString, "0" + Date.Now.Month.ToString)
            Nam.Text = Date.Now.Year.ToString

            Ngay_en.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString, "0" + Date.Now.Day.ToString)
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

        Tieu_de_noi_ky.Text = mdlCommon.gTieu_de_noi_ki
        ' The second title label shows the same global text after it is passed through
        ' mdlCommon.ChuyenSangKhongDau.
        Tieu_de_noi_ky_en.Text = mdlCommon.ChuyenSangKhongDau(mdlCommon.gTieu_de_noi_ki)

        ' This call must come after DataSource is assigned, because Binding reads Me.DataSource
        ' for every label.
        Binding()
    End Sub

    Public Sub Binding()
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Only this date gets a format string, so 7 March 1995 prints as 07/03/1995. Ngay_sinh_En
        ' is shown as the column gives it.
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

        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        ' Both record-number labels show the same So_vao_so column.
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")

    End Sub

End Class
