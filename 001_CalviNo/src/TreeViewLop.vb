' Shows the classes a user may access as a four-level tree, grouped by ID_he, Khoa_hoc and
' ID_chuyen_nganh, and reports what the user selected or checked. HienThi_ESSTreeView loads the
' rows and TreeView_Lop builds the nodes. Each node's Tag holds its ancestors' keys joined by "#",
' so the number of fields tells the node's level. trvLop_AfterSelect splits that Tag, fills the
' private fields from matching rows and then raises TreeNodeSelected_, so handlers can read the
' properties. The title properties read the selected node's FullPath, and Get_ID_lop_checked
' recomputes the lists of checked classes.
Imports System.Windows.Forms
Imports System.Management
Imports ESS.Bussines
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic
Imports System.Security.Permissions
Public Class TreeViewLop
#Region "Khai bao bien"
    ''' <summary>
    ''' Rows loaded by HienThi_ESSTreeView. AfterSelect searches these rows through the dtLop
    ''' property to fill the fields below.
    ''' </summary>
    Private mdtLop As DataTable
    Private mID_he As Integer = 0
    Private mTen_he As String = ""
    Private mTen_lop As String = ""
    Private mChuyen_nganh As String = ""
    Private mID_khoa As Integer = 0
    Private mKhoa_hoc As Integer = 0
    Private mID_chuyen_nganh As Integer = 0
    Private mNien_khoa As String = ""
    ''' <summary>
    ''' Holds "0" when a top-level or Khoa_hoc node is selected. Otherwise it holds the
    ''' comma-separated ID_lop values under the selected node.
    ''' </summary>
    Private mID_lop_list As String = "0"
    Private mID_dt_list As String = "0"
    Private mID_Lop As Integer = 0
    Private mID_dt As Integer = 0

    ''' <summary>
    ''' The node currently highlighted. Starts as a detached node so the first selection can reset
    ''' its BackColor without a null check.
    ''' </summary>
    Private mNode As New TreeNode
    Private mID_lop_list_checked As String = ""
    Private mID_dt_list_checked As String = ""
    ''' <summary>
    ''' Holds one ID_dt per checked class, duplicates kept, in the same order as
    ''' mID_lop_list_checked. Only Get_ID_lop_checked fills it.
    ''' </summary>
    Private marrID_dt_list_checked As String = ""
#End Region
    Public Event TreeNodeSelected_()

    ''' <summary>
    ''' Recursively appends the ID_lop and ID_dt of every level-3 node under Parent to the ByRef
    ''' strings, each followed by a comma that is never trimmed. Callers must initialize both
    ''' strings. ID_dt values taken from children are skipped if already present; the one added for
    ''' a level-3 Parent is not checked.
    ''' </summary>
    Public Sub Get_ID_lops(ByVal Parent As TreeNode, ByRef ID_lops As String, ByRef ID_dts As String)
        If Parent.Level = 3 Then
            Dim arr = Split(Parent.Tag.ToString, "#")
            ID_lops = ID_lops & arr(3).ToString & ","
            ID_dts = ID_dts & arr(4).ToString & ","
        End If
        
        For Each child As TreeNode In Parent.Nodes
            If child.Level = 3 Then
                Dim arr = Split(child.Tag.ToString, "#")
                ID_lops = ID_lops & arr(3).ToString & ","
                ' Prefixing a comma makes the search match whole values, so ",7," is not found in
                ' ",17,".
                If ("," & ID_dts).IndexOf("," & arr(4).ToString & ",") < 0 Then
                    ID_dts = ID_dts & arr(4).ToString & ","
                End If
            Else
                Get_ID_lops(child, ID_lops, ID_dts)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Tag field count picks the case: 1 or 2 fields for a top-level or Khoa_hoc node, 3 for an
    ''' ID_chuyen_nganh node, 5 for a class node. Fields a case does not assign keep their values
    ''' from the previous selection.
    ''' </summary>
    Private Sub trvLop_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvLop.AfterSelect
        Dim i As Integer
        Dim j As Integer
        If e.Node Is Nothing Then Exit Sub
        Dim arr() As String = Split(e.Node.Tag, "#")

        ' Restores the previous node's color so only the current selection stays highlighted.
        mNode.BackColor = trvLop.BackColor
        mNode = e.Node
        mID_lop_list_checked = ""
        mID_dt_list_checked = ""
        Dim mNodes As New ArrayList
        ' The returned items are treated as class nodes whose Tags hold five "#"-separated fields.
        mNodes = trvLop.GetCheckedNodeChildsData()
        Dim arr1() As String
        For Each NodeChild As TreeNode In mNodes
            arr1 = Split(NodeChild.Tag, "#")

            mID_lop_list_checked &= arr1(3).ToString & ","
            If Not InStr("," & mID_dt_list_checked, "," & arr1(4).ToString & ",") > 0 Then
                mID_dt_list_checked &= arr1(4).ToString & ","
            End If
        Next
        ' Removes the trailing comma, for example "100,101," becomes "100,101".
        If mID_lop_list_checked <> "" Then
            mID_lop_list_checked = Mid(mID_lop_list_checked, 1, Len(mID_lop_list_checked) - 1)
        End If
        If mID_dt_list_checked <> "" Then
            mID_dt_list_checked = Mid(mID_dt_list_checked, 1, Len(mID_dt_list_checked) - 1)
        End If

        mNode.BackColor = Color.DeepSkyBlue
        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)

        ' ID_Lop and ID_dt stay 0 unless a class node is selected.
        mID_Lop = 0
        mID_dt = 0
        If arr.Length <= 2 Then 'Nut cap he,khoa
            If arr.Length >= 1 Then mID_he = CInt(arr(0))
            If arr.Length >= 2 Then
                mKhoa_hoc = CInt(arr(1))
            Else
                mKhoa_hoc = 0
            End If
            mID_khoa = 0
            mID_chuyen_nganh = 0
            mID_lop_list = "0"
            mID_dt_list = "0"

            ' Takes Ten_he from the first row whose ID_he matches.
            For i = 0 To dtLop.Rows.Count - 1
                If dtLop.Rows(i)("ID_he").ToString = mID_he Then
                    mTen_he = dtLop.Rows(i)("Ten_he").ToString

                    Exit For
                End If
            Next
        Else
            If arr.Length <= 3 Then 'Nut cap chuyen nganh
                mID_he = CInt(arr(0))
                mKhoa_hoc = CInt(arr(1))
                mID_chuyen_nganh = CInt(arr(2))

                ' Unlike the upper levels, these lists start empty, so they stay "" if no row
                ' matches.
                mID_lop_list = ""
                mID_dt_list = ""

                For j = 0 To dtLop.Rows.Count - 1
                    ' Collects every class in this group. Nien_khoa, ID_khoa, Ten_he and
                    ' Chuyen_nganh come from the last matching row. For rows with ID_dt 7, 7 and
                    ' 8, mID_dt_list becomes "7,8".
                    If dtLop.Rows(j)("ID_he").ToString = mID_he And dtLop.Rows(j)("Khoa_hoc").ToString = mKhoa_hoc And dtLop.Rows(j)("ID_chuyen_nganh").ToString = mID_chuyen_nganh Then
                        mNien_khoa = dtLop.Rows(j)("Nien_khoa").ToString
                        mID_khoa = CInt(dtLop.Rows(j)("ID_khoa").ToString)
                        mTen_he = dtLop.Rows(j)("Ten_he").ToString
                        mChuyen_nganh = dtLop.Rows(j)("Chuyen_nganh").ToString

                        mID_lop_list &= dtLop.Rows(j)("ID_lop").ToString & ","
                        If Not InStr("," & mID_dt_list, "," & dtLop.Rows(j)("ID_dt").ToString & ",") > 0 Then
                            mID_dt_list &= dtLop.Rows(j)("ID_dt").ToString & ","
                        End If

                    End If
                Next
                If mID_lop_list <> "" Then
                    mID_lop_list = Mid(mID_lop_list, 1, Len(mID_lop_list) - 1)
                End If
                If mID_dt_list <> "" Then
                    mID_dt_list = Mid(mID_dt_list, 1, Len(mID_dt_list) - 1)
                End If
            Else 'Nut cap lop
                ' A class node's Tag already holds its ID_lop and ID_dt, so the lists are single
                ' values. The other fields are copied from the row with the same ID_lop.
                mID_lop_list = arr(3).ToString
                mID_dt_list = arr(4).ToString
                For j = 0 To dtLop.Rows.Count - 1
                    If dtLop.Rows(j)("ID_lop").ToString = arr(3).ToString Then
                        mNien_khoa = dtLop.Rows(j)("Nien_khoa").ToString
                        mID_he = CInt(dtLop.Rows(j)("ID_he").ToString)
                        mTen_he = dtLop.Rows(j)("Ten_he").ToString
                        mID_khoa = CInt(dtLop.Rows(j)("ID_khoa").ToString)
                        mChuyen_nganh = dtLop.Rows(j)("Chuyen_nganh").ToString
                        mKhoa_hoc = CInt(dtLop.Rows(j)("Khoa_hoc").ToString)
                        mID_chuyen_nganh = CInt(dtLop.Rows(j)("ID_chuyen_nganh").ToString)
                        mTen_lop = dtLop.Rows(j)("Ten_lop").ToString
                        mID_Lop = CInt(dtLop.Rows(j)("ID_lop").ToString)
                        mID_dt = CInt(dtLop.Rows(j)("ID_dt").ToString)
                    End If
                Next
            End If
        End If
        ' Raised only after every field is updated, so handlers see one consistent selection.
        RaiseEvent TreeNodeSelected_()
    End Sub

    ''' <summary>
    ''' Does nothing when trvLop is Nothing. Each branch passes Tinh_chat through as the second
    ''' constructor argument.
    ''' </summary>
    Sub HienThi_ESSTreeView(Optional ByVal Tinh_chat As Int32 = -1)
        If trvLop IsNot Nothing Then
            Dim strID_lop As String = "0"
            Dim i As Int32
            ' Builds a list such as "0,12,15". The leading "0" keeps the list non-empty when the
            ' user has no accessible classes.
            For i = 0 To gobjUser.LopAaccess.Count - 1
                strID_lop = strID_lop & "," & gobjUser.LopAaccess.UsersLopAcess(i).ToString
            Next

            Dim objLop As Lop_Bussines
            If Tinh_chat = -1 Then 'Lay tat ca danh sach lop còn hiệu lực
                objLop = New Lop_Bussines(strID_lop, -1, -1, -1)
            ElseIf Tinh_chat = 0 Then 'Lay tat ca danh sach lop hệ khóa
                objLop = New Lop_Bussines(strID_lop, 0, -1, -1)
            ElseIf Tinh_chat = 1 Then 'Lay tat ca danh sach lop hệ hoc phần
                objLop = New Lop_Bussines(strID_lop, 1, -1, -1)
            Else
                objLop = New Lop_Bussines(strID_lop, Tinh_chat, -1, -1) 'Lay danh sac lop theo tinh chay (hệ khóa, hệ tin chỉ)
            End If

            mdtLop = objLop.Danh_sach_lop_dang_hoc
            TreeView_Lop(trvLop, mdtLop)
        End If
    End Sub

    ''' <summary>
    ''' Creates a new parent node whenever a row's ID_he, Khoa_hoc or ID_chuyen_nganh differs from
    ''' the previous row's, so rows must arrive grouped in that order or groups repeat. For rows
    ''' (1,10,5,100,7), (1,10,5,101,7) and (1,10,6,102,8), one Khoa_hoc node with Tag "1#10" gets
    ''' children tagged "1#10#5" and "1#10#6". The first has leaves "1#10#5#100#7" and
    ''' "1#10#5#101#7".
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvLop As TreeView, ByVal dtLop As DataTable, Optional ByVal SelectAll As Boolean = False)
        Dim Row As DataRow
        Dim Node_he As Integer = 0
        Dim Node_nam_hoc As Integer = 0
        Dim Node_chuyen_nganh As Integer = 0

        Dim Index_he As Integer = -1
        Dim Index_nam_hoc As Integer = -1
        Dim Index_chuyen_nganh As Integer = -1
        Dim Index_lop As Integer = -1

        Dim loadcay As Boolean = False
        Dim Node_cha As TreeNode = Nothing
        ' Clears the tree so repeated loads do not duplicate nodes.
        trvLop.Nodes.Clear()
        For Each Row In dtLop.Rows
            If Node_he <> Row("ID_he") Then
                Index_he = Index_he + 1
                trvLop.Nodes.Add("Hệ: " & Row("Ten_he"))
                trvLop.Nodes(Index_he).Tag = Row("ID_he")
                trvLop.Nodes(Index_he).ImageIndex = 1
                trvLop.Nodes(Index_he).SelectedImageIndex = 1
                trvLop.Nodes(Index_he).Expand()

                ' Resetting the previous values forces new child nodes under a new parent, even
                ' when the child's key repeats.
                Index_nam_hoc = -1
                Node_nam_hoc = 0
            End If
            If Node_nam_hoc <> Row("Khoa_hoc") Then
                Index_nam_hoc = Index_nam_hoc + 1
                trvLop.Nodes(Index_he).Nodes.Add("Khoá: " & Row("Khoa_hoc"))
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Tag = Row("ID_he") & "#" & Row("Khoa_hoc")
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).ImageIndex = 1
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).SelectedImageIndex = 1

                Index_chuyen_nganh = -1
                Node_chuyen_nganh = 0
            End If
            If Node_chuyen_nganh <> Row("ID_chuyen_nganh") Then
                Index_chuyen_nganh = Index_chuyen_nganh + 1
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes.Add("" & Row("Chuyen_nganh"))
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).Tag = Row("ID_he") & "#" & Row("Khoa_hoc") & "#" & Row("ID_chuyen_nganh")
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).ImageIndex = 1
                trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).SelectedImageIndex = 1
                ' Class nodes under a new ID_chuyen_nganh node are added from index 0. Index_lop
                ' then follows the count of nodes added.
                Index_lop = 0
            End If

            trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).Nodes.Add(Row("Ten_lop"))
            trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).Nodes(Index_lop).Tag = Row("ID_he") & "#" & Row("Khoa_hoc") & "#" & Row("ID_chuyen_nganh") & "#" & Row("ID_lop") & "#" & Row("ID_dt")
            trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).Nodes(Index_lop).ImageIndex = 1
            trvLop.Nodes(Index_he).Nodes(Index_nam_hoc).Nodes(Index_chuyen_nganh).Nodes(Index_lop).SelectedImageIndex = 1
            Index_lop = Index_lop + 1

            ' Remembers this row's keys so the next row can detect a group change.
            Node_he = Row("ID_he")
            Node_nam_hoc = Row("khoa_hoc")
            Node_chuyen_nganh = Row("ID_chuyen_nganh")
        Next
    End Sub

#Region "Property"
    Public Property dtLop() As DataTable
        Set(ByVal Value As DataTable)
            mdtLop = Value
        End Set
        Get
            Return mdtLop
        End Get
    End Property
    Public ReadOnly Property ID_he() As Integer
        Get
            Return mID_he
        End Get
    End Property
    Public ReadOnly Property ID_khoa() As Integer
        Get
            Return mID_khoa
        End Get
    End Property
    Public ReadOnly Property Khoa_hoc() As Integer
        Get
            Return mKhoa_hoc
        End Get
    End Property
    Public ReadOnly Property ID_chuyen_nganh() As Integer
        Get
            Return mID_chuyen_nganh
        End Get
    End Property
    Public ReadOnly Property Nien_khoa() As String
        Get
            Return mNien_khoa
        End Get
    End Property
    Public ReadOnly Property Ten_he() As String
        Get
            Return mTen_he
        End Get
    End Property
    Public ReadOnly Property Chuyen_nganh() As String
        Get
            Return mChuyen_nganh
        End Get
    End Property
    Public ReadOnly Property Ten_lop() As String
        Get
            Return mTen_lop
        End Get
    End Property
    Public ReadOnly Property ID_lop_list() As String
        Get
            Return mID_lop_list
        End Get
    End Property
    Public ReadOnly Property ID_dt_list() As String
        Get
            Return mID_dt_list
        End Get
    End Property
    Public ReadOnly Property ID_lop_list_checked() As String
        Get
            Return mID_lop_list_checked
        End Get
    End Property
    Public ReadOnly Property ID_dt_list_checked() As String
        Get
            Return mID_dt_list_checked
        End Get
    End Property
    Public ReadOnly Property arrID_dt_list_checked() As String
        Get
            Return marrID_dt_list_checked
        End Get
    End Property
    Public ReadOnly Property ID_Lop() As Integer
        Get
            Return mID_Lop
        End Get
    End Property
    Public ReadOnly Property ID_dt() As Integer
        Get
            Return mID_dt
        End Get
    End Property
    ''' <summary>
    ''' Needs a selected node. FullPath is split on "\", the TreeView's default separator, so a node
    ''' text containing "\" would add parts. A class node gives "Lớp: " plus its name. Khoa_hoc and
    ''' ID_chuyen_nganh nodes give their path joined with ", ". A top-level node gives "".
    ''' </summary>
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim arr() As String
            Dim TieuDe As String = ""
            arr = Split(trvLop.SelectedNode.FullPath, "\")
            If arr.Length > 3 Then
                TieuDe = "Lớp: " & arr(3)
            ElseIf arr.Length > 1 Then
                For i As Integer = 0 To arr.Length - 1
                    If i = 0 Then
                        TieuDe &= arr(0)
                    ElseIf i = 1 Then
                        TieuDe &= ", " & arr(1)
                    ElseIf i = 2 Then
                        TieuDe &= ", Chuyên ngành: " & arr(2)
                    ElseIf i = 3 Then
                        TieuDe &= ", Lớp: " & arr(3)
                    End If
                Next
                If TieuDe <> "" Then
                    TieuDe = Mid(TieuDe, 1, Len(TieuDe))
                End If
            End If
            Return TieuDe
        End Get
    End Property
    ''' <summary>
    ''' Joins every path part with ", " and trims the last ", ", so "A\B\C" gives "A, B, C".
    ''' </summary>
    Public ReadOnly Property Tieu_de_chung() As String
        Get
            Dim arr() As String
            Dim TieuDe As String = ""
            arr = Split(trvLop.SelectedNode.FullPath, "\")
            If arr.Length > 0 Then
                For i As Integer = 0 To arr.Length - 1
                    TieuDe &= arr(i) & ", "
                Next
                If TieuDe <> "" Then
                    TieuDe = Mid(TieuDe, 1, Len(TieuDe) - 2)
                End If
            End If
            Return TieuDe
        End Get
    End Property
    ''' <summary>
    ''' Same labels as Tieu_de but without the class-only case, and a top-level node returns its own
    ''' text.
    ''' </summary>
    Public ReadOnly Property Tieu_de_KhoaHoc() As String
        Get
            Dim arr() As String
            Dim TieuDe As String = ""
            arr = Split(trvLop.SelectedNode.FullPath, "\")
            If arr.Length > 0 Then
                For i As Integer = 0 To arr.Length - 1
                    If i = 0 Then
                        TieuDe &= arr(0)
                    ElseIf i = 1 Then
                        TieuDe &= ", " & arr(1)
                    ElseIf i = 2 Then
                        TieuDe &= ", Chuyên ngành: " & arr(2)
                    ElseIf i = 3 Then
                        TieuDe &= ", Lớp: " & arr(3)
                    End If
                Next
                If TieuDe <> "" Then
                    TieuDe = Mid(TieuDe, 1, Len(TieuDe) - 0)
                End If
            End If
            Return TieuDe
        End Get
    End Property
    ''' <summary>
    ''' Only class nodes produce text. Nien_khoa comes from AfterSelect, so that handler must have
    ''' run for this node first.
    ''' </summary>
    Public ReadOnly Property Tieu_de_Lop() As String
        Get
            Dim arr() As String
            Dim TieuDe As String = ""
            arr = Split(trvLop.SelectedNode.FullPath, "\")
            If arr.Length > 3 Then
                TieuDe = " Lớp: " & arr(3) & ", Chuyên ngành: " & arr(2) & ", " & arr(1) & "(" & mNien_khoa & "), " & arr(0)
            End If
            Return TieuDe
        End Get
    End Property
    ''' <summary>
    ''' For a class node, gives its name followed by the upper levels in reverse, for example "A1 (X
    ''' - Khoá: 10 - Hệ: Y)". Other levels give "".
    ''' </summary>
    Public ReadOnly Property Tieu_de_ten_lop() As String
        Get
            Dim arr() As String
            Dim TieuDe As String = ""
            arr = Split(trvLop.SelectedNode.FullPath, "\")
            If arr.Length > 3 Then
                TieuDe = arr(3) & " (" & arr(2) & " - " & arr(1) & " - " & arr(0) & ")"
            End If
            Return TieuDe
        End Get
    End Property
    ''' <summary>
    ''' Reading this property also rebuilds all three checked lists, including the one behind
    ''' arrID_dt_list_checked. Read it before reading that property. It returns the ID_lop list with
    ''' no trailing comma, or "" when nothing is checked.
    ''' </summary>
    Public ReadOnly Property Get_ID_lop_checked() As String
        Get
            mID_lop_list_checked = ""
            mID_dt_list_checked = ""
            marrID_dt_list_checked = ""
            Dim mNodes As New ArrayList
            mNodes = trvLop.GetCheckedNodeChildsData()
            Dim arr1() As String
            For Each NodeChild As TreeNode In mNodes
                arr1 = Split(NodeChild.Tag, "#")

                mID_lop_list_checked &= arr1(3).ToString & ","
                If Not InStr("," & mID_dt_list_checked, "," & arr1(4).ToString & ",") > 0 Then
                    mID_dt_list_checked &= arr1(4).ToString & ","
                End If
                ' This list is not deduplicated, so its entries line up one-to-one with the ID_lop
                ' list.
                marrID_dt_list_checked &= arr1(4).ToString & ","

            Next
            If mID_lop_list_checked <> "" Then
                mID_lop_list_checked = Mid(mID_lop_list_checked, 1, Len(mID_lop_list_checked) - 1)
            End If
            If mID_dt_list_checked <> "" Then
                mID_dt_list_checked = Mid(mID_dt_list_checked, 1, Len(mID_dt_list_checked) - 1)
            End If
            If marrID_dt_list_checked <> "" Then
                marrID_dt_list_checked = Mid(marrID_dt_list_checked, 1, Len(marrID_dt_list_checked) - 1)
            End If

            Return mID_lop_list_checked
        End Get
    End Property
#End Region

End Class
