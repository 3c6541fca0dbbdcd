Imports CalviNo

''' <summary>The start's main window: every screen it lists opens from the list.</summary>
<Collection("GiaoDien")>
Public Class ManHinhChinhTests
    <Fact>
    Public Sub MoiManHinhTrongDanhSach_MoDuoc()
        Start.KhoiTao()
        mdlMsg.TuDongTraLoi = MsgBoxResult.Yes
        Dim main As New lorlaVia_Main
        main.Show()
        Try
            ' Single throws unless the main window holds exactly one ListBox; each of its items is
            ' a screen name that is handed to MoManHinh.
            For Each ten As String In main.Controls.OfType(Of ListBox).Single().Items
                ' This is cleared for each screen, so the check below only sees a message raised
                ' while that screen opened.
                mdlMsg.ThongbaoCuoi = ""
                Dim f As Form = main.MoManHinh(ten)
                Application.DoEvents()
                Assert.True(f IsNot Nothing AndAlso f.Visible, ten)
                Assert.True(mdlMsg.ThongbaoCuoi = "", ten & ": " & mdlMsg.ThongbaoCuoi)
                f.Close()
            Next
        Finally
            main.Close()
        End Try
    End Sub
End Class
