Namespace ESSTreeView
    ''' <summary>
    ''' A tree whose check boxes cascade: checking a node checks every node under it, so checking a
    ''' programme or an intake checks its classes.
    ''' </summary>
    Public Class TreeviewStates
        Inherits TreeView

        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            If e.Action <> TreeViewAction.Unknown Then DanhDauCon(e.Node, e.Node.Checked)
        End Sub

        Private Sub DanhDauCon(ByVal node As TreeNode, ByVal Checked As Boolean)
            For Each con As TreeNode In node.Nodes
                con.Checked = Checked
                DanhDauCon(con, Checked)
            Next
        End Sub

        ''' <summary>The checked nodes that have no children (the classes).</summary>
        Public Function GetCheckedNodeChildsData() As ArrayList
            Dim ds As New ArrayList
            ThemNutLa(Nodes, ds)
            Return ds
        End Function

        Private Sub ThemNutLa(ByVal nodes As TreeNodeCollection, ByVal ds As ArrayList)
            For Each n As TreeNode In nodes
                If n.Nodes.Count = 0 Then
                    If n.Checked Then ds.Add(n)
                Else
                    ThemNutLa(n.Nodes, ds)
                End If
            Next
        End Sub
    End Class
End Namespace
