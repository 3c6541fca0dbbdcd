' Fills a DevExpress report from a DataView. The constructor first sets the date fields, in
' Vietnamese and English, from the first row's Ngay_QD value, or from today's date when that value
' is missing. It then copies header and signer text from global values. Last, it binds the
' per-record fields to data columns. Binding reads Me.DataSource, so the data source must be
' assigned before it runs.
Imports DevExpress.XtraReports.UI
Public Class rptBangTotNghiep_B5JIS
    ''' <summary>
    ''' dv is optional. When it is Nothing, has no rows, or the first row's Ngay_QD is blank, the
    ''' date fields fall back to the current date.
    ''' </summary>
    Sub New(Optional ByVal dv As DataView = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Assigned here so the Binding call at the end of the constructor binds against this view.
        Me.DataSource = dv
        ' Add any initialization after the InitializeComponent() call.
        If dv IsNot Nothing AndAlso dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString <> "" Then
            ' Pads to two digits. Day 5 becomes "05", and day 12 stays "12".
            Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" & CDate(dv(0)("Ngay_QD")).Month.ToString)
            Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString

            ' The English day uses the same padding, and the month name comes from the Select Case
            ' below, not from culture formatting.
            Ngay_en.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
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
            ' Mirrors the branch above, but uses Date.Now instead of Ngay_QD.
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

        f_tentruongta.Text = "EXAMPLE TRAINING CENTRE"
        ' The school name is always shown in upper case, whatever case the global holds.
        f_tentruong.Text = gTieu_de_ten_truong.ToUpper
        Tieu_de_noi_ky.Text = gTieu_de_noi_ki
        ' The English signing place comes from the same global as the Vietnamese one, passed
        ' through ChuyenSangKhongDau.
        Tieu_de_noi_ky_en.Text = ChuyenSangKhongDau(gTieu_de_noi_ki)


        f_Tieu_de_chuc_danh4.Text = gTieu_de_chuc_danh4
        f_tieu_de_chuc_danh3.Text = gTieu_de_chuc_danh3
        f_tieu_de_nguoi_ky3.Text = gTieu_de_nguoi_ki3
        Call Binding()
    End Sub

    ''' <summary>
    ''' Called once, at the end of the constructor. Each control's Text is bound to a named column
    ''' of the DataView, so those column names must exist in it.
    ''' </summary>
    Sub Binding()
        f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_bang")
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
        ' The same So_vao_so column feeds both the Vietnamese and the English field.
        f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub
End Class
