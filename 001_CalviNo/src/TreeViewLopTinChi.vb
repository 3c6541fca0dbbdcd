Imports ESS.Bussines
Imports ESSConnect

''' <summary>
''' Cây lớp tín chỉ của một đợt đăng ký: học phần → lớp tín chỉ, có ô đánh dấu. Chọn một nút phát
''' TreeNodeSelected_; các lớp được đánh dấu cho ra các danh sách ds*_checked.
''' </summary>
Public Class TreeViewLopTinChi
    Inherits UserControl

    ''' <summary>
    ''' Raised only at the end of trvLop_AfterSelect, once the selection properties and dtLopTC_Chon
    ''' are filled, so handlers can read them at once.
    ''' </summary>
    Public Event TreeNodeSelected_()
    Friend cmbHoc_ky As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}
    Friend cmbNam_hoc As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 90}
    Public WithEvents cmbKy_dang_ky As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}
    Friend WithEvents txtKy_hieu As New TextBox With {.Width = 120}
    Friend WithEvents trvLop As New TreeView With {.Dock = DockStyle.Fill, .CheckBoxes = True, .HideSelection = False}
    ''' <summary>
    ''' Stays False until Load has filled the term and year combos. Until then NapDot and ReLoad
    ''' exit, so the SelectedIndexChanged events fired while the combos fill run no queries.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Set by ReLoad. Tree nodes are created only there, after this table is assigned, so any node
    ''' that AfterSelect sees has rows here.
    ''' </summary>
    Private dtLop As DataTable
    ''' <summary>
    ''' Re-entry guard. Setting a child's Checked inside AfterCheck raises AfterCheck again for that
    ''' child, and this flag makes the nested calls return at once.
    ''' </summary>
    Private mDangDanhDau As Boolean = False

#Region "Property"
    Public Property Hoc_ky As Integer
    Public Property Nam_hoc As String = ""
    Public Property Ky_dang_ky As Integer
    Public Property Ky_phu As Boolean
    Public Property ID_mon_tc As Integer
    Public Property ID_mon_tc_thi As Integer
    Public Property ID_lop_tc As Integer
    Public Property ID_mon As Integer
    Public Property ID_khoa As Integer
    Public Property Khoa_hoc As Integer
    Public Property Ky_hieu As String = ""
    ''' <summary>Tên học phần|ký hiệu|số tín chỉ.</summary>
    Public Property Ten_mon As String = ""
    Public Property Ten_lop_tc As String = ""
    Public Property Ten_he As String = ""
    Public Property Ten_khoa As String = ""
    Public Property So_tin_chi As Double
    Public Property Phong_hoc As String = ""
    Public Property Mon_chung_chi As Boolean
    Public Property Mon_thuc_hanh As Boolean
    Public Property Mon_tot_nghiep As Boolean
    Public Property dsID_lop_tc As String = ""
    Public Property dsID_lop_tc_checked As String = ""
    Public Property dsID_mon_tc_checked As String = ""
    Public Property dsID_mon_checked As String = ""
    Public Property dsTen_lop_tc_checked As String = ""
    Public Property dsTen_mon_checked As String = ""
    ''' <summary>Các lớp khác của học phần đang chọn (chuyển lớp): Chon, ID_lop_tc, Ten_lop_tc, Ky_hieu, Ten_mon, So_hoc_trinh, Con_trong.</summary>
    Public Property dtLopTC_Chon As DataTable
    Public ReadOnly Property So_hoc_trinh As Double
        Get
            Return So_tin_chi
        End Get
    End Property
#End Region

    Public Sub New()
        Dim pn As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        pn.Controls.AddRange(New Control() {New Label With {.Text = "Kỳ", .AutoSize = True}, cmbHoc_ky, New Label With {.Text = "Năm", .AutoSize = True}, cmbNam_hoc,
                                            New Label With {.Text = "Đợt", .AutoSize = True}, cmbKy_dang_ky, New Label With {.Text = "Tìm", .AutoSize = True}, txtKy_hieu})
        Controls.Add(trvLop)
        Controls.Add(pn)
        ' A new term or year refills the period combo. When its selection changes,
        ' cmbKy_dang_ky_SelectedIndexChanged calls ReLoad to rebuild the tree.
        AddHandler cmbHoc_ky.SelectedIndexChanged, AddressOf NapDot
        AddHandler cmbNam_hoc.SelectedIndexChanged, AddressOf NapDot
    End Sub

#Region "Event"
    Private Sub TreeViewLopTinChi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        HopThoaiNhap.NapCombo(cmbHoc_ky, "SELECT DISTINCT Hoc_ky, CAST(Hoc_ky AS CHAR) AS Ten FROM PLAN_HocKyDangKy_TC ORDER BY Hoc_ky")
        HopThoaiNhap.NapCombo(cmbNam_hoc, "SELECT DISTINCT Nam_hoc, Nam_hoc AS Ten FROM PLAN_HocKyDangKy_TC ORDER BY Nam_hoc DESC")
        ' Set only after both combos are filled, so the explicit NapDot call below runs with both
        ' selections in place.
        Loader = True
        NapDot(Nothing, Nothing)
    End Sub

    ''' <summary>Các đợt của học kỳ, năm học đang chọn; giá trị là Ky_dang_ky, chữ là số đợt.</summary>
    Private Sub NapDot(sender As Object, e As EventArgs)
        If Not Loader OrElse cmbHoc_ky.SelectedIndex < 0 OrElse cmbNam_hoc.SelectedIndex < 0 Then Exit Sub
        ' The year is passed as the combo text. The combo query uses Nam_hoc for both its value
        ' and its text, so the two are the same.
        HopThoaiNhap.NapCombo(cmbKy_dang_ky, "SELECT Ky_dang_ky, CAST(Dot AS CHAR) AS Dot FROM PLAN_HocKyDangKy_TC WHERE Hoc_ky=? AND Nam_hoc=? ORDER BY Dot",
                                         CInt(cmbHoc_ky.SelectedValue), cmbNam_hoc.Text)
    End Sub

    Private Sub cmbKy_dang_ky_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKy_dang_ky.SelectedIndexChanged
        ReLoad()
    End Sub

    ''' <summary>
    ''' The search text takes effect only when the box loses focus, not while typing.
    ''' </summary>
    Private Sub txtKy_hieu_Leave(sender As Object, e As EventArgs) Handles txtKy_hieu.Leave
        ReLoad()
    End Sub

    ''' <summary>Nút học phần: ID_lop_tc = 0; nút lớp: cả học phần và lớp.</summary>
    Private Sub trvLop_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvLop.AfterSelect
        Dim r As DataRow = TryCast(e.Node.Tag, DataRow)
        If r Is Nothing Then Exit Sub
        ' A subject node's Tag is the first kept class row of that subject, so subject fields are
        ' read from a class row either way.
        ID_mon_tc = CInt(r("ID_mon_tc")) : ID_mon = CInt(r("ID_mon")) : Ky_hieu = r("Ky_hieu").ToString
        So_tin_chi = CDbl(r("So_hoc_trinh")) : ID_khoa = CInt(r("ID_khoa")) : Ten_khoa = r("Ten_khoa").ToString
        Khoa_hoc = CInt(r("Khoa_hoc")) : Ten_he = r("Ten_he").ToString
        Ten_mon = r("Ten_mon").ToString & "|" & Ky_hieu & "|" & r("So_hoc_trinh").ToString
        ' Level 1 holds the class nodes and level 0 the subject nodes.
        If e.Node.Level = 1 Then
            ID_lop_tc = CInt(r("ID_lop_tc")) : Ten_lop_tc = r("Ten_lop_tc").ToString : Phong_hoc = r("Ten_phong").ToString
        Else
            ID_lop_tc = 0 : Ten_lop_tc = "" : Phong_hoc = ""
        End If
        ' Clone copies only the schema. The rows are then imported and Chon is set to False on
        ' each one.
        dtLopTC_Chon = dtLop.Clone
        dtLopTC_Chon.Columns.Add("Chon", GetType(Boolean))
        ' The filter uses ID_mon, not ID_mon_tc. For ID_mon = 5 and ID_lop_tc = 12 it is "ID_mon=5
        ' AND ID_lop_tc<>12". On a subject node ID_lop_tc is 0, so the filter keeps every class of
        ' the subject that does not have ID 0.
        For Each rl As DataRow In dtLop.Select("ID_mon=" & ID_mon & " AND ID_lop_tc<>" & ID_lop_tc, "Ten_lop_tc")
            dtLopTC_Chon.ImportRow(rl)
        Next
        For Each rl As DataRow In dtLopTC_Chon.Rows
            rl("Chon") = False
        Next
        RaiseEvent TreeNodeSelected_()
    End Sub

    ''' <summary>Đánh dấu học phần là đánh dấu mọi lớp của nó.</summary>
    Private Sub trvLop_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles trvLop.AfterCheck
        If mDangDanhDau Then Exit Sub
        mDangDanhDau = True
        ' Only children take the parent's state. Checking a class never changes its subject node,
        ' and the lists below read class nodes only.
        For Each n As TreeNode In e.Node.Nodes
            n.Checked = e.Node.Checked
        Next
        mDangDanhDau = False
        ' All lists are rebuilt from the whole tree in tree order on every check. The nth entry of
        ' each joined string therefore belongs to the same class.
        Dim lop As New List(Of String), mon_tc As New List(Of String), mon As New List(Of String), ten_lop As New List(Of String), ten_mon As New List(Of String)
        For Each nMon As TreeNode In trvLop.Nodes
            For Each n As TreeNode In nMon.Nodes
                If n.Checked Then
                    Dim r As DataRow = n.Tag
                    lop.Add(r("ID_lop_tc").ToString) : mon_tc.Add(r("ID_mon_tc").ToString) : mon.Add(r("ID_mon").ToString)
                    ten_lop.Add(r("Ten_lop_tc").ToString) : ten_mon.Add(r("Ten_mon").ToString & "|" & r("Ky_hieu").ToString & "|" & r("So_hoc_trinh").ToString)
                End If
            Next
        Next
        ' When nothing is checked, each string is empty.
        dsID_lop_tc_checked = String.Join(",", lop) : dsID_mon_tc_checked = String.Join(",", mon_tc) : dsID_mon_checked = String.Join(",", mon)
        dsTen_lop_tc_checked = String.Join(",", ten_lop) : dsTen_mon_checked = String.Join(",", ten_mon)
    End Sub
#End Region

#Region "Function"
    ''' <summary>Dựng lại cây cho đợt đang chọn.</summary>
    Public Sub ReLoad()
        If Not Loader OrElse cmbKy_dang_ky.SelectedIndex < 0 Then Exit Sub
        Try
            Ky_dang_ky = CInt(cmbKy_dang_ky.SelectedValue)
            ' If the period has no row, Hoc_ky, Nam_hoc and Ky_phu keep their previous values.
            Dim dtDot As DataTable = Connect.Query("SELECT Hoc_ky, Nam_hoc, Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=?", Ky_dang_ky)
            If dtDot.Rows.Count > 0 Then
                Hoc_ky = CInt(dtDot.Rows(0)("Hoc_ky")) : Nam_hoc = dtDot.Rows(0)("Nam_hoc").ToString : Ky_phu = CBool(dtDot.Rows(0)("Ky_phu"))
            End If
            dtLop = (New DanhSachLopTinChi_Bussines).DanhSachLopTinChi_KyDangKy(Ky_dang_ky)
            trvLop.Nodes.Clear()
            ' Clearing the tree drops every check, so the checked lists are reset to match.
            dsID_lop_tc = "" : dsID_lop_tc_checked = "" : dsID_mon_tc_checked = "" : dsID_mon_checked = "" : dsTen_lop_tc_checked = "" : dsTen_mon_checked = ""
            Dim tim As String = txtKy_hieu.Text.Trim.ToUpper
            Dim nMon As TreeNode = Nothing
            For Each r As DataRow In dtLop.Rows
                ' Case-insensitive substring match on the symbol or the subject name. An empty
                ' search keeps every row.
                If tim <> "" AndAlso Not (r("Ky_hieu").ToString.ToUpper.Contains(tim) Or r("Ten_mon").ToString.ToUpper.Contains(tim)) Then Continue For
                ' A new subject node starts whenever ID_mon_tc differs from the previous kept row.
                ' Rows of one subject that are not next to each other therefore produce separate
                ' subject nodes.
                If nMon Is Nothing OrElse CInt(CType(nMon.Tag, DataRow)("ID_mon_tc")) <> CInt(r("ID_mon_tc")) Then
                    nMon = trvLop.Nodes.Add(r("Ten_mon").ToString & " (" & r("Ky_hieu").ToString & ")")
                    nMon.Tag = r
                End If
                nMon.Nodes.Add(r("Ten_lop_tc").ToString).Tag = r
                ' Holds only classes that pass the search. For example, kept IDs 3 and 7 give
                ' "3,7".
                dsID_lop_tc &= IIf(dsID_lop_tc = "", "", ",") & r("ID_lop_tc").ToString
            Next
        Catch ex As Exception
            ' The error is shown as a message and is not rethrown. The tree keeps whatever nodes
            ' were added before the failure.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
End Class
