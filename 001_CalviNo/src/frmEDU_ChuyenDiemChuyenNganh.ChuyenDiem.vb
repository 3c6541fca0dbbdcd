' Clicking the transfer button moves each ticked mark record in the view filtered from
' grcHocPhanThi to the form's current ID_dt, running one UPDATE per row on MARK_DIEM_TC. It then
' shows either a failure count or a success message.
Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    Private Sub cmdChuyenDiem_Click(sender As System.Object, e As System.EventArgs) Handles cmdChuyenDiem.Click
        Try
            ' Nothing runs when the grid has no rows or ID_dt is zero.
            If grvHocPhanThi.RowCount = 0 Or ID_dt = 0 Then Exit Sub
            Dim dv As DataView = GetFilteredDataView(grcHocPhanThi)

            Dim db As New ESS.Bussines.DanhMuc_Bussines
            Dim strID_diem As String
            Dim soLoi As Integer = 0
            Dim loiCuoi As String = ""
            For i As Integer = 0 To dv.Count - 1
                If dv.Item(i)("Chon") Then
                    ' A failed update is counted so the remaining records still move.
                    Try
                        strID_diem = "UPDATE MARK_DIEM_TC SET ID_dt=" & ID_dt & " WHERE ID_diem=" & dv.Item(i)("ID_diem")
                        db.Execute(strID_diem)
                    Catch ex As Exception
                        ' Only the last error text is kept; for example, three failed rows give
                        ' soLoi 3 plus the third row's message.
                        soLoi += 1
                        loiCuoi = ex.Message
                    End Try
                End If
            Next

            ' This appears only when every update succeeded.
            If soLoi > 0 Then
                Thongbao("Có " & soLoi & " bản ghi điểm chuyển không thành công! " & loiCuoi, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ' Exiting here keeps the success message from also showing.
                Exit Sub
            End If
            Thongbao("Chuyển dữ liệu điểm thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        Catch ex As Exception
            ' Errors outside the per-row updates, such as building the view or the business
            ' object, end here.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

End Class
