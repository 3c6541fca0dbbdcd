''' <summary>
''' Student search: finds students by code or name; a double-click or Chọn picks one (mID_sv) and
''' sets Tag to 1.
''' </summary>
Public Class lorlaVia_TimKiemSinhVien
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mID_sv stays 0 until a row is picked; callers should check Tag = 1 before reading it.
    ''' </summary>
    Public mID_sv As Integer = 0
    Friend WithEvents txtTu_khoa As New TextBox With {.Location = New Point(10, 10), .Width = 300}
    Friend WithEvents cmdTim As New Button With {.Text = "Tìm", .Location = New Point(320, 8)}
    Friend WithEvents grdSinhVien As New DataGridView With {.Location = New Point(10, 40), .Size = New Size(560, 300), .ReadOnly = True,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AllowUserToAddRows = False}
    Friend WithEvents cmdChon As New Button With {.Text = "Chọn", .Location = New Point(400, 350)}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(490, 350)}

    Public Sub New()
        Text = "Tìm kiếm sinh viên"
        ClientSize = New Size(580, 385)
        Controls.AddRange({txtTu_khoa, cmdTim, grdSinhVien, cmdChon, cmdClose})
        ' Pressing Enter in the keyword box runs the search.
        AcceptButton = cmdTim
        Tag = 0
    End Sub

    Private Sub cmdTim_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTim.Click
        Try
            ' The keyword is trimmed first. If the search throws, the message is shown and the
            ' grid keeps its earlier results.
            grdSinhVien.DataSource = New ESS.Bussines.HoSo_Bussines().TimKiem_SinhVien(txtTu_khoa.Text.Trim)
            If grdSinhVien.Columns.Contains("ID_sv") Then grdSinhVien.Columns("ID_sv").Visible = False
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ''' <summary>
    ''' Both the Chọn button and a double-click on a cell pick the current row.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdChon.Click, grdSinhVien.CellDoubleClick
        If grdSinhVien.CurrentRow Is Nothing Then Exit Sub
        ' The ID is read from the ID_sv column, which stays in the grid even though it is hidden.
        mID_sv = CInt(grdSinhVien.CurrentRow.Cells("ID_sv").Value)
        Tag = 1
        Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        ' Closing this way leaves Tag at 0.
        Close()
    End Sub
End Class
