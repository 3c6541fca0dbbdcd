' Numbers detail rows while printing by incrementing count before each row and showing it in TT.
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc
    Inherits DevExpress.XtraReports.UI.XtraReport

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Incrementing before display means each row shows a count that includes itself.
        count += 1
        Me.TT.Text = CStr(count)
    End Sub
End Class
