Imports ESS.Bussines

''' <summary>
''' The tree of second-major programmes: level, intake, then specialization (one programme each).
''' Selecting a node sets ID_he, ID_dt and ID_chuyen_nganh (0 above the level that gives them) and
''' raises TreeNodeSelected_.
''' </summary>
Public Class TreeViewChuyenNganh_Nganh2
    Inherits UserControl

    ''' <summary>
    ''' HideSelection False keeps the chosen node highlighted after focus leaves the tree.
    ''' </summary>
    Friend WithEvents trvChuyenNganh As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
    Private mID_he As Integer = 0
    Private mID_dt As Integer = 0
    Private mID_chuyen_nganh As Integer = 0

    Public Event TreeNodeSelected_()

    Public Sub New()
        Controls.Add(trvChuyenNganh)
    End Sub

    ''' <summary>Loads the second-major programmes; each node's Tag is "ID_he#Khoa_hoc#ID_chuyen_nganh#ID_dt".</summary>
    Public Sub HienThi_ESSTreeView()
        ' Each row is compared only with the last level and intake nodes, so rows of the same
        ' level and intake must be adjacent or their nodes repeat.
        Dim dt As DataTable = New DanhSachNganh2_Bussines().DanhSachChuyenNganh_Nganh2
        ' Cleared first, so calling this again rebuilds the tree instead of adding to it.
        trvChuyenNganh.Nodes.Clear()
        Dim nodHe As TreeNode = Nothing, nodKhoa As TreeNode = Nothing
        For Each r As DataRow In dt.Rows
            If nodHe Is Nothing OrElse nodHe.Tag.ToString <> r("ID_he").ToString Then
                nodHe = trvChuyenNganh.Nodes.Add("Hệ: " & r("Ten_he").ToString)
                nodHe.Tag = r("ID_he").ToString
                nodHe.Expand()
                ' Resetting the intake makes a new level always start a new intake node, even when
                ' the course number repeats.
                nodKhoa = Nothing
            End If
            ' The intake is matched on its combined "ID_he#Khoa_hoc" key, so equal course numbers
            ' under different levels stay apart.
            If nodKhoa Is Nothing OrElse nodKhoa.Tag.ToString <> r("ID_he") & "#" & r("Khoa_hoc") Then
                nodKhoa = nodHe.Nodes.Add("Khoá: " & r("Khoa_hoc").ToString)
                nodKhoa.Tag = r("ID_he") & "#" & r("Khoa_hoc")
                nodKhoa.Expand()
            End If
            nodKhoa.Nodes.Add(r("Chuyen_nganh").ToString).Tag = r("ID_he") & "#" & r("Khoa_hoc") & "#" & r("ID_chuyen_nganh") & "#" & r("ID_dt")
        Next
    End Sub

    Private Sub trvChuyenNganh_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles trvChuyenNganh.AfterSelect
        ' The number of parts tells the node's depth: a level Tag has 1 and an intake Tag has 2,
        ' so both give 0 for the specialization and programme. "3#2020#15#42" gives ID_he 3,
        ' ID_chuyen_nganh 15, ID_dt 42; the course part is not kept.
        Dim arr() As String = Split(e.Node.Tag.ToString, "#")
        mID_he = CInt(arr(0))
        mID_chuyen_nganh = If(arr.Length > 3, CInt(arr(2)), 0)
        mID_dt = If(arr.Length > 3, CInt(arr(3)), 0)
        RaiseEvent TreeNodeSelected_()
    End Sub

    Public ReadOnly Property ID_he() As Integer
        Get
            Return mID_he
        End Get
    End Property

    Public ReadOnly Property ID_dt() As Integer
        Get
            Return mID_dt
        End Get
    End Property

    Public ReadOnly Property ID_chuyen_nganh() As Integer
        Get
            Return mID_chuyen_nganh
        End Get
    End Property
End Class
