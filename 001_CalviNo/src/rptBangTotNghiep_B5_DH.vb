' Fills a two-language graduation diploma report from a DataView whose rows hold the student data.
' The constructor sets the view as the data source. It then works out the decision date from the
' first row's Ngay_QD, or from today's date: a two-digit day and month, the year and the English
' month name. It passes these, together with the institution titles from mdlCommon, to
' AddDataBinding. It then calls Binding, which ties the per-student labels to row columns, so
' Binding relies on DataSource having been set first.
Imports TorvoLor
Imports ESSUtility
Imports ESS.Objects
Imports ESS.Bussines
Imports DevExpress.XtraEditors

Public Class rptBangTotNghiep_B5_DH
    Inherits DevExpress.XtraReports.UI.XtraReport
    ''' <summary>
    ''' With no view, the constructor stops once DataSource is set, so no binding is made.
    ''' </summary>
    Public Sub New(Optional ByVal dv As DataView = Nothing)
        MyBase.New()

        Me.InitializeComponent()
        Me.DataSource = dv
        If dv Is Nothing Then Exit Sub
        ' Only the first row's Ngay_QD sets the date for every diploma in the view; an empty view
        ' or a null or empty value falls back to today's date.
        If dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString() <> "" Then

            ' The IIf test pads day and month to two digits: day 5 gives "05", while day 12 stays
            ' "12". IIf evaluates both branches, which only format the same date here. A non-empty
            ' Ngay_QD that CDate cannot convert raises an exception at this point.
            Me.Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            Me.Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" & CDate(dv(0)("Ngay_QD")).Month.ToString)
            Me.Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString
            Me.Ngay_en.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            ' The twelve cases cover every month a date can have, so Thang_en is always set; month
            ' 3 gives "March".
            Select Case CDate(dv(0)("Ngay_QD")).Month
                Case 1
                    Me.Thang_en.Text = "January"
                Case 2
                    Me.Thang_en.Text = "February"
                Case 3
                    Me.Thang_en.Text = "March"
                Case 4
                    Me.Thang_en.Text = "April"
                Case 5
                    Me.Thang_en.Text = "May"
                Case 6
                    Me.Thang_en.Text = "June"
                Case 7
                    Me.Thang_en.Text = "July"
                Case 8
                    Me.Thang_en.Text = "August"
                Case 9
                    Me.Thang_en.Text = "September"
                Case 10
                    Me.Thang_en.Text = "October"
                Case 11
                    Me.Thang_en.Text = "November"
                Case 12
                    Me.Thang_en.Text = "December"
            End Select
            Me.Nam_en.Text = CDate(dv(0)("Ngay_QD")).Year.ToString

            ' Each text just computed is handed to AddDataBinding with its field name; the value
            ' passed comes from the first row, not from each row.
            AddDataBinding(Ngay, DataSource, Ngay.Text, "Ngay", "")
            AddDataBinding(Thang, DataSource, Thang.Text, "Thang", "")
            AddDataBinding(Nam, DataSource, Nam.Text, "Nam", "")

            AddDataBinding(Ngay_en, DataSource, Ngay_en.Text, "Ngay_en", "")
            AddDataBinding(Thang_en, DataSource, Thang_en.Text, "Thang_en", "")
            AddDataBinding(Nam_en, DataSource, Nam_en.Text, "Nam_en", "")

            ' The graduation-year fields reuse the decision year: Nam_en for the English one and
            ' Nam for the Vietnamese one.
            AddDataBinding(Nam_tn_en, DataSource, Nam_en.Text, "Nam_tn_en", "")
            AddDataBinding(Nam_tn, DataSource, Nam.Text, "Nam_tn", "")

        Else
            ' Same padding and month naming as above, but from the current date, used when the
            ' view is empty or the first row has no Ngay_QD.
            Me.Ngay.Text = IIf(Now.Date.Day > 9, Now.Date.Day.ToString, "0" & Now.Date.Day.ToString)
            Me.Thang.Text = IIf(Now.Date.Month > 9, Now.Date.Month.ToString, "0" & Now.Date.Month.ToString)
            Me.Nam.Text = Now.Date.Year.ToString
            Me.Ngay_en.Text = IIf(Now.Date.Day > 9, Now.Date.Day.ToString, "0" & Now.Date.Day.ToString)
            Select Case Now.Date.Month
                Case 1
                    Me.Thang_en.Text = "January"
                Case 2
                    Me.Thang_en.Text = "February"
                Case 3
                    Me.Thang_en.Text = "March"
                Case 4
                    Me.Thang_en.Text = "April"
                Case 5
                    Me.Thang_en.Text = "May"
                Case 6
                    Me.Thang_en.Text = "June"
                Case 7
                    Me.Thang_en.Text = "July"
                Case 8
                    Me.Thang_en.Text = "August"
                Case 9
                    Me.Thang_en.Text = "September"
                Case 10
                    Me.Thang_en.Text = "October"
                Case 11
                    Me.Thang_en.Text = "November"
                Case 12
                    Me.Thang_en.Text = "December"
            End Select
            Me.Nam_en.Text = Now.Date.Year.ToString

            AddDataBinding(Ngay, DataSource, Ngay.Text, "Ngay", "")
            AddDataBinding(Thang, DataSource, Thang.Text, "Thang", "")
            ' The year is passed as a fresh Now.Date.Year string, which matches the Nam text set
            ' above.
            AddDataBinding(Nam, DataSource, Now.Date.Year.ToString, "Nam", "")

            AddDataBinding(Ngay_en, DataSource, Ngay_en.Text, "Ngay_en", "")
            AddDataBinding(Thang_en, DataSource, Thang_en.Text, "Thang_en", "")
            AddDataBinding(Nam_en, DataSource, Now.Date.Year.ToString, "Nam_en", "")

            AddDataBinding(Nam_tn_en, DataSource, Now.Date.Year.ToString, "Nam_tn_en", "")
            AddDataBinding(Nam_tn, DataSource, Now.Date.Year.ToString, "Nam_tn", "")

        End If

        ' Title and signer texts come from shared values in mdlCommon and are upper-cased, except
        ' the signing place; the English school name and the English place are fixed strings.
        AddDataBinding(f_tentruong, DataSource, mdlCommon.gTieu_de_ten_truong.ToUpper, "Tentruong", "")
        AddDataBinding(f_tentruongta, DataSource, "EXAMPLE INSTITUTE", "Tentruongta", "")
        AddDataBinding(Tieu_de_noi_ky, DataSource, mdlCommon.gTieu_de_noi_ki, "Tieu_de_noi_ky", "")
        AddDataBinding(Tieu_de_noi_ky_en, DataSource, "Binhdinh", "Tieu_de_noi_ky_en", "")
        AddDataBinding(f_Tieu_de_chuc_danh4, DataSource, mdlCommon.gTieu_de_chuc_danh4.ToUpper, "Tieu_de_chuc_danh4", "")
        AddDataBinding(f_tieu_de_chuc_danh3, DataSource, mdlCommon.gTieu_de_chuc_danh3.ToUpper, "Tieu_de_chuc_danh3", "")
        AddDataBinding(f_tieu_de_nguoi_ky4, DataSource, mdlCommon.gTieu_de_nguoi_ki4.ToUpper, "Tieu_de_nguoi_ky4", "")
        Binding()
    End Sub
    ''' <summary>
    ''' Called once by the constructor after DataSource is set. Each label's Text follows a column
    ''' of the current row, so these values change from row to row, unlike the date values computed
    ''' in the constructor.
    ''' </summary>
    Public Sub Binding()

        Me.f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten_vn")
        Me.f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_bang")
        Me.f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_hoa")
        Me.f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")

        'English data
        Me.f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        Me.f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        Me.f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_En_hoa")
        Me.f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        Me.f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")
        Me.f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        Me.f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        ' The register number column So_vao_so feeds both the Vietnamese and the English label.
        Me.f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
      
    End Sub
End Class
