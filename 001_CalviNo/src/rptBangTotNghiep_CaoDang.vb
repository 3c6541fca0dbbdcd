' Prints a bilingual Vietnamese/English graduation certificate for a college, one record per row
' of the supplied DataView. The constructor fills values shared by the whole print run: the
' signing date in both languages, the school name, the signing place and the signer titles. It
' then calls Binding, which ties the per-student labels to columns of the same data source so that
' each row supplies its own name, birth date, major, rank and register number.
Imports DevExpress.XtraReports.UI

Public Class rptBangTotNghiep_CaoDang
    Inherits DevExpress.XtraReports.UI.XtraReport
    ''' <summary>
    ''' InitializeComponent must run first so the labels exist, and DataSource must be set before
    ''' Binding because Binding reads Me.DataSource. Passing nothing leaves the report with no data
    ''' source and uses today's date.
    ''' </summary>
    Sub New(Optional ByVal dv As DataView = Nothing)
        InitializeComponent()
        Me.DataSource = dv
        ' Only row 0's Ngay_QD sets the signing date, so every page printed from this view shows
        ' the same date. A missing or empty view prints today's date.
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv.Item(0).Item("Ngay_QD").ToString <> "" Then
            ' Pads the day and month to two digits. For example, 5 March 2024 gives Ngay "05",
            ' Thang "03" and Nam "2024". CDate throws if Ngay_QD holds text that is not a date.
            Ngay.Text = IIf(CDate(dv.Item(0).Item("Ngay_QD")).Day > 9, CDate(dv.Item(0).Item("Ngay_QD")).Day.ToString, "0" + CDate(dv.Item(0).Item("Ngay_QD")).Day.ToString)
            Thang.Text = IIf(CDate(dv.Item(0).Item("Ngay_QD")).Month > 9, CDate(dv.Item(0).Item("Ngay_QD")).Month.ToString, "0" + CDate(dv.Item(0).Item("Ngay_QD")).Month.ToString)
            Nam.Text = CDate(dv.Item(0).Item("Ngay_QD")).Year.ToString

            ' The English side reuses the padded day but spells out the month, so the same date
            ' prints as "05" "March" "2024".
            Ngay_en.Text = IIf(CDate(dv.Item(0).Item("Ngay_QD")).Day > 9, CDate(dv.Item(0).Item("Ngay_QD")).Day.ToString, "0" + CDate(dv.Item(0).Item("Ngay_QD")).Day.ToString)
            ' The cases cover months 1 through 12, so every valid date sets Thang_en.
            Select Case CDate(dv.Item(0).Item("Ngay_QD")).Month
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
            Nam_en.Text = CDate(dv.Item(0).Item("Ngay_QD")).Year.ToString
        Else
            ' Applies the same padding and month naming as the branch above, using the current
            ' date.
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
        ' The English school name is a fixed literal. The Vietnamese name comes from a global and
        ' is upper-cased.
        f_tentruongta.Text = "EXAMPLE COLLEGE"
        f_tentruong.Text = gTieu_de_ten_truong.ToUpper
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        ' The English signing place is built from the same global as the Vietnamese one, passed
        ' through ChuyenSangKhongDau, so both texts follow one setting.
        Tieu_de_noi_ky_en.Text = ChuyenSangKhongDau(gTieu_de_noi_ki)
        f_Tieu_de_chuc_danh4.Text = gTieu_de_chuc_danh4
        f_tieu_de_chuc_danh3.Text = gTieu_de_chuc_danh3
        f_tieu_de_nguoi_ky3.Text = gTieu_de_nguoi_ki3
        Binding()
    End Sub

    ''' <summary>
    ''' Each binding maps a label's Text to a column name, so the DataView must contain every column
    ''' listed here.
    ''' </summary>
    Sub Binding()
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten_vn")
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_bang")
        f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_hoa")
        f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")
        f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_En_hoa")
        f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")
        f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        ' The register number has no language form, so the same column feeds both the Vietnamese
        ' and the English label.
        f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub
End Class
