''' <summary>
''' Decision for the chosen students (stop or expel, cmbLoaiQD): shows them and the decision's
''' number and date; Ghi sets Tag to "1" so the caller stores the board's levels.
''' </summary>
Public Class lorlaVia_QuyetDinhThoiHoc
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbLoaiQD As New ComboBox With {.Location = New Point(110, 10), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents txtSo_QD As New TextBox With {.Location = New Point(110, 40), .Width = 200}
    Friend WithEvents dtpNgay_QD As New DateTimePicker With {.Location = New Point(110, 70), .Width = 200, .Format = DateTimePickerFormat.Short}
    Friend WithEvents grdSinhVien As New DataGridView With {.Location = New Point(10, 100), .Size = New Size(620, 260), .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents cmdSave As New Button With {.Text = "Ghi", .Location = New Point(460, 370)}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(550, 370)}

    Public Sub New()
        Text = "Quyết định thôi học"
        ClientSize = New Size(640, 405)
        Dim i As Integer = 0
        For Each s As String In {"Loại quyết định", "Số quyết định", "Ngày quyết định"}
            Controls.Add(New Label With {.Text = s, .Location = New Point(10, 13 + 30 * i), .AutoSize = True})
            i += 1
        Next
        Controls.AddRange({cmbLoaiQD, txtSo_QD, dtpNgay_QD, grdSinhVien, cmdSave, cmdClose})
        ' Tag starts as the string "0", and only a Ghi that passes its check changes it, so
        ' closing any other way leaves "0" for the caller.
        Tag = "0"
    End Sub

    Public Overloads Sub ShowDialog(ByVal dtChon As DataTable, ByVal dtSinhVien As DataTable)
        ' The grid is bound to dtChon before the modal show; the caller reads Tag after this
        ' returns.
        grdSinhVien.DataSource = dtChon
        MyBase.ShowDialog()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' Ghi is refused while no decision type is selected; the number and date are not checked
        ' here.
        If cmbLoaiQD.SelectedValue Is Nothing Then
            Thongbao("Bạn hãy chọn loại quyết định.", MsgBoxStyle.Information, "Thông báo")
            Exit Sub
        End If
        ' Set before Close so the value is already in place when ShowDialog returns.
        Tag = "1"
        Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
