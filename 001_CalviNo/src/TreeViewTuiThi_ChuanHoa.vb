' A user control that lets the user pick cmbHoc_ky, cmbNam_hoc, cmbID_he and cmbKy_dang_ky in
' turn, then shows the exam list for that choice as a six-level tree and reports which node was
' picked. Each handler fills the next combo and selects its first entry, which raises that combo's
' handler; the round handler, or leaving txtKy_hieu, rebuilds the tree through TreeView_Lop. The
' Loader flag is False until the load handler has filled the first two combos, and the round
' handler does nothing while it is False. Selecting a node decodes its Tag into the selection
' fields and raises TreeNodeSelected_, after which a host reads the read-only properties.
Imports ESS.Bussines
Imports ESS.Objects
Imports ESSUtility

Public Class TreeViewTuiThi_ChuanHoa

    ''' <summary>
    ''' Selection fields filled from the chosen node's Tag in trvLop_AfterSelect; the numeric ones
    ''' go back to 0 when the node has no usable Tag.
    ''' </summary>
    Private mID_thi As Integer = 0
    Private mTui_so As Integer = 0
    Private mID_mon As Integer = 0
    Private mLan_thi As Integer = 0
    Private mID_khoa As Integer = 0
    ''' <summary>
    ''' Written by TreeView_Lop for each row it places, so after a rebuild it holds the Ky_hieu of
    ''' the last row in the tree, not of the selected node.
    ''' </summary>
    Private mKy_hieu As String = ""
    Private mTen_mon As String = ""
    Private mTen_khoa As String = ""
    Private mNgay_thi As String = ""
    ''' <summary>
    ''' Stays False if LoadComboBox throws, because the exception leaves the Load handler before
    ''' Loader is set.
    ''' </summary>
    Private Loader As Boolean = False
    Private mdtDanhSachThi As New DataTable
    ''' <summary>
    ''' Node currently highlighted; it starts as a detached node, so the first colour restore
    ''' touches nothing in the tree.
    ''' </summary>
    Private mNode As New TreeNode

    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mKy_dang_ky As Integer = 0
    Private mKy_phu As Boolean = False
    Private mTui_so_checked As String = ""

    ''' <summary>
    ''' Raised after every selection, including when the IDs were reset to 0, so a handler may see
    ''' all-zero IDs.
    ''' </summary>
    Public Event TreeNodeSelected_()
    
    Private Sub trvLop_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvPhongThi.AfterSelect

        If e.Node Is Nothing Then Exit Sub
        ' Puts the previous node's background back to the tree colour before the new node is
        ' highlighted; of the two colours set below, the ARGB blue with alpha 100 is the one that
        ' stays.
        mNode.BackColor = trvPhongThi.BackColor
        mNode = e.Node
        mNode.BackColor = Color.DeepSkyBlue
        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)
        ' Dot thi nodes carry four '#'-separated values (ID_khoa#ID_thi#ID_mon#Lan_thi), Túi thi
        ' nodes add Tui_so as a fifth, and all higher nodes have an empty Tag. For example,
        ' "5#12#7#1#3" gives ID_khoa 5, ID_thi 12, ID_mon 7, Lan_thi 1 and Tui_so 3.
        If e.Node.Tag <> "" Then
            Dim arr As String() = Split(e.Node.Tag, "#")
            If arr.Length = 4 Then
                mID_khoa = arr(0)
                mID_thi = arr(1)
                mID_mon = arr(2)
                mLan_thi = arr(3)
                mTui_so = 0
                ' A four-part node sits at depth five, so three Parent steps reach the Khoa node
                ' and two reach the Học phần node; the names keep those nodes' full text, prefix
                ' included.
                mTen_khoa = e.Node.Parent.Parent.Parent.Text
                mTen_mon = e.Node.Parent.Parent.Text
            ElseIf arr.Length = 5 Then
                mID_khoa = arr(0)
                mID_thi = arr(1)
                mID_mon = arr(2)
                mLan_thi = arr(3)
                mTui_so = arr(4)
                ' A five-part node is one level deeper, so each name needs one more Parent step.
                mTen_khoa = e.Node.Parent.Parent.Parent.Parent.Text
                mTen_mon = e.Node.Parent.Parent.Parent.Text
            Else
                ' Any other Tag shape clears the IDs but leaves mTen_khoa and mTen_mon from the
                ' previous selection.
                mID_khoa = 0
                mID_thi = 0
                mID_mon = 0
                mLan_thi = 0
                mTui_so = 0
            End If

        Else
            mID_khoa = 0
            mID_thi = 0
            mID_mon = 0
            mLan_thi = 0
            mTui_so = 0
        End If
        RaiseEvent TreeNodeSelected_()

    End Sub
    ''' <summary>
    ''' Rebuilds the tree from the current combo values by calling the round handler directly; it
    ''' passes Nothing because that handler never reads its arguments.
    ''' </summary>
    Public Sub ReLoad()
        cmbKy_dang_ky_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Change events raised while LoadComboBox runs reach the round handler with Loader still
    ''' False, so no tree is built during load.
    ''' </summary>
    Private Sub TreeViewPhongThi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadComboBox()
        Loader = True
        
    End Sub


    Private Sub cmbHocky_Namhoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged

        Try
            ' Both values go into the query, so nothing happens until each combo has text.
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Then
                Exit Sub
            End If
            Dim objDanhMuc As New DanhMuc_Bussines
            Dim dt As New DataTable
            Dim sSQL As String
            ' Lists the ID_he values used by the rounds of the chosen cmbHoc_ky and cmbNam_hoc. A
            ' NULL ID_he becomes 0 with the label 'Các Hệ đào tạo', and ORDER BY puts that 0 row
            ' first.
            sSQL = "SELECT DISTINCT isnull(c.ID_he,0) ID_he, Ten_he= case  " & _
                    "when isnull(Ten_he,'') = '' Then N'Các Hệ đào tạo' " & _
                    "ELSE Ten_he END " & _
                    "FROM PLAN_HocKyDangKy_TC a  " & _
                    "INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky " & _
                    "INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc " & _
                    "LEFT JOIN STU_HE d ON c.ID_he=d.ID_he " & _
                    "WHERE hoc_ky=" & cmbHoc_ky.Text & " AND Nam_hoc='" & cmbNam_hoc.Text & "' " & _
                    "ORDER BY ID_he"

            dt = objDanhMuc.DanhMuc_Load(sSQL)
            ' With no matching rounds, every row of STU_He is offered instead.
            If dt.Rows.Count = 0 Then
                sSQL = "SELECT DISTINCT ID_he,Ten_he FROM STU_He ORDER BY ID_he"
                dt = objDanhMuc.DanhMuc_Load(sSQL)
            End If
            FillCombo(cmbID_he, dt)
            ' Selecting index 0 raises cmbID_he's handler, which loads the rounds.
            If dt.Rows.Count > 0 Then cmbID_he.SelectedIndex = 0
        Catch ex As Exception
            ' On failure both dependent combos are emptied, so no stale round stays selectable.
            cmbID_he.DataSource = Nothing
            cmbID_he.Items.Clear()
            cmbKy_dang_ky.DataSource = Nothing
            cmbKy_dang_ky.Items.Clear()
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
   
    ''' <summary>
    ''' Builds the tree Hệ → Khoa → Học phần → Thi lần → Dot thi → Túi thi in one pass, comparing
    ''' each row's keys with the previous row's. Rows sharing a key must be adjacent; a key that
    ''' returns after another value starts a new sibling node.
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvThi As TreeView, ByVal dtThi As DataTable)

        trvThi.Nodes.Clear()
        Dim drv As DataRow
        Dim sKy_hieu As String = ""
        Dim ID_he As Long = -1
        Dim ID_khoa As Long = -1
        Dim ID_mon As Long = 0
        Dim Lan_thi As Byte = 0
        Dim Dot_thi As Byte = 0
        Dim Tui_so As Byte = 0
        ' IndexN is the position of the last node added at level N and is used to reach it through
        ' the Nodes chains; it is reset to -1 when its parent is added, so the next increment
        ' gives 0.
        Dim Index1 As Integer = -1
        Dim Index2 As Integer = -1
        Dim Index3 As Integer = -1
        Dim Index4 As Integer = -1
        Dim Index5 As Integer = -1
        Dim Index6 As Integer = -1
        Dim Loai_thi_nghet As Boolean = False
        Dim Node As TreeNode = Nothing
        ' For example, take rows (he 1, khoa 5, mon 7, lan 1, dot 1, tui 1) and the same with tui
        ' 2. The first row differs at every level and adds one node per level, down to a Túi thi
        ' node at Index6 0. The second row matches all keys and only adds a Túi thi node at Index6
        ' 1.
        For Each drv In dtThi.Rows
            If ID_he = drv("ID_he") Then
' A branch that has just added a parent jumps to the next level's comparison, where the key it
' reset is checked against the row; a differing value adds the child node too, and so on down the
' levels.
ID_he:
                If ID_khoa = drv("ID_khoa") Then
ID_khoa:
                    If ID_mon = drv("ID_mon") Then
Mon:
                        If Lan_thi = drv("Lan_thi") Then
Lan_thi:
                            If Dot_thi = drv("Dot_thi") Then

                                mKy_hieu = drv("Ky_hieu").ToString
Tui_thi:
                                mKy_hieu = drv("Ky_hieu").ToString
                                ' Both branches of every level lead here, so each row adds one Túi
                                ' thi node whose five-part Tag is what trvLop_AfterSelect decodes.
                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).Nodes.Add("Túi thi: " & drv("Tui_so").ToString)

                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).Nodes(Index6).Tag = drv("ID_khoa").ToString & "#" & drv("ID_thi").ToString & "#" & drv("ID_mon").ToString & "#" & drv("Lan_thi").ToString & "#" & drv("Tui_so").ToString
                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).Nodes(Index6).ImageIndex = 1
                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).Nodes(Index6).SelectedImageIndex = 1
                                Index6 += 1
                            Else
                                Index5 = Index5 + 1
                                mKy_hieu = drv("Ky_hieu").ToString

                                ' A new Dot thi node gets the four-part Tag, so selecting it gives
                                ' Tui_so 0.
                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes.Add("Dot thi: " & drv("Dot_thi").ToString)

                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).Tag = drv("ID_khoa").ToString & "#" & drv("ID_thi").ToString & "#" & drv("ID_mon").ToString & "#" & drv("Lan_thi").ToString
                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).ImageIndex = 1
                                trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Nodes(Index5).SelectedImageIndex = 1
                                Tui_so = 0
                                ' Starts at 0 rather than -1 because the Túi thi code adds and
                                ' addresses its node before incrementing.
                                Index6 = 0
                                GoTo Tui_thi
                            End If
                        Else
                            Index4 = Index4 + 1
                            mKy_hieu = drv("Ky_hieu").ToString

                            trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes.Add("Thi lần: " & drv("Lan_thi").ToString)
                            ' Empty Tags on the upper levels make trvLop_AfterSelect reset the
                            ' selection.
                            trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).Tag = ""
                            trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).ImageIndex = 1
                            trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Nodes(Index4).SelectedImageIndex = 1
                            Dot_thi = 0
                            Index5 = -1
                            GoTo Lan_thi
                        End If


                    Else
                        Index3 = Index3 + 1
                        mKy_hieu = drv("Ky_hieu").ToString


                        trvThi.Nodes(Index1).Nodes(Index2).Nodes.Add("Học phần: " & drv("Ten_mon").ToString & "-" & drv("Ky_hieu").ToString)
                        trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).Tag = ""
                        trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).ImageIndex = 1
                        trvThi.Nodes(Index1).Nodes(Index2).Nodes(Index3).SelectedImageIndex = 1
                        Lan_thi = 0
                        Index4 = -1
                        GoTo Mon
                    End If


                Else
                    Index2 = Index2 + 1
                    mKy_hieu = drv("Ky_hieu").ToString

                    ' A row with an empty Ten_khoa is labelled 'Môn thi' instead of 'Khoa: …'.
                    trvThi.Nodes(Index1).Nodes.Add(IIf(drv("Ten_khoa").ToString <> "", "Khoa: " & drv("Ten_khoa").ToString, "Môn thi"))
                    trvThi.Nodes(Index1).Nodes(Index2).Tag = ""
                    trvThi.Nodes(Index1).Nodes(Index2).ImageIndex = 1
                    trvThi.Nodes(Index1).Nodes(Index2).SelectedImageIndex = 1
                    trvThi.Nodes(Index1).Nodes(Index2).Expand()
                    ID_mon = 0
                    Index3 = -1
                    GoTo ID_khoa
                End If



            Else
                Index1 = Index1 + 1
                mKy_hieu = ""

                trvThi.Nodes.Add("Hệ: " & drv("Ten_he").ToString)
                trvThi.Nodes(Index1).Tag = ""
                trvThi.Nodes(Index1).ImageIndex = 1
                trvThi.Nodes(Index1).SelectedImageIndex = 1
                trvThi.Nodes(Index1).Expand()
                Index2 = -1
                ID_khoa = -1
                GoTo ID_he
            End If
            ' The trackers take this row's keys only after its nodes exist; CByte throws
            ' OverflowException if Lan_thi, Dot_thi or Tui_so is above 255.
            ID_he = CLng(drv("ID_he"))
            ID_khoa = CLng(drv("ID_khoa"))
            ID_mon = CLng(drv("ID_mon"))
            Lan_thi = CByte(drv("Lan_thi"))
            Dot_thi = CByte(drv("Dot_thi"))
            Tui_so = CByte(drv("Tui_so"))
        Next
    End Sub

    Private Sub LoadComboBox()
        Try
            mdlCommon.Add_Hocky(cmbHoc_ky)
            mdlCommon.Add_Namhoc(cmbNam_hoc)
        Catch ex As Exception
            ' Passes the error up to the Load handler.
            Throw ex
        End Try
    End Sub

	Public ReadOnly Property Ky_hieu() As String
		Get
			Return mKy_hieu
		End Get
	End Property

    Public ReadOnly Property Ten_mon() As String
        Get
            Return mTen_mon
        End Get
    End Property
	
	Public ReadOnly Property ID_khoa() As Integer
		Get
			Return mID_khoa
		End Get
	End Property

    Public ReadOnly Property Ten_khoa() As String
        Get
            Return mTen_khoa
        End Get
    End Property
	
	Public ReadOnly Property ID_thi() As Integer
		Get
			Return mID_thi
		End Get
	End Property
	
	''' <summary>
	''' Converts the Integer mTui_so to a String, so it gives "0" when no Túi thi node is selected.
	''' </summary>
	Public ReadOnly Property Tui_so() As String
		Get
			Return mTui_so
		End Get
	End Property
	
	Public ReadOnly Property dtDanhSachThi() As DataTable
		Get
			Return mdtDanhSachThi
		End Get
    End Property
     Public ReadOnly Property Tui_so_checked() As String
        Get
            Return mTui_so_checked
        End Get
    End Property
	
	Public ReadOnly Property ID_mon() As Integer
		Get
			Return mID_mon
		End Get
	End Property
	
	Public ReadOnly Property Lan_thi() As Integer
		Get
			Return mLan_thi
		End Get
	End Property

    ''' <summary>
    ''' Reads the combo directly, so after the combo changes it can differ from the value the last
    ''' tree was built with.
    ''' </summary>
    Public ReadOnly Property Hoc_ky() As Integer
        Get
            Return cmbHoc_ky.SelectedValue
        End Get
    End Property

    Public ReadOnly Property Nam_hoc() As String
        Get
            Return cmbNam_hoc.Text
        End Get
    End Property

    Public ReadOnly Property Ky_dang_ky() As Integer
        Get
            Return mKy_dang_ky
        End Get
    End Property


    ''' <summary>
    ''' Set from PLAN_HocKyDangKy_TC each time the round handler runs, and kept as it was when that
    ''' query returns no row.
    ''' </summary>
    Public ReadOnly Property Ky_phu() As Boolean
        Get
            Return mKy_phu
        End Get
    End Property

    ''' <summary>
    ''' Leaving the search box rebuilds the tree so the Ky_hieu filter applies.
    ''' </summary>
    Private Sub txtKy_hieu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKy_hieu.Leave
        If Loader Then
            ReLoad()
        End If

    End Sub

    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged

        Try
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Or cmbID_he.Text = "" Then
                Exit Sub
            End If
            Dim objDanhMuc As New DanhMuc_Bussines
            Dim dt As New DataTable
            Dim sSQL As String
            ' Index 0 means no ID_he filter and lists every round for the cmbHoc_ky and cmbNam_hoc
            ' values; a later index limits the rounds to those in that ID_he's scope.
            If cmbID_he.SelectedIndex > 0 Then
                sSQL = "SELECT DISTINCT a.Ky_dang_ky,Dot AS Ten_dot_dk " & _
                        "FROM PLAN_HocKyDangKy_TC a " & _
                        "INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky " & _
                        "INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc WHERE ID_he=" & cmbID_he.SelectedValue & " AND hoc_ky=" & cmbHoc_ky.Text & " AND Nam_hoc='" & cmbNam_hoc.Text & "' " & _
                        "ORDER BY Dot"
            Else
                sSQL = "SELECT DISTINCT Ky_dang_ky, Dot  AS Ten_dot_dk " & _
                        "FROM PLAN_HocKyDangKy_TC WHERE Hoc_ky=" & cmbHoc_ky.Text & " AND Nam_hoc='" & cmbNam_hoc.Text & "' " & _
                        "ORDER BY Dot"

            End If
            dt = objDanhMuc.DanhMuc_Load(sSQL)
            ' If no round matches, the round combo is left empty.
            FillCombo(cmbKy_dang_ky, dt)
            If dt.Rows.Count > 0 Then
                ' Choosing the first round raises the round handler, which builds the tree.
                cmbKy_dang_ky.SelectedIndex = 0
            End If
        Catch ex As Exception
            cmbKy_dang_ky.DataSource = Nothing
            cmbKy_dang_ky.Items.Clear()
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' An empty round combo gives SelectedValue Nothing, which converts to 0 and takes the Else
    ''' branch.
    ''' </summary>
    Private Sub cmbKy_dang_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKy_dang_ky.SelectedIndexChanged

        If Loader Then
            mKy_dang_ky = cmbKy_dang_ky.SelectedValue

            If mKy_dang_ky > 0 Then
                mHoc_ky = cmbHoc_ky.SelectedValue
                mNam_hoc = cmbNam_hoc.Text
                If Hoc_ky > 0 And Nam_hoc <> "" Then
                    Dim objTochucthi As New TochucThi_Bussines
                    ' Requests the exam list for the current user's ID_Bomon and ID_khoa and this
                    ' round, then filters and sorts a DataView of it; ToTable passes TreeView_Lop
                    ' a table in that order.
                    Dim svDSMon As DataView = objTochucthi.DanhSachMonToChucThi_TheoTui_All(mHoc_ky, mNam_hoc, gobjUser.ID_Bomon, gobjUser.ID_khoa, True, mKy_dang_ky).DefaultView
                    If txtKy_hieu.Text <> "" Then
                        ' Single quotes in the search text are doubled so the RowFilter expression
                        ' stays valid; for example, d'a becomes d''a. The text is matched as a
                        ' substring of Ky_hieu or Ten_mon.
                        svDSMon.RowFilter = "Ky_hieu like '%" & txtKy_hieu.Text.Trim.Replace("'", "''") & "%' OR Ten_mon like '%" & txtKy_hieu.Text.Trim.Replace("'", "''") & "%'"
                    End If
                    ' The sort uses names only, so rows with equal names keep the list's own order
                    ' for the lower tree levels.
                    svDSMon.Sort = "Ten_he,Ten_khoa,Ten_mon"
                    TreeView_Lop(trvPhongThi, svDSMon.ToTable)
                End If
                Dim objDanhMuc As New DanhMuc_Bussines()
                ' Copies this round's Ky_phu flag into optKy_Phu and mKy_phu.
                Dim dt As DataTable = objDanhMuc.LoadDanhMuc("SELECT Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=" & mKy_dang_ky)
                If dt.Rows.Count > 0 Then
                    optKy_Phu.Checked = dt.Rows(0)("Ky_phu")
                    mKy_phu = optKy_Phu.Checked
                End If
            Else
                ' Without a positive round, the list is requested with round 0, searched on
                ' Ky_hieu only and left unsorted.
                mHoc_ky = cmbHoc_ky.SelectedValue
                mNam_hoc = cmbNam_hoc.Text
                If Hoc_ky > 0 And Nam_hoc <> "" Then
                    Dim objTochucthi As New TochucThi_Bussines
                    Dim svDSMon As DataView = objTochucthi.DanhSachMonToChucThi_TheoTui_All(mHoc_ky, mNam_hoc, gobjUser.ID_Bomon, gobjUser.ID_khoa, True, 0).DefaultView
                    If txtKy_hieu.Text <> "" Then
                        svDSMon.RowFilter = "Ky_hieu like '%" & txtKy_hieu.Text.Trim.Replace("'", "''") & "%'"
                    End If
                    TreeView_Lop(trvPhongThi, svDSMon.ToTable)
                End If
                Dim objDanhMuc As New DanhMuc_Bussines()
                ' The flag lookup still runs here, with the non-positive round value.
                Dim dt As DataTable = objDanhMuc.LoadDanhMuc("SELECT Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=" & mKy_dang_ky)
                If dt.Rows.Count > 0 Then
                    optKy_Phu.Checked = dt.Rows(0)("Ky_phu")
                    mKy_phu = optKy_Phu.Checked
                End If

            End If

        End If
    End Sub
End Class
