''' <summary>
''' Fills a bilingual graduation diploma report from a DataView of graduate rows. The constructor
''' sets the view as the data source, writes one shared decision date into separate Vietnamese and
''' English day, month and year fields, sets both title fields from the global gTieu_de_noi_ki, then
''' calls Binding. Binding ties each per-row field to a column of that same source, so the source
''' must be assigned before it runs. The date and title fields are plain text, so they show the same
''' value on every page.
''' </summary>
Public Class rptBangTotNghiep
    ''' <summary>
    ''' The first row of the view is read before binding; an empty view dates the diplomas today.
    ''' </summary>
    Sub New(Optional ByVal dv As DataView = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = dv
        ' With no view, no date or title text is written and Binding is never called, so no field
        ' is bound.
        If dv Is Nothing Then Exit Sub
        ' Only the first row's Ngay_QD dates every diploma in the batch. An empty view or a DBNull
        ' or empty value falls back to today's date.
        If dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString <> "" Then
            ' Days and months below 10 get a leading zero, so day 7 gives "07" and day 12 gives
            ' "12"; the year is written in full.
            Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" + CDate(dv(0)("Ngay_QD")).Day.ToString)
            Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" + CDate(dv(0)("Ngay_QD")).Month.ToString)
            Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString

            Ngay_en.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" + CDate(dv(0)("Ngay_QD")).Day.ToString)
            ' The English month is spelled out rather than numbered, so month 3 gives "March".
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
            ' Same formatting as above, applied to the current system date.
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
        
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        ' The English title is the same global text passed through ChuyenSangKhongDau.
        Tieu_de_noi_ky_en.Text = ChuyenSangKhongDau(gTieu_de_noi_ki)
        Binding()
    End Sub
    ''' <summary>
    ''' Fields are bound by column name against Me.DataSource, which the constructor assigns before
    ''' calling this.
    ''' </summary>
    Public Sub Binding()
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' The birth date is shown as day/month/year with zero padding, so 5 September 2001 shows
        ' as 05/09/2001.
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")

        f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")

        f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        ' The English birth date has no format string, so its text comes from the column value's
        ' default conversion.
        f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh_En")
        f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")

        f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")

        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        ' Both register-number fields read the same So_vao_so column.
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub
End Class
