Imports ESSConnect

''' <summary>Cây hệ → chuyên ngành; chọn một chuyên ngành phát TreeNodeSelected_.</summary>
Public Class TreeViewChuyenNganh
    Inherits UserControl

    ''' <summary>
    ''' Raised after every selection, whether a level node or a specialization node.
    ''' </summary>
    Public Event TreeNodeSelected_()
    ''' <summary>
    ''' HideSelection False keeps the chosen node highlighted after the tree loses focus.
    ''' </summary>
    Friend WithEvents trvChuyenNganh As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
    Private mID_he As Integer = 0
    Private mID_chuyen_nganh As Integer = 0

    Public Sub New()
        Controls.Add(trvChuyenNganh)
    End Sub

    Public ReadOnly Property ID_he As Integer
        Get
            Return mID_he
        End Get
    End Property
    Public ReadOnly Property ID_chuyen_nganh As Integer
        Get
            Return mID_chuyen_nganh
        End Get
    End Property

    Private Sub TreeViewChuyenNganh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        Try
            ' Inner joins keep only the level and specialization pairs that some class uses, and
            ' DISTINCT leaves one row per pair. The ORDER BY keeps each level's rows together, as
            ' the grouping below needs.
            Dim dt As DataTable = Connect.Query("SELECT DISTINCT h.ID_he, h.Ten_he, cn.ID_chuyen_nganh, cn.Chuyen_nganh FROM STU_Lop l" &
                " INNER JOIN STU_He h ON l.ID_he=h.ID_he INNER JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh=cn.ID_chuyen_nganh ORDER BY h.ID_he, cn.Chuyen_nganh")
            Dim nodeHe As TreeNode = Nothing
            For Each r As DataRow In dt.Rows
                ' A new level node starts only when ID_he differs from the previous row's, so rows
                ' of a level must be adjacent or the level appears twice.
                If nodeHe Is Nothing OrElse CInt(nodeHe.Tag) <> CInt(r("ID_he")) Then
                    nodeHe = trvChuyenNganh.Nodes.Add("Hệ: " & r("Ten_he").ToString)
                    nodeHe.Tag = CInt(r("ID_he"))
                End If
                nodeHe.Nodes.Add(r("Chuyen_nganh").ToString).Tag = CInt(r("ID_chuyen_nganh"))
            Next
            trvChuyenNganh.ExpandAll()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub trvChuyenNganh_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvChuyenNganh.AfterSelect
        ' A root node is a level, so it has no specialization and gives 0. A child takes ID_he
        ' from its parent's Tag.
        If e.Node.Parent Is Nothing Then
            mID_he = CInt(e.Node.Tag) : mID_chuyen_nganh = 0
        Else
            mID_he = CInt(e.Node.Parent.Tag) : mID_chuyen_nganh = CInt(e.Node.Tag)
        End If
        RaiseEvent TreeNodeSelected_()
    End Sub
End Class
