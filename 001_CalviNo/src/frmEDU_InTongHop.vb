''' <summary>
''' Summary of a term's review for the user's classes: per class, the students reviewed and those
''' at each warning level; In prints it.
''' </summary>
Public Class frmEDU_InTongHop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept from ShowDialog only to build the printed title.
    ''' </summary>
    Private mHoc_ky As Integer, mNam_hoc As String = ""
    ''' <summary>
    ''' Read-only, with no new-row line, so the grid only displays the loaded summary.
    ''' </summary>
    Friend WithEvents grdTongHop As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents pnlLenh As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
    Friend WithEvents cmdPrint As New Button With {.Text = "In", .Location = New Point(10, 8)}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(100, 8)}

    Public Sub New()
        Text = "In tổng hợp kết quả xét"
        ClientSize = New Size(760, 420)
        pnlLenh.Controls.AddRange({cmdPrint, cmdClose})
        Controls.AddRange({grdTongHop, pnlLenh})
    End Sub

    ''' <summary>
    ''' Loads the summary for the user's classes, then opens modally. If loading fails, the message
    ''' is shown and the form still opens, with no data to print.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        Try
            grdTongHop.DataSource = New ESS.Bussines.DanhSachXetLenLop_Bussines().TongHop_LanCanhBao_Lop(Hoc_ky, Nam_hoc, gobjUser.dsID_lop)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
        MyBase.ShowDialog()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        ' After a failed load, or with a source that is not a table, this is Nothing and printing
        ' does nothing.
        Dim dt As DataTable = TryCast(grdTongHop.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        ' Term 2 gives a title ending in "HỌC KỲ 2 NĂM HỌC " followed by the year string exactly
        ' as passed.
        PrintXtraReport(New rptTongHopKetQuaCanhBao_TheoLop(dt.DefaultView, "TỔNG HỢP KẾT QUẢ XÉT CẢNH BÁO HỌC KỲ " & mHoc_ky & " NĂM HỌC " & mNam_hoc, ""), False)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
