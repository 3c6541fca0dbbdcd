' Fills a DevExpress report from a DataView: each field label is bound to a column of the view.
' The decision date from the first row, or today's date if there is none, is written once into the
' Vietnamese and English day, month and year labels. The title comes from the global
' gTieu_de_noi_ki, with its English label set to that text passed through ChuyenSangKhongDau. The
' constructor must assign DataSource before calling Binding, which reads Me.DataSource.
Imports DevExpress.XtraReports.UI


Public Class rptBangTotNghiep_B5E_BanSao
    ''' <summary>
    ''' dv defaults to Nothing, so the report can be built without data and still shows today's
    ''' date.
    ''' </summary>
    Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        ' The constructor reads dv(0) right after this when the view holds a row, which needs a
        ' Ngay_QD column. The first row's date is used for every page.
        Me.DataSource = dv
        ' Vietnamese

        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv(0).Item("Ngay_QD").ToString <> "" Then
            ' A day below 10 gets a leading zero, so day 7 gives "07" and day 15 gives "15". IIf
            ' evaluates both branches and returns Object, which is converted to the label's
            ' String.
            Ngay.Text = IIf(CDate(dv(0).Item("Ngay_QD")).Day > 9, CDate(dv(0).Item("Ngay_QD")).Day.ToString(), "0" & CDate(dv(0).Item("Ngay_QD")).Day.ToString())
            ' The month is padded the same way: month 3 gives "03".
            Thang.Text = IIf(CDate(dv(0).Item("Ngay_QD")).Month > 9, CDate(dv(0).Item("Ngay_QD")).Month.ToString(), "0" & CDate(dv(0).Item("Ngay_QD")).Month.ToString())
            Nam.Text = CDate(dv(0).Item("Ngay_QD")).Year.ToString()

            ' English
            Ngay_en.Text = IIf(CDate(dv(0).Item("Ngay_QD")).Day > 9, CDate(dv(0).Item("Ngay_QD")).Day.ToString(), "0" & CDate(dv(0).Item("Ngay_QD")).Day.ToString())
            ' CDate always yields a month from 1 to 12, so exactly one case sets Thang_en.
            Select Case CDate(dv(0).Item("Ngay_QD")).Month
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
            Nam_en.Text = CDate(dv(0).Item("Ngay_QD")).Year.ToString()
        Else
            ' A missing or empty view or an empty or DBNull Ngay_QD falls back to today's date, with
            ' the same padding and month names.
            Ngay.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString(), "0" & Date.Now.Day.ToString())
            Thang.Text = IIf(Date.Now.Month > 9, Date.Now.Month.ToString(), "0" & Date.Now.Month.ToString())
            Nam.Text = Date.Now.Year.ToString()

            ' English
            Ngay_en.Text = IIf(Date.Now.Day > 9, Date.Now.Day.ToString(), "0" & Date.Now.Day.ToString())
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
            Nam_en.Text = Date.Now.Year.ToString()
        End If

        ' The English title label gets the same global text as the Vietnamese one, passed through
        ' ChuyenSangKhongDau.
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        Tieu_de_noi_ky_en.Text = ChuyenSangKhongDau(gTieu_de_noi_ki)
        ' This runs last, after DataSource has been assigned, so every binding refers to the view
        ' passed in.
        Binding()
    End Sub


    ''' <summary>
    ''' Each call binds a label's Text to a column of Me.DataSource, so every named column must
    ''' exist in the view when the report renders.
    ''' </summary>
    Sub Binding()
        '--------- FONT CHỮ TIẾNG VIỆT
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' The birth date is shown with two-digit day and month and a four-digit year. The English
        ' column Ngay_sinh_En at the next binding has no format string and is shown as the view
        ' holds it.
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")

        '---------------- FONT CHỮ KHÔNG DẤU
        f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh_En")
        f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")
        f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")

        ' The same So_vao_so column feeds both this label and the next, so the two always show the
        ' same value.
        f_sovaoso_bs.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        f_sovaosota_bs.DataBindings.Add("Text", Me.DataSource, "So_vao_so")

        ' So_hieu is likewise shown twice, once per language block.
        f_sohieu_bs.DataBindings.Add("Text", Me.DataSource, "So_hieu")
        f_sohieuta_bs.DataBindings.Add("Text", Me.DataSource, "So_hieu")
    End Sub

End Class
