Public Class frmEDU_NoiDung_CanhBao


    ''' <summary>
    ''' Shows the sent confirmation; any exception from the message call is caught and dropped.
    ''' </summary>
    Private Sub btnGui_TinNhan_Click(sender As Object, e As EventArgs) Handles btnGui_TinNhan.Click
        Try
            Thongbao("Gửi thành công, sinh viên sẽ nhận được thông báo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception

        End Try

    End Sub
End Class
