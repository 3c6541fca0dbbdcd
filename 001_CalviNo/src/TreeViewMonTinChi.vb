Public Class TreeViewMonTinChi
    ''' <summary>
    ''' Selection state filled by trvLop_AfterSelect and read through the public properties.
    ''' mKy_dang_ky follows the round chosen in cmbKy_dang_ky, while _Ky_dang_ky keeps the round
    ''' passed in at startup.
    ''' </summary>
    Dim mHoc_ky As Int32 = 0, mID_he As Int32 = 0, mTen_he As String = "", mKhoa_hoc As Int32 = 0, mID_khoa As Int32 = 0, mTen_khoa As String = ""
    Dim mNam_hoc As String = "", mID_mon_tc As Int32 = 0, mID_mon As Int32 = 0, mKy_dang_ky As Int32 = 0, _Ky_dang_ky As Int32 = 0, mTen_mon As String = ""
    ''' <summary>
    ''' Stays False until the Load handler has filled and preset the combos, so every handler that
    ''' checks it returns early during that setup and the chain of loads runs once.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Starts as a detached node so the first selection can reset its colour without a null check;
    ''' afterwards it always holds the previously highlighted node.
    ''' </summary>
    Private mNode As New TreeNode
    ''' <summary>
    ''' Rebuilt on each round change, either unrestricted or scoped to the user's Bomon and khoa.
    ''' </summary>
    Dim clsMonTC As ESS.Bussines.MonTinChi_Bussines
    ''' <summary>
    ''' Raised only after all selection fields are updated, so handlers can read ID_mon_tc, ID_mon
    ''' and the other properties directly.
    ''' </summary>
    Public Event TreeNodeSelected_()

    ''' <summary>
    ''' Only stores the starting semester, year and round; nothing is shown here. It must be called
    ''' before the control loads, because Load copies these values into the combos and into
    ''' _Ky_dang_ky.
    ''' </summary>
    Public Sub ShowDialog(Hoc_ky As Int32, Nam_hoc As String, Ky_dang_ky As Int32)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mKy_dang_ky = Ky_dang_ky
    End Sub

    ''' <summary>
    ''' Rebuilds the tree for the current round and filter text by running the round handler again;
    ''' it does nothing before Load has set Loader.
    ''' </summary>
    Public Sub ReLoad()
        cmbKy_dang_ky_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sets the combos while Loader is still False so their change handlers stay idle. It then
    ''' enables them and starts one explicit cascade: semester/year, then programs, then rounds,
    ''' then the tree.
    ''' </summary>
    Private Sub TreeViewLopTinChi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadComboBox()
        cmbHoc_ky.SelectedValue = mHoc_ky
        cmbNam_hoc.Text = mNam_hoc
        _Ky_dang_ky = mKy_dang_ky
        Loader = True
        Call cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub trvLop_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles trvLop.AfterSelect
        If e.Node Is Nothing Then
            Exit Sub
        End If
        ' Restores the previous node's background before highlighting the new one, so only one
        ' node stays coloured.
        mNode.BackColor = trvLop.BackColor
        mNode = e.Node
        mNode.BackColor = Color.DeepSkyBlue
        e.Node.BackColor = Color.FromArgb(100, 0, &H66, &HCC)
        ' Only class nodes carry a six-part tag (ID_he#Khoa_hoc#ID_khoa#ID_mon_tc#ID_mon#Ten_mon).
        ' Group nodes have an empty tag, which splits into one part and takes the Else branch. For
        ' example, "1#15#3#420#88#Toan" gives mID_mon_tc = 420.
        Dim arrData() As String = Split(CStr(e.Node.Tag), "#")
        If arrData.Length >= 6 Then
            mID_he = CType(arrData(0), Integer)
            mKhoa_hoc = CType(arrData(1), Integer)
            mID_khoa = CType(arrData(2), Integer)
            mID_mon_tc = CType(arrData(3), Integer)
            mID_mon = CType(arrData(4), Integer)
            mTen_mon = CType(arrData(5), String)
        Else
            mID_he = 0
            mKhoa_hoc = 0
            mID_khoa = 0
            mID_mon_tc = 0
            mID_mon = 0
            mTen_mon = ""
        End If
        RaiseEvent TreeNodeSelected_()
    End Sub

    ''' <summary>
    ''' Also handles optHP_PhamVi toggling, so switching between the two tree layouts rebuilds the
    ''' tree from fresh data.
    ''' </summary>
    Private Sub cmbKy_dang_ky_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKy_dang_ky.SelectedIndexChanged, optHP_PhamVi.CheckedChanged
        If Loader = False Then Exit Sub
        ' An empty combo yields Nothing, which converts to 0 and stops here before any data is
        ' loaded.
        mKy_dang_ky = cmbKy_dang_ky.SelectedValue
        If mKy_dang_ky <= 0 Then Exit Sub
        ' Or evaluates every operand, so Kiem_tra_AdminUser runs even for the named accounts.
        ' Matching users see all classes of the round; everyone else gets the scoped constructor.
        If gobjUser.UserName.ToUpper = "DAOTAO" Or gobjUser.UserName.ToUpper = "ADMIN" Or Kiem_tra_AdminUser() = True Or gobjUser.ID_phong = 1 Then
            clsMonTC = New ESS.Bussines.MonTinChi_Bussines(mKy_dang_ky)
        Else
            clsMonTC = New ESS.Bussines.MonTinChi_Bussines(mKy_dang_ky, gobjUser.ID_Bomon, gobjUser.ID_khoa, "")
        End If
        ' The round decides the semester and year, so these fields are overwritten from the
        ' business object rather than taken from the combos.
        mHoc_ky = clsMonTC.Hoc_ky
        mNam_hoc = clsMonTC.Nam_hoc
        Dim dtLop As DataTable = clsMonTC.DanhSachMonLopTinChi_TCT()
        If txtKy_hieu.Text <> "" Then
            ' Single quotes are doubled for the DataView filter syntax, e.g. a'b becomes a''b. The
            ' filter sits on DefaultView, which both tree builders iterate.
            dtLop.DefaultView.RowFilter = "Ky_hieu like '%" & txtKy_hieu.Text.Trim.Replace("'", "''") & "%' OR Ten_mon like '%" & txtKy_hieu.Text.Trim.Replace("'", "''") & "%'"
        End If
        If optHP_PhamVi.Checked = True Then
            TreeView_Lop(trvLop, dtLop)
        Else
            TreeView_Khoa_Lop(trvLop, dtLop)
        End If

        'Set Kỳ phụ
        Dim objDanhMuc As ESS.Bussines.DanhMuc_Bussines = New ESS.Bussines.DanhMuc_Bussines()
        ' mKy_dang_ky is still positive here because of the check above, so the query uses the
        ' real round id.
        Dim dtDotDK As DataTable = objDanhMuc.LoadDanhMuc("SELECT Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=" & mKy_dang_ky)
        If dtDotDK.Rows.Count > 0 Then
            ' When no row comes back, optKy_Phu keeps its previous state and the round stays
            ' positive.
            optKy_Phu.Checked = dtDotDK.Rows(0).Item("Ky_phu")
            ' For example, round 12 flagged as Ky_phu leaves Ky_dang_ky returning -12 until the
            ' next round change.
            If optKy_Phu.Checked Then mKy_dang_ky = -mKy_dang_ky  'Nếu là kỳ phụ thì mỗi Ky_dk sẽ là âm
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as any role of the current user has ID_vai_tro 1; an empty role list
    ''' gives False.
    ''' </summary>
    Private Function Kiem_tra_AdminUser() As Boolean
        For i = 0 To gobjUser.TELVILIOVaiTro.Count - 1
            If gobjUser.TELVILIOVaiTro.TELVILIOVaiTro(i).ID_vai_tro = 1 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' A failure in either fill is shown in a message box instead of stopping Load, which then goes
    ''' on with whatever the combos hold.
    ''' </summary>
    Private Sub LoadComboBox()
        Try
            Call Add_Hocky(cmbHoc_ky)
            Call Add_Namhoc(cmbNam_hoc)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#Region "Cách làm cũ"
    ''' <summary>
    ''' Builds a three-level tree: program, then faculty, then class. It relies on rows arriving
    ''' grouped by those keys and expands every node when done. Tags here have five parts, without
    ''' Khoa_hoc.
    ''' </summary>
    Private Sub TreeView_Lop_Old(ByVal trvLop As System.Windows.Forms.TreeView, ByVal dtLop As DataTable, Optional ByVal ExpanAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim dr As DataRow
        Dim oldIDHe As Int32 = -1, oldIDKhoaHoc As Int32 = -1, oldIDMon As Int32 = 0, oldIDMonTC As Int32 = 0
        Dim indexHe As Int32 = -1, indexKhoaHoc As Int32 = -1, indexLop As Int32 = -1
        Dim bSelect As Boolean = False
        Dim nodeKhoaHoc As TreeNode = Nothing

        For i As Int32 = 0 To dtLop.DefaultView.Count - 1
            dr = dtLop.DefaultView(i).Row
            If dr.Item("ID_MON") = 182 Then
                dr.Item("ID_MON") = 182
            End If
            If oldIDHe <> dr.Item("ID_he") Then ' Thêm Hệ
                indexHe += 1
                trvLop.Nodes.Add("Hệ: " & dr.Item("Ten_he"))
                trvLop.Nodes.Item(indexHe).Tag = ""
                trvLop.Nodes.Item(indexHe).ImageIndex = 0
                trvLop.Nodes.Item(indexHe).SelectedImageIndex = 1
                indexKhoaHoc = -1
                oldIDKhoaHoc = -1
            End If
            If oldIDKhoaHoc <> dr.Item("ID_khoa") Then ' Thêm khoa cho học viên học bên khoa khác phục vụ đào tạo
                indexKhoaHoc += 1
                trvLop.Nodes.Item(indexHe).Nodes.Add("Khoa: " & dr.Item("Ten_khoa"))
                trvLop.Nodes.Item(indexHe).Nodes.Item(indexKhoaHoc).Tag = ""
                trvLop.Nodes.Item(indexHe).Nodes.Item(indexKhoaHoc).ImageIndex = 2
                trvLop.Nodes.Item(indexHe).Nodes.Item(indexKhoaHoc).SelectedImageIndex = 3
                indexLop = 0
                oldIDMon = 0
                oldIDMonTC = 0
            End If

            If oldIDMonTC <> dr.Item("ID_mon_tc") Then ' Thêm lớp tín chỉ
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Add(dr.Item("Ten_mon").ToString & "-" & dr.Item("Ky_hieu_lop_tc").ToString)
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Item(indexLop).Tag = dr.Item("ID_he").ToString & "#" & dr.Item("ID_khoa").ToString & "#" & dr.Item("ID_mon_tc").ToString & "#" & dr.Item("ID_mon").ToString & "#" & dr.Item("Ten_mon").ToString
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Item(indexLop).ImageIndex = 4
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Item(indexLop).SelectedImageIndex = 5
                indexLop += 1
            End If
            oldIDHe = CType(dr.Item("ID_he"), Int32)
            oldIDKhoaHoc = CType(dr.Item("ID_khoa"), Int32)
            oldIDMon = CType(dr.Item("ID_mon"), Int32)
            oldIDMonTC = CType(dr.Item("ID_mon_tc"), Int32)
        Next

        trvLop.ExpandAll()
    End Sub
#End Region
    ''' <summary>
    ''' Builds a four-level tree: program, then course year, then faculty, then class. A group node
    ''' is added whenever a key differs from the previous row. Rows must therefore come grouped;
    ''' ID_he values 1,2,1 would produce two separate program-1 nodes.
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvLop As System.Windows.Forms.TreeView, ByVal dtLop As DataTable, Optional ByVal ExpanAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim dr As DataRow
        Dim oldIDHe As Int32 = -1, oldIDKhoaHoc As Int32 = -1, oldIDKhoa As Int32 = -1, oldIDMon As Int32 = 0, oldIDMonTC As Int32 = 0
        Dim indexHe As Int32 = -1, indexKhoaHoc As Int32 = -1
        Dim indexNamHoc As Int32 = -1, indexLop As Int32 = -1
        Dim bSelect As Boolean = False
        Dim nodeKhoaHoc As TreeNode = Nothing

        For i As Int32 = 0 To dtLop.DefaultView.Count - 1
            dr = dtLop.DefaultView(i).Row
            ' Resetting oldIDKhoaHoc forces a new course-year node under each new program, even
            ' when that year equals the last row's.
            If oldIDHe <> dr.Item("ID_he") Then ' Thêm Hệ
                indexHe += 1
                trvLop.Nodes.Add("Hệ: " & dr.Item("Ten_he"))
                trvLop.Nodes(indexHe).Tag = ""
                trvLop.Nodes(indexHe).ImageIndex = 0
                trvLop.Nodes(indexHe).SelectedImageIndex = 1
                indexKhoaHoc = -1
                oldIDKhoaHoc = -1
            End If
            ' A course year of 0 is labelled "Các khóa" instead of a number.
            If oldIDKhoaHoc <> dr.Item("Khoa_hoc") Then ' Thêm khóa học
                indexKhoaHoc += 1
                trvLop.Nodes(indexHe).Nodes.Add(IIf(dr.Item("Khoa_hoc") = 0, "Các khóa", "Khóa: " & dr.Item("Khoa_hoc")))
                trvLop.Nodes(indexHe).Nodes.Item(indexKhoaHoc).Tag = ""
                trvLop.Nodes(indexHe).Nodes.Item(indexKhoaHoc).ImageIndex = 2
                trvLop.Nodes(indexHe).Nodes.Item(indexKhoaHoc).SelectedImageIndex = 3
                indexNamHoc = -1
                ' Resetting oldIDKhoa makes the first row under a new course year always open a
                ' faculty node.
                oldIDKhoa = -1
            End If
            If oldIDKhoa <> dr.Item("ID_khoa") Then ' Thêm khoa cho học viên học bên khoa khác phục vụ đào tạo
                indexNamHoc += 1
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Add("Khoa: " & dr.Item("Ten_khoa"))
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Item(indexNamHoc).Tag = ""
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Item(indexNamHoc).ImageIndex = 2
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes.Item(indexNamHoc).SelectedImageIndex = 3
                ' Resetting oldIDMonTC to 0 lets the first class under a new faculty node be added
                ' even if it matches the previous row's class. indexLop restarts because class
                ' nodes are indexed per faculty node.
                indexLop = 0
                oldIDMon = 0
                oldIDMonTC = 0
            End If

            ' Consecutive rows with the same ID_mon_tc collapse into one class node, so a class
            ' spread over several rows appears once.
            If oldIDMonTC <> dr.Item("ID_mon_tc") Then ' Thêm lớp tín chỉ
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes(indexNamHoc).Nodes.Add(dr.Item("Ten_mon").ToString & "-" & dr.Item("Ky_hieu_lop_tc").ToString)
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes(indexNamHoc).Nodes.Item(indexLop).Tag = dr.Item("ID_he").ToString & "#" & dr.Item("Khoa_hoc").ToString & "#" & dr.Item("ID_khoa").ToString & "#" & dr.Item("ID_mon_tc").ToString & "#" & dr.Item("ID_mon").ToString & "#" & dr.Item("Ten_mon").ToString
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes(indexNamHoc).Nodes.Item(indexLop).ImageIndex = 4
                trvLop.Nodes(indexHe).Nodes(indexKhoaHoc).Nodes(indexNamHoc).Nodes.Item(indexLop).SelectedImageIndex = 5
                indexLop += 1
            End If
            oldIDHe = CType(dr.Item("ID_he"), Int32)
            oldIDKhoaHoc = CType(dr.Item("Khoa_hoc"), Int32)
            oldIDKhoa = CType(dr.Item("ID_khoa"), Int32)
            oldIDMon = CType(dr.Item("ID_mon"), Int32)
            oldIDMonTC = CType(dr.Item("ID_mon_tc"), Int32)
        Next
    End Sub
    ''' <summary>
    ''' Builds a two-level tree: managing faculty, then class. Sorting DefaultView by
    ''' ID_khoa_quan_ly groups the faculties while keeping any RowFilter. The sort stays on the
    ''' table's view afterwards.
    ''' </summary>
    Private Sub TreeView_Khoa_Lop(ByVal trvLop As System.Windows.Forms.TreeView, ByVal dtLop As DataTable, Optional ByVal ExpanAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim indexHe As Int32 = -1, MaHe As Int32 = -1
        Dim indexKhoaHoc As Int32 = -1, KhoaHoc As Int32 = -1
        Dim IndexKhoaQuanLy As Int32 = -1, MaKhoaQuanLy As Int32 = -1
        Dim Ky_hieu_lop_tc As String = ""
        Dim indexLop As Int32 = -1, indexMon As Int32 = 0, ID_mon_tc As Int32 = 0
        Dim bSelect As Boolean = False
        Dim nodeKhoaHoc As TreeNode = Nothing
        Dim dv As DataView = dtLop.DefaultView
        dv.Sort = "ID_khoa_quan_ly"
        For i As Int32 = 0 To dv.Count - 1
            If MaKhoaQuanLy <> dv(i).Item("ID_khoa_quan_ly") Then ' Thêm khoa quan ly
                IndexKhoaQuanLy += 1
                ' Rows with no managing-faculty name go under a "TOÀN TRƯỜNG" node.
                trvLop.Nodes.Add(IIf((dv(i).Item("Ten_khoa_quan_ly").ToString <> ""), dv(i).Item("Ten_khoa_quan_ly").ToString, "TOÀN TRƯỜNG"))
                trvLop.Nodes.Item(IndexKhoaQuanLy).Tag = ""
                trvLop.Nodes.Item(IndexKhoaQuanLy).ImageIndex = 1
                trvLop.Nodes.Item(IndexKhoaQuanLy).SelectedImageIndex = 1
                indexLop = 0
                Ky_hieu_lop_tc = ""
            End If
            If ID_mon_tc <> dv(i).Item("ID_mon_tc") Then ' Thêm lớp tín chỉ
                trvLop.Nodes.Item(IndexKhoaQuanLy).Nodes.Add(dv(i).Item("Ten_mon").ToString & "(" & dv(i).Item("Ky_hieu_lop_tc").ToString & ")")

                trvLop.Nodes.Item(IndexKhoaQuanLy).Nodes.Item(indexLop).Tag = dv(i).Item("ID_he").ToString & "#" & dv(i).Item("Khoa_hoc").ToString & "#" & dv(i).Item("ID_khoa").ToString & "#" & dv(i).Item("ID_mon_tc").ToString & "#" & dv(i).Item("ID_mon").ToString & "#" & dv(i).Item("Ten_mon").ToString
                trvLop.Nodes.Item(IndexKhoaQuanLy).Nodes.Item(indexLop).ImageIndex = 1
                trvLop.Nodes.Item(IndexKhoaQuanLy).Nodes.Item(indexLop).SelectedImageIndex = 1
                indexLop += 1
            End If
            ' These assign the form's own Ten_he and Ten_khoa properties, so after a build they
            ' hold the values of the last row in sort order.
            indexHe = dv(i).Item("ID_he") : Ten_he = dv(i).Item("Ten_he")
            KhoaHoc = dv(i).Item("Khoa_hoc")
            MaKhoaQuanLy = dv(i).Item("ID_khoa_quan_ly") : Ten_khoa = dv(i).Item("Ten_khoa_quan_ly")
            Ky_hieu_lop_tc = dv(i).Item("Ky_hieu_lop_tc").ToString

            ID_mon_tc = CType(dv(i).Item("ID_mon_tc"), Int32)
        Next
    End Sub

    Public ReadOnly Property ID_he() As Int32
        Get
            Return Me.mID_he
        End Get
    End Property
    Public ReadOnly Property Khoa_hoc() As Int32
        Get
            Return Me.mKhoa_hoc
        End Get
    End Property
    Public ReadOnly Property ID_khoa() As Int32
        Get
            Return Me.mID_khoa
        End Get
    End Property
    ''' <summary>
    ''' Can return a negative value after a round flagged as Ky_phu; see the handler that negates
    ''' it.
    ''' </summary>
    Public Property Ky_dang_ky() As Int32
        Get
            Return Me.mKy_dang_ky
        End Get
        Set(ByVal value As Int32)
            mKy_dang_ky = value
        End Set
    End Property

    Public Property Hoc_ky() As Int32
        Get
            Return Me.mHoc_ky
        End Get
        Set(ByVal value As Int32)
            mHoc_ky = value
        End Set
    End Property

    Public Property Nam_hoc() As String
        Get
            Return Me.mNam_hoc
        End Get
        Set(ByVal value As String)
            mNam_hoc = value
        End Set
    End Property

    Public ReadOnly Property ID_mon_tc() As Int32
        Get
            Return Me.mID_mon_tc
        End Get
    End Property

    Public ReadOnly Property ID_mon() As Int32
        Get
            Return Me.mID_mon
        End Get
    End Property

    Public ReadOnly Property Ten_mon() As String
        Get
            Return Me.mTen_mon
        End Get
    End Property

    ''' <summary>
    ''' Besides explicit sets, this is overwritten each time TreeView_Khoa_Lop builds the tree.
    ''' </summary>
    Public Property Ten_he() As String
        Get
            Return Me.mTen_he
        End Get
        Set(ByVal value As String)
            mTen_he = value
        End Set
    End Property

    Public Property Ten_khoa() As String
        Get
            Return Me.mTen_khoa
        End Get
        Set(ByVal value As String)
            mTen_khoa = value
        End Set
    End Property

    ''' <summary>
    ''' Lists the programs that have registration scopes in the chosen semester and year. A null
    ''' ID_he becomes 0, and an empty name becomes "Các Hệ đào tạo". Errors are swallowed, so a
    ''' non-numeric semester text just leaves the program combo unchanged.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Then Exit Sub
            Dim objDanhMuc As ESS.Bussines.DanhMuc_Bussines = New ESS.Bussines.DanhMuc_Bussines()
            Dim dtLop As DataTable = New DataTable()
            Dim Sql As String = "SELECT DISTINCT isnull(c.ID_he,0) ID_he, Ten_he= case  when isnull(Ten_he,'') = '' Then N'Các Hệ đào tạo' ELSE Ten_he END " & _
                                "FROM PLAN_HocKyDangKy_TC a " & _
                                " INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky" & _
                                " INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc" & _
                                " LEFT JOIN STU_HE d ON c.ID_he=d.ID_he" & _
                                " WHERE hoc_ky=" & CInt(cmbHoc_ky.Text) & " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "' ORDER BY ID_he"
            dtLop = objDanhMuc.DanhMuc_Load(Sql)

            ' Selecting the first program raises cmbID_he's SelectedIndexChanged when the index
            ' changes, which continues the cascade down to the rounds.
            FillCombo(cmbID_he, dtLop)
            If dtLop.Rows.Count > 0 Then
                cmbID_he.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the registration rounds for the chosen program, semester and year, ordered by Dot.
    ''' Selecting one triggers the round handler that rebuilds the tree.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_he.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Or cmbID_he.Text = "" Then Exit Sub
            Dim objDanhMuc As ESS.Bussines.DanhMuc_Bussines = New ESS.Bussines.DanhMuc_Bussines()
            Dim dtLop As DataTable = New DataTable()
            Dim Sql As String
            If cmbID_he.Text.Trim <> "" Then
                Sql = "SELECT DISTINCT a.Ky_dang_ky,Dot AS Ten_dot_dk" & _
                         " FROM PLAN_HocKyDangKy_TC a" & _
                         " INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky" & _
                         " INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc WHERE ID_he=" & CInt(cmbID_he.SelectedValue) & _
                         " AND hoc_ky=" & CInt(cmbHoc_ky.Text) & " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "' ORDER BY Dot"
            Else
                Sql = "SELECT Ky_dang_ky, Dot  AS Ten_dot_dk FROM PLAN_HocKyDangKy_TC  ORDER BY Dot"
            End If
            dtLop = objDanhMuc.DanhMuc_Load(Sql)
            ' When no rounds are found, the combo is left empty.
            FillCombo(cmbKy_dang_ky, dtLop)
            If dtLop.Rows.Count > 0 Then
                ' Prefers the round given at startup, when the list holds it, over the first in the
                ' list. _Ky_dang_ky is never cleared, so every refill tries that round again.
                If _Ky_dang_ky > 0 AndAlso dtLop.Select("Ky_dang_ky=" & _Ky_dang_ky).Length > 0 Then
                    cmbKy_dang_ky.SelectedValue = _Ky_dang_ky
                Else
                    cmbKy_dang_ky.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The filter text is applied when the box loses focus, not on each keystroke, so the tree is
    ''' rebuilt once per edit.
    ''' </summary>
    Private Sub txtKy_hieu_Leave(sender As Object, e As EventArgs) Handles txtKy_hieu.Leave
        If Loader = False Then Exit Sub
        cmbKy_dang_ky_SelectedIndexChanged(Nothing, Nothing)
    End Sub

End Class
