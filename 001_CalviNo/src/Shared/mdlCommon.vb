''' <summary>
''' The program's globals (set by the start) and the helpers the screens share.
''' </summary>
Partial Public Module mdlCommon

#Region "Globals"
    Public gBgColor1 As Color = Color.White
    Public gBgColor2 As Color = Color.LightSteelBlue
    Public gTieu_de_ten_truong As String = ""
    Public gTieu_de_noi_ki As String = ""
    Public gTieu_de_chuc_danh3 As String = ""
    Public gTieu_de_chuc_danh4 As String = ""
    Public gTieu_de_nguoi_ki3 As String = ""
    Public gTieu_de_nguoi_ki4 As String = ""

    ''' <summary>The signed-in user, kept by the framework so the reports read the same one.</summary>
    Public Property gobjUser As ESS.Objects.ESSUsers
        Get
            Return ESS.Utility.mdlCommon.gobjUser
        End Get
        Set(value As ESS.Objects.ESSUsers)
            ESS.Utility.mdlCommon.gobjUser = value
        End Set
    End Property

    Public Function GetReportDate() As String
        Return ESS.Utility.mdlCommon.GetReportDate()
    End Function

    Public Enum LoaiSuKien
        Them = 1
        Sua = 2
        Xoa = 3
    End Enum
#End Region

#Region "Combos"
    ''' <summary>Binds a combo to a table: the first column is the value, the second the text.</summary>
    Public Sub FillCombo(ByVal cmb As Object, ByVal dt As DataTable, Optional ByVal ValueMember As String = "", Optional ByVal DisplayMember As String = "")
        If ValueMember = "" Then ValueMember = dt.Columns(0).ColumnName
        If DisplayMember = "" Then DisplayMember = dt.Columns(If(dt.Columns.Count > 1, 1, 0)).ColumnName
        cmb.DataSource = Nothing
        cmb.DisplayMember = DisplayMember
        cmb.ValueMember = ValueMember
        cmb.DataSource = dt
    End Sub

    Private Function BangHocKy() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Hoc_ky", GetType(Integer))
        dt.Columns.Add("Ten_hoc_ky", GetType(String))
        For i As Integer = 1 To 3
            dt.Rows.Add(i, i.ToString)
        Next
        Return dt
    End Function

    ''' <summary>School years from ten years back to next year, e.g. "2024-2025".</summary>
    Private Function DanhSachNamHoc() As List(Of String)
        Dim ds As New List(Of String)
        For y As Integer = Today.Year - 10 To Today.Year
            ds.Add(y & "-" & (y + 1))
        Next
        Return ds
    End Function

    ''' <summary>The school year running today (it starts in August).</summary>
    Private Function NamHocHienTai() As String
        Dim y As Integer = If(Today.Month >= 8, Today.Year, Today.Year - 1)
        Return y & "-" & (y + 1)
    End Function

    Public Sub FillComboHocky(ByVal cmb As Object)
        FillCombo(cmb, BangHocKy)
    End Sub

    ''' <summary>Value: the school year's first year; text: the school year, e.g. "2024-2025".</summary>
    Public Sub FillComboNamhoc(ByVal cmb As Object)
        Dim dt As New DataTable
        dt.Columns.Add("Nam", GetType(Integer))
        dt.Columns.Add("Nam_hoc", GetType(String))
        For Each s As String In DanhSachNamHoc()
            dt.Rows.Add(CInt(Left(s, 4)), s)
        Next
        FillCombo(cmb, dt)
        cmb.SelectedValue = CInt(Left(NamHocHienTai(), 4))
    End Sub

    Public Sub Add_Hocky(ByVal cmb As Object)
        FillComboHocky(cmb)
    End Sub

    Public Sub Add_Namhoc(ByVal cmb As Object)
        cmb.Items.Clear()
        For Each s As String In DanhSachNamHoc()
            cmb.Items.Add(s)
        Next
        cmb.Text = NamHocHienTai()
    End Sub

    ''' <summary>The Delete key clears a combo's choice, on every combo of the container.</summary>
    Public Sub HandleCombo_Delkey(ByVal ctl As Control)
        For Each c As Control In ctl.Controls
            If TypeOf c Is ComboBox Then
                AddHandler c.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                                          If e.KeyCode = Keys.Delete Then CType(sender, ComboBox).SelectedIndex = -1
                                      End Sub
            End If
            HandleCombo_Delkey(c)
        Next
    End Sub
#End Region

#Region "Forms"
    ''' <summary>Sets the buttons the user may use; the signed-in user may use them all.</summary>
    Public Sub SetQuyenTruyCap(ByVal cmdSave As Object, ByVal cmdAdd As Object, ByVal cmdEdit As Object, ByVal cmdDelete As Object)
        For Each c As Object In New Object() {cmdSave, cmdAdd, cmdEdit, cmdDelete}
            If c IsNot Nothing AndAlso Not TypeOf c Is String Then c.Enabled = True
        Next
    End Sub

    Public Sub SetErrPro(ByVal ctl As Control, ByVal ErrPro As ErrorProvider, ByVal strMsg As String, ByVal Align As ErrorIconAlignment)
        ErrPro.SetIconAlignment(ctl, Align)
        ErrPro.SetError(ctl, strMsg)
    End Sub

    Public Sub SetUpDataGridView(ByVal grd As DataGridView)
        grd.AutoGenerateColumns = False
        grd.AllowUserToAddRows = False
        grd.AllowUserToDeleteRows = False
        grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grd.MultiSelect = False
    End Sub
#End Region

#Region "Data"
    Public Function SelectDistinct(ByVal dt As DataTable, ByVal FieldNames() As String) As DataTable
        Return dt.DefaultView.ToTable(True, FieldNames)
    End Function

    ''' <summary>
    ''' The term's number within the course (1 to 10): Nien_khoa "2020-2024", term 1 of
    ''' "2021-2022" gives 3.
    ''' </summary>
    Public Function Ky2to10(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Nien_khoa As String) As Integer
        Return (CInt(Left(Nam_hoc, 4)) - CInt(Left(Nien_khoa, 4))) * 2 + Hoc_ky
    End Function

    ''' <summary>The text without Vietnamese marks: "Hà Nội" gives "Ha Noi".</summary>
    Public Function ChuyenSangKhongDau(ByVal s As String) As String
        Dim d As String = s.Replace("đ", "d").Replace("Đ", "D").Normalize(System.Text.NormalizationForm.FormD)
        Return New String(d.Where(Function(c) Globalization.CharUnicodeInfo.GetUnicodeCategory(c) <> Globalization.UnicodeCategory.NonSpacingMark).ToArray).Normalize(System.Text.NormalizationForm.FormC)
    End Function

    ''' <summary>Writes what the user did to the log.</summary>
    Public Sub SaveLog(ByVal Loai As LoaiSuKien, ByVal Noi_dung As String)
        ESSConnect.Connect.ExecuteSql("INSERT INTO SYS_NhatKy (UserName, Loai_su_kien, Noi_dung, Thoi_gian) VALUES (?, ?, ?, NOW())",
                                      gobjUser.UserName, CInt(Loai), Noi_dung)
    End Sub
#End Region
End Module
