Partial Public Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    ''' <summary>The button cmdNoiDung_CB_Click is written for: opens the warning message dialog.</summary>
    Friend WithEvents cmdNoiDung_CB As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Builds the button on form Load, so cmdImport1 already has its designer-set position and
    ''' parent.
    ''' </summary>
    Private Sub TaoNut_NoiDung_CB(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Sits 3 pixels right of cmdImport1, level with its top, and copies its anchor so both
        ' move together on resize.
        cmdNoiDung_CB = New DevExpress.XtraEditors.SimpleButton With {.Name = "cmdNoiDung_CB", .Text = "Nội dung cảnh báo",
            .Location = New Point(cmdImport1.Right + 3, cmdImport1.Top), .Size = New Size(120, 25), .Anchor = cmdImport1.Anchor}
        ' Added to cmdImport1's own container, because the location above is measured in that
        ' container's coordinates.
        cmdImport1.Parent.Controls.Add(cmdNoiDung_CB)
    End Sub
End Class
