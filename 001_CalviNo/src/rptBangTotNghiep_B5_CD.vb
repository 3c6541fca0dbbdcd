' Builds a DevExpress report over a DataView. The constructor assigns the view as the report's
' data source and fills the decision-date labels in two forms: zero-padded numbers, and an English
' month name. The date comes from the view's first row, or from today's date. Each label's text is
' then passed to AddDataBinding along with fixed strings and title strings from mdlCommon. Binding
' comes last and attaches one "Text" binding per student field to the same data source.
Imports DevExpress.XtraReports.UI

Public Class rptBangTotNghiep_B5_CD
	Inherits XtraReport

    ''' <summary>
    ''' dv is optional. When it is Nothing, the report keeps the designer's label texts and gets no
    ''' bindings at all.
    ''' </summary>
    Public Sub New(Optional ByVal dv As DataView = Nothing)
		MyBase.New
        InitializeComponent()
        ' DataSource is assigned before any binding call, because every later call reads
        ' Me.DataSource.
        Me.DataSource = dv
        If dv Is Nothing Then Exit Sub

        ' Only the first row's decision date is read, so every page in the view prints the same
        ' date. An empty view or a null cell, which gives an empty string here, falls back to today.
        If dv.Count > 0 AndAlso dv(0)("Ngay_QD").ToString <> "" Then
            ' Days above 9 keep their two digits, and smaller days get a "0" prefix, so day 5
            ' gives "05" and day 12 gives "12". CDate raises an error if the first row's Ngay_QD
            ' is non-empty but not convertible to a date.
            Me.Ngay.Text = CType(IIf((CDate(dv(0)("Ngay_QD")).Day > 9), CDate(dv(0)("Ngay_QD")).Day.ToString, ("0" + CDate(dv(0)("Ngay_QD")).Day.ToString)), String)
            Me.Thang.Text = CType(IIf((CDate(dv(0)("Ngay_QD")).Month > 9), CDate(dv(0)("Ngay_QD")).Month.ToString, ("0" + CDate(dv(0)("Ngay_QD")).Month.ToString)), String)
            Me.Nam.Text = CType(CDate(dv(0)("Ngay_QD")).Year.ToString, String)

            Me.Ngay_en.Text = CType(IIf((CDate(dv(0)("Ngay_QD")).Day > 9), CDate(dv(0)("Ngay_QD")).Day.ToString, ("0" + CDate(dv(0)("Ngay_QD")).Day.ToString)), String)
            ' There is no Case Else, because a date's month is always 1 to 12. Month 3, for
            ' example, gives "March".
            Select Case CInt(CDate(dv(0)("Ngay_QD")).Month)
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
            Me.Nam_en.Text = CType(CDate(dv(0)("Ngay_QD")).Year.ToString, String)

            ' Each label's text has to be filled in before this call, because that text is passed
            ' as an argument.
            AddDataBinding(Me.Ngay, Me.DataSource, Me.Ngay.Text, "Ngay", "")
            AddDataBinding(Me.Thang, Me.DataSource, Me.Thang.Text, "Thang", "")
            AddDataBinding(Me.Nam, Me.DataSource, Me.Nam.Text, "Nam", "")

            AddDataBinding(Me.Ngay_en, Me.DataSource, Me.Ngay_en.Text, "Ngay_en", "")
            AddDataBinding(Me.Thang_en, Me.DataSource, Me.Thang_en.Text, "Thang_en", "")
            AddDataBinding(Me.Nam_en, Me.DataSource, Me.Nam_en.Text, "Nam_en", "")

        Else
            ' This branch mirrors the first one but reads Date.Now separately for each label part.
            Me.Ngay.Text = CType(IIf((Date.Now.Day > 9), Date.Now.Day.ToString, ("0" + Date.Now.Day.ToString)), String)
            Me.Thang.Text = CType(IIf((Date.Now.Month > 9), Date.Now.Month.ToString, ("0" + Date.Now.Month.ToString)), String)
            Me.Nam.Text = CType(Date.Now.Year.ToString, String)

            Me.Ngay_en.Text = CType(IIf((Date.Now.Day > 9), Date.Now.Day.ToString, ("0" + Date.Now.Day.ToString)), String)
            Select Case CInt(Date.Now.Month)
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
            Me.Nam_en.Text = CType(Date.Now.Year.ToString, String)

            AddDataBinding(Me.Ngay, Me.DataSource, Me.Ngay.Text, "Ngay", "")
            AddDataBinding(Me.Thang, Me.DataSource, Me.Thang.Text, "Thang", "")
            ' The year is passed as Date.Now.Year.ToString here rather than Me.Nam.Text, and both
            ' hold the same value.
            AddDataBinding(Me.Nam, Me.DataSource, Date.Now.Year.ToString, "Nam", "")

            AddDataBinding(Me.Ngay_en, Me.DataSource, Me.Ngay_en.Text, "Ngay_en", "")
            AddDataBinding(Me.Thang_en, Me.DataSource, Me.Thang_en.Text, "Thang_en", "")
            AddDataBinding(Me.Nam_en, Me.DataSource, Date.Now.Year.ToString, "Nam_en", "")

        End If

        ' ToUpper is called on each mdlCommon title string, so these globals must not be Nothing
        ' by the time the report is built.
        AddDataBinding(Me.f_tentruong, Me.DataSource, mdlCommon.gTieu_de_ten_truong.ToUpper, "Tentruong", "")
        ' The English school name and the English signing-place text are fixed strings, unlike
        ' their Vietnamese counterparts, which come from mdlCommon.
        AddDataBinding(Me.f_tentruongta, Me.DataSource, "SAMPLE UNIVERSITY", "Tentruongta", "")


        AddDataBinding(Me.Tieu_de_noi_ky, Me.DataSource, mdlCommon.gTieu_de_noi_ki, "Tieu_de_noi_ky", "")
        AddDataBinding(Me.Tieu_de_noi_ky_en, Me.DataSource, "Binhdinh", "Tieu_de_noi_ky_en", "")


        AddDataBinding(Me.f_Tieu_de_chuc_danh4, Me.DataSource, mdlCommon.gTieu_de_chuc_danh4.ToUpper, "Tieu_de_chuc_danh4", "")
        AddDataBinding(Me.f_tieu_de_chuc_danh3, Me.DataSource, mdlCommon.gTieu_de_chuc_danh3.ToUpper, "Tieu_de_chuc_danh3", "")
        AddDataBinding(Me.f_tieu_de_nguoi_ky4, Me.DataSource, mdlCommon.gTieu_de_nguoi_ki4.ToUpper, "Tieu_de_nguoi_ky4", "")

        ' Runs only when dv is not Nothing. The early exit above skips it.
        Binding()
    End Sub
    ''' <summary>
    ''' Each call binds a label's Text property to a named column of Me.DataSource, so these labels
    ''' take their values per row instead of once in the constructor.
    ''' </summary>
    Public Sub Binding()
        Me.f_hotenvn.DataBindings.Add("Text", Me.DataSource, "Ho_ten_vn")
        Me.f_ngaysinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_bang")
        Me.f_phai.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.f_nganhdt.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_hoa")
        Me.f_xeploai.DataBindings.Add("Text", Me.DataSource, "Xep_hang")

        Me.f_hotenta.DataBindings.Add("Text", Me.DataSource, "Ho_ten_En")
        Me.f_ngaysinhta.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh_En")
        Me.f_nganhdtta.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_En_hoa")
        Me.f_xeploaita.DataBindings.Add("Text", Me.DataSource, "Xep_hang_En")
        Me.f_hedtta.DataBindings.Add("Text", Me.DataSource, "Ten_he_en")
        Me.f_hedt.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        ' So_vao_so is bound to both the Vietnamese and the English label, so the two always show
        ' the same number.
        Me.f_sovaoso.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
        Me.f_sovaosota.DataBindings.Add("Text", Me.DataSource, "So_vao_so")
    End Sub

End Class
