Imports ESSConnect

''' <summary>Thanh công cụ gồm các hộp chọn (ToolStripComboBox); chọn lại phát ToolBarSelected_.</summary>
Public Class ThanhChon
    Inherits UserControl

    ''' <summary>
    ''' Raised only while Loader is True, so binding the combos during load and reloading the rounds
    ''' in NapDot never raise it; once loading is done, a user's change raises it once.
    ''' </summary>
    Public Event ToolBarSelected_()
    ''' <summary>
    ''' Added to the control's Controls only on the first ThemCombo call, and it then fills the
    ''' whole control.
    ''' </summary>
    Friend ToolStrip1 As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill}
    ''' <summary>
    ''' Gate for ToolBarSelected_: it is False until a subclass's Load handler finishes binding, and
    ''' NapDot clears it while it rebinds the rounds combo.
    ''' </summary>
    Protected Loader As Boolean = False

    ''' <summary>
    ''' Adds a label and then its combo to the strip, so the order of the calls sets the
    ''' left-to-right order. DropDownList means a user can only pick bound rows and cannot type a
    ''' value.
    ''' </summary>
    Protected Function ThemCombo(ByVal Nhan As String, ByVal Ten As String, ByVal Rong As Integer) As ToolStripComboBox
        Dim c As New ToolStripComboBox With {.Name = Ten, .Width = Rong, .DropDownStyle = ComboBoxStyle.DropDownList}
        ToolStrip1.Items.Add(New ToolStripLabel(Nhan))
        ToolStrip1.Items.Add(c)
        AddHandler c.SelectedIndexChanged, AddressOf Combo_SelectedIndexChanged
        ' Both statements after Then belong to the If, so the strip is added and the height set
        ' only once, on the first combo.
        If Not Controls.Contains(ToolStrip1) Then Controls.Add(ToolStrip1) : Height = 33
        Return c
    End Function

    ''' <summary>
    ''' Handler for every combo, bound through AddressOf to this overridable method, so a subclass
    ''' override runs first and can call the base to raise the event.
    ''' </summary>
    Protected Overridable Sub Combo_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Loader Then RaiseEvent ToolBarSelected_()
    End Sub

    ''' <summary>
    ''' The query's first column becomes the value and its second the shown text; a table with fewer
    ''' than two columns throws here. Query errors are not caught, so they reach the caller.
    ''' </summary>
    Protected Sub NapCombo(ByVal cmb As ToolStripComboBox, ByVal sql As String, ByVal ParamArray args() As Object)
        Dim dt As DataTable = Connect.Query(sql, args)
        ' The binding is cleared first so the new member names are not checked against the
        ' previously bound table, whose columns may differ.
        cmb.ComboBox.DataSource = Nothing
        cmb.ComboBox.ValueMember = dt.Columns(0).ColumnName
        cmb.ComboBox.DisplayMember = dt.Columns(1).ColumnName
        cmb.ComboBox.DataSource = dt
        ' Binding selects the first row; this clears it, so GiaTri reads 0 until the user picks a
        ' row.
        cmb.ComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>Giá trị đang chọn, 0 khi chưa chọn.</summary>
    Protected Shared Function GiaTri(ByVal cmb As ToolStripComboBox) As Integer
        ' Returns 0 when nothing is picked or the value is not numeric; a picked value of 12 gives
        ' 12.
        If cmb.ComboBox.SelectedIndex < 0 OrElse Not IsNumeric(cmb.ComboBox.SelectedValue) Then Return 0
        Return CInt(cmb.ComboBox.SelectedValue)
    End Function
End Class

''' <summary>Thanh chọn kỳ đăng ký tín chỉ: hệ, học kỳ, năm học, đợt đăng ký và chuyên ngành.</summary>
Public Class ESSToolBarTC
    Inherits ThanhChon

    ''' <summary>
    ''' Field initializers run in declaration order, which sets the strip's layout: level, term,
    ''' school year, round, specialization. The widths are in pixels.
    ''' </summary>
    Public cmbID_he As ToolStripComboBox = ThemCombo("Hệ", "cmbID_he", 150)
    Public cmbHoc_ky As ToolStripComboBox = ThemCombo("Học kỳ", "cmbHoc_ky", 50)
    Public cmbNam_hoc As ToolStripComboBox = ThemCombo("Năm học", "cmbNam_hoc", 90)
    Public cmbKy_dang_ky As ToolStripComboBox = ThemCombo("Đợt", "cmbKy_dang_ky", 220)
    Public cmbID_chuyen_nganh As ToolStripComboBox = ThemCombo("Chuyên ngành", "cmbID_chuyen_nganh", 160)

    Public ReadOnly Property ID_he As Integer
        Get
            Return GiaTri(cmbID_he)
        End Get
    End Property
    Public ReadOnly Property Ky_dang_ky As Integer
        Get
            Return GiaTri(cmbKy_dang_ky)
        End Get
    End Property

    ''' <summary>
    ''' Nothing is loaded in the designer. NapDot runs last because it reads the term and year
    ''' choices, both empty after their binding, so it loads every round. The first failing query
    ''' shows its message and skips the remaining binds.
    ''' </summary>
    Private Sub ESSToolBarTC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        Try
            NapCombo(cmbID_he, "SELECT ID_he, Ten_he FROM STU_He ORDER BY ID_he")
            NapCombo(cmbHoc_ky, "SELECT DISTINCT Hoc_ky, CAST(Hoc_ky AS CHAR) AS Ten FROM PLAN_HocKyDangKy_TC ORDER BY Hoc_ky")
            ' The school year is both value and text, listed newest first.
            NapCombo(cmbNam_hoc, "SELECT DISTINCT Nam_hoc, Nam_hoc AS Ten FROM PLAN_HocKyDangKy_TC ORDER BY Nam_hoc DESC")
            NapCombo(cmbID_chuyen_nganh, "SELECT ID_chuyen_nganh, Chuyen_nganh FROM STU_ChuyenNganh ORDER BY Chuyen_nganh")
            NapDot()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        ' Set after the Try block, so the toolbar starts raising events even when a query failed.
        Loader = True
    End Sub

    ''' <summary>Đổi học kỳ hoặc năm học thì nạp lại các đợt của chúng.</summary>
    Protected Overrides Sub Combo_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The handler was attached to the ToolStripComboBox, so sender is compared with both the
        ' wrapper and its inner ComboBox. Only a term or year change reloads the rounds, and then
        ' the base raises the event once.
        If Loader AndAlso (sender Is cmbHoc_ky.ComboBox Or sender Is cmbNam_hoc.ComboBox Or sender Is cmbHoc_ky Or sender Is cmbNam_hoc) Then NapDot()
        MyBase.Combo_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>Các đợt đăng ký của học kỳ, năm học đang chọn (tất cả khi chưa chọn).</summary>
    Private Sub NapDot()
        ' Saves the gate so that during Load it stays False and afterwards it returns to True.
        Dim Loader_cu As Boolean = Loader
        Loader = False
        ' An empty string switches the year filter off in the query below.
        Dim Nam_hoc As String = IIf(cmbNam_hoc.ComboBox.SelectedIndex < 0, "", cmbNam_hoc.ComboBox.Text)
        ' Each ? is positional and each filter uses its value twice, so both values are passed
        ' twice: term 0 matches every term, so with term 2 and no year every round of term 2 in
        ' any year is listed.
        NapCombo(cmbKy_dang_ky, "SELECT Ky_dang_ky, CONCAT('Đợt ', Dot, ' (Học kỳ ', Hoc_ky, ' năm học ', Nam_hoc, ')') AS Ten FROM PLAN_HocKyDangKy_TC" &
                 " WHERE (?=0 OR Hoc_ky=?) AND (?='' OR Nam_hoc=?) ORDER BY Nam_hoc, Hoc_ky, Dot", GiaTri(cmbHoc_ky), GiaTri(cmbHoc_ky), Nam_hoc, Nam_hoc)
        Loader = Loader_cu
    End Sub
End Class

''' <summary>Thanh chọn lớp hành chính: hệ, khoá học, khoa và chuyên ngành.</summary>
Public Class ESSToolBar
    Inherits ThanhChon

    ''' <summary>
    ''' No override here, so after load a change in any of the four combos raises ToolBarSelected_.
    ''' </summary>
    Public cmbID_he As ToolStripComboBox = ThemCombo("Hệ", "cmbID_he", 150)
    Public cmbKhoa_hoc As ToolStripComboBox = ThemCombo("Khoá", "cmbKhoa_hoc", 60)
    Public cmbID_khoa As ToolStripComboBox = ThemCombo("Khoa", "cmbID_khoa", 180)
    Public cmbID_chuyen_nganh As ToolStripComboBox = ThemCombo("Chuyên ngành", "cmbID_chuyen_nganh", 180)

    Public ReadOnly Property ID_he As Integer
        Get
            Return GiaTri(cmbID_he)
        End Get
    End Property
    Public ReadOnly Property Khoa_hoc As Integer
        Get
            Return GiaTri(cmbKhoa_hoc)
        End Get
    End Property
    Public ReadOnly Property ID_khoa As Integer
        Get
            Return GiaTri(cmbID_khoa)
        End Get
    End Property
    Public ReadOnly Property ID_chuyen_nganh As Integer
        Get
            Return GiaTri(cmbID_chuyen_nganh)
        End Get
    End Property

    Private Sub ESSToolBar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        Try
            NapCombo(cmbID_he, "SELECT ID_he, Ten_he FROM STU_He ORDER BY ID_he")
            ' Courses come from the classes, without duplicates and without the empty course.
            NapCombo(cmbKhoa_hoc, "SELECT DISTINCT Khoa_hoc, CAST(Khoa_hoc AS CHAR) AS Ten FROM STU_Lop WHERE Khoa_hoc IS NOT NULL ORDER BY Khoa_hoc")
            NapCombo(cmbID_khoa, "SELECT ID_khoa, Ten_khoa FROM STU_Khoa ORDER BY Ten_khoa")
            NapCombo(cmbID_chuyen_nganh, "SELECT ID_chuyen_nganh, Chuyen_nganh FROM STU_ChuyenNganh ORDER BY Chuyen_nganh")
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Loader = True
    End Sub
End Class
