' Builds a DevExpress graduation report over a DataView. The constructor first sets the view as
' the data source. It then fills Vietnamese and English day, month and year labels from the first
' row's Ngay_QD date, or from today's date. Next it hands those labels and the header captions to
' AddDataBinding, with the captions taken from global title values or fixed English text. Last, it
' calls Binding to attach the per-student columns. Each label's Text is computed before it is
' passed on, so these steps must keep their order.
Imports DevExpress.XtraReports.UI
Imports ESS.Report

Public Class rptBangTotNghiep_B5
    ''' <summary>
    ''' dv is optional. When it is Nothing, the report keeps a Nothing data source and the
    ''' constructor does no further work.
    ''' </summary>
    Sub New(Optional ByVal dv As DataView = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = dv
        ' Returning here skips the date labels, every AddDataBinding call and Binding. Any setup
        ' added below must allow for this early exit.
        If dv Is Nothing Then Exit Sub
        ' Only the first row's Ngay_QD dates every page. An empty view or a DBNull value, which
        ' gives "" through ToString, uses today's date instead.
        If dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString <> "" Then

            'format ngày tháng năm bang việt
            Me.Ngay.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)
            Me.Thang.Text = IIf(CDate(dv(0)("Ngay_QD")).Month > 9, CDate(dv(0)("Ngay_QD")).Month.ToString, "0" & CDate(dv(0)("Ngay_QD")).Month.ToString)
            Me.Nam.Text = CDate(dv(0)("Ngay_QD")).Year.ToString
            'end
            'format ngày tháng năm bang Tieng anh
            Me.Ngay_en.Text = IIf(CDate(dv(0)("Ngay_QD")).Day > 9, CDate(dv(0)("Ngay_QD")).Day.ToString, "0" & CDate(dv(0)("Ngay_QD")).Day.ToString)

            ' The English month name comes from the month number, so month 3 gives "March". A
            ' valid Date always has a month from 1 to 12, so the Case Else branch assigns nothing.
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
                Case Else
            End Select
            Me.Nam_en.Text = CDate(dv(0)("Ngay_QD")).Year.ToString
            'end
            AddDataBinding(Ngay, Me.DataSource, Ngay.Text, "Ngay", "")
            AddDataBinding(Thang, Me.DataSource, Thang.Text, "Thang", "")
            AddDataBinding(Nam, Me.DataSource, Nam.Text, "Nam", "")
            AddDataBinding(Ngay_en, Me.DataSource, Ngay_en.Text, "Ngay_en", "")
            AddDataBinding(Thang_en, Me.DataSource, Thang_en.Text, "Thang_en", "")
            AddDataBinding(Nam_en, Me.DataSource, Nam_en.Text, "Nam_en", "")
        Else
            'format ngày tháng năm bang việt
            Me.Ngay.Text = IIf(Now.Day > 9, Now.Day.ToString, "0" & Now.Day.ToString)
            Me.Thang.Text = IIf(Now.Month > 9, Now.Month.ToString, "0" & Now.Month.ToString)
            Me.Nam.Text = Now.Year.ToString
            'end
            'format ngày tháng năm bang Tieng anh
            Me.Ngay_en.Text = IIf(Now.Day > 9, Now.Day.ToString, "0" & Now.Day.ToString)

            Select Case Now.Month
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
                Case Else
            End Select
            Me.Nam_en.Text = Now.Year.ToString
            'end
            AddDataBinding(Ngay, Me.DataSource, Ngay.Text, "Ngay", "")
            AddDataBinding(Thang, Me.DataSource, Thang.Text, "Thang", "")
            ' This branch passes Now.Year.ToString directly instead of Nam.Text, but both hold the
            ' same string here.
            AddDataBinding(Nam, Me.DataSource, Now.Year.ToString, "Nam", "")
            AddDataBinding(Ngay_en, Me.DataSource, Ngay_en.Text, "Ngay_en", "")
            AddDataBinding(Thang_en, Me.DataSource, Thang_en.Text, "Thang_en", "")
            AddDataBinding(Nam_en, Me.DataSource, Now.Year.ToString, "Nam_en", "")
        End If


        ' The school name comes from the global gTieu_de_ten_truong in upper case. ToUpper throws
        ' if that global is Nothing, and the same applies to the other upper-cased titles below.
        AddDataBinding(f_tentruong, Me.DataSource, gTieu_de_ten_truong.ToUpper, "Tentruong", "")
        ' The English school name and the English signing place are fixed strings, while their
        ' Vietnamese counterparts come from globals.
        AddDataBinding(f_tentruongta, Me.DataSource, "NORTHFIELD ACADEMY", "Tentruongta", "")
        AddDataBinding(Tieu_de_noi_ky, Me.DataSource, gTieu_de_noi_ki, "Tieu_de_noi_ky", "")
        AddDataBinding(Tieu_de_noi_ky_en, Me.DataSource, "Binhdinh", "Tieu_de_noi_ky_en", "")



        AddDataBinding(f_Tieu_de_chuc_danh4, Me.DataSource, gTieu_de_chuc_danh4.ToUpper, "Tieu_de_chuc_danh4", "")

        AddDataBinding(f_tieu_de_chuc_danh3, Me.DataSource, gTieu_de_chuc_danh3.ToUpper, "Tieu_de_chuc_danh3", "")
        AddDataBinding(f_tieu_de_nguoi_ky3, Me.DataSource, gTieu_de_nguoi_ki3.ToUpper, "Tieu_de_nguoi_ky3", "")
        Me.Binding()
    End Sub

    ''' <summary>
    ''' Binds each student's fields to data-source columns by name, so the DataView must supply
    ''' every column named here. The constructor calls this once, after all caption bindings are
    ''' added.
    ''' </summary>
    Sub Binding()
        Me.f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten_vn")
        Me.f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_bang")
        Me.f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_hoa")
        Me.f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")
        'end tieng việt
        Me.f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        Me.f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        Me.f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_En_hoa")
        Me.f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        Me.f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")
        Me.f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        'end tieng anh
        Me.f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        ' The same So_vao_so column feeds both the Vietnamese and the English register-number
        ' fields.
        Me.f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub

End Class
