Imports ESSConnect

''' <summary>
''' Hộp thoại nhập một bản ghi (kế hoạch khác, quy định đăng ký): nhãn + ô nhập, nút Lưu/Đóng.
''' Thoat = False sau khi Lưu hợp lệ; True khi đóng (kể cả nút X) — mỗi lần mở lại đều bắt đầu là True.
''' </summary>
Public Class HopThoaiNhap
    Inherits Form

    Public Property Thoat As Boolean = True
    Friend WithEvents cmdSave As New Button With {.Text = "Lưu"}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng"}
    Protected ErrorProvider1 As New ErrorProvider

    ''' <summary>Bảng hai cột nhãn / ô nhập, nút ở dưới.</summary>
    Protected Sub BangNhap(ByVal Tieu_de As String, ByVal nhan() As String, ByVal o() As Control)
        Text = Tieu_de
        Dim tbl As New TableLayoutPanel With {.ColumnCount = 2, .Dock = DockStyle.Fill, .AutoSize = True, .Padding = New Padding(8)}
        For i As Integer = 0 To o.Length - 1
            tbl.Controls.Add(New Label With {.Text = nhan(i), .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, i)
            tbl.Controls.Add(o(i), 1, i)
        Next
        Dim pn As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        pn.Controls.AddRange(New Control() {cmdClose, cmdSave})
        tbl.Controls.Add(pn, 1, o.Length)
        Controls.Add(tbl)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False : MinimizeBox = False
        AutoSize = True : AutoSizeMode = AutoSizeMode.GrowAndShrink
    End Sub

    ''' <summary>Cột 1 là giá trị, cột 2 là chữ hiển thị.</summary>
    Friend Shared Sub NapCombo(ByVal cmb As ComboBox, ByVal sql As String, ByVal ParamArray args() As Object)
        Try
            Dim dt As DataTable = Connect.Query(sql, args)
            cmb.ValueMember = dt.Columns(0).ColumnName : cmb.DisplayMember = dt.Columns(1).ColumnName : cmb.DataSource = dt
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Date.MinValue là ngày chưa chọn.</summary>
    Friend Shared Sub GanNgay(ByVal dtp As DateTimePicker, ByVal d As Date)
        dtp.Checked = (d <> Date.MinValue)
        If d <> Date.MinValue Then dtp.Value = d
    End Sub

    ''' <summary>Đánh dấu lỗi ô đầu tiên chưa chọn; False khi có ô trống.</summary>
    Protected Function KiemTraChon(ByVal ParamArray cmb() As ComboBox) As Boolean
        For Each c As ComboBox In cmb
            If c.SelectedIndex < 0 Then
                ErrorProvider1.SetError(c, "Không được để trống!")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>Kiểm tra dữ liệu trước khi lưu.</summary>
    Protected Overridable Function ValidForm() As Boolean
        Return True
    End Function

    Private Sub HopThoaiNhap_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Thoat = True
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ErrorProvider1.Clear()
        If Not ValidForm() Then Exit Sub
        Thoat = False
        Close()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Thoat = True
        Close()
    End Sub
End Class
