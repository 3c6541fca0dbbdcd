' Handlers on the school-year grade summary form that build classification and statistics views.
' The two classification handlers copy the table bound to fgTongHopKy, hand it to clsDiem for
' classification by class or by subject, and show the result in a modal view titled with the
' tree's caption and the selected year. Both need dsID_lop to be non-blank and the grid to be
' bound. The two print handlers load one data set from Diem_Bussines for the selected ID_he and
' year, then pass it to different report templates. The remaining handlers toggle optKy_phu and
' rerun class selection.
Imports ESS.Bussines
Imports TorvoLor
Imports ESSUtility
Imports C1.Win.C1FlexGrid
Imports DevExpress.Data
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.LookAndFeel
Partial Public Class lorlaVia_TongHop_DiemNamHoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When blank or whitespace, both classification handlers show the "choose summary" prompt
    ''' instead of classifying; a Nothing value throws on Trim and lands in their Catch blocks.
    ''' </summary>
    Private dsID_lop As String
    Friend WithEvents optDiemChu As System.Windows.Forms.RadioButton
    Friend WithEvents cmbLan_thi As System.Windows.Forms.ComboBox
    Friend WithEvents optKy_phu As System.Windows.Forms.CheckBox

#Region "Phan loai hoc tap"
    Private Sub cmdPhanLoai_Lop_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPhanLoai_Lop.ItemClick
        ' The Finally block resets the cursor on every path, including the early Exit Sub when the
        ' grid is unbound.
        Cursor = Cursors.WaitCursor
        Try
            If dsID_lop.Trim <> "" Then
                If fgTongHopKy.DataSource Is Nothing Then
                    Exit Sub
                End If
                Dim dtDiem As DataTable = CType(fgTongHopKy.DataSource, DataTable)
                ' DataTable.Copy duplicates rows and schema, so PhanLoaiHocTap_Lop works on a
                ' separate table and cannot alter the rows shown in the grid.
                Dim dtSource As DataTable = dtDiem.Copy
                Dim frmView As New lorlaVia_PhanLoaiHocTap_Lop
                frmView.lbl.Text = TreeViewLop.Tieu_de
                Dim dtPhanLoai As DataTable = clsDiem.PhanLoaiHocTap_Lop(dtSource, dsID_lop)
                frmView.ShowDialog(dtPhanLoai, "Năm học: " + cmbNam_hoc.Text)
            Else
                Thongbao("Hãy chọn tổng hợp điểm !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            ' The raw exception message is shown to the user instead of rethrowing.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdPhanLoai_Mon_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPhanLoai_Mon.ItemClick
        Cursor = Cursors.WaitCursor
        Try
            ' The letter-grade display is rejected before anything else, so classification by
            ' subject only runs while numeric grades are displayed.
            If optDiemChu.Checked Then
                Thongbao("Hãy chọn hiển thị theo điếm số và tổng hợp lại kết quả học tập !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If dsID_lop.Trim <> "" Then
                If fgTongHopKy.DataSource Is Nothing Then
                    Exit Sub
                End If
                Dim dtDiem As DataTable = CType(fgTongHopKy.DataSource, DataTable)

                Dim dtSource As DataTable = dtDiem.Copy

                Dim frmView As New lorlaVia_PhanLoaiHocTap_TheoHocPhan
                frmView.lbl.Text = TreeViewLop.Tieu_de
                Dim dtPhanLoai As DataTable = clsDiem.PhanLoaiHocTap_Mon(dtSource)
                frmView.ShowDialog(dtPhanLoai, "Năm học: " + cmbNam_hoc.Text)
            Else
                Thongbao("Hãy chọn tổng hợp điểm !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            ' Every exception here shows the same fixed prompt as the letter-grade check, not
            ' ex.Message.
            Thongbao("Hãy chọn hiển thị theo điếm số và tổng hợp lại kết quả học tập !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Bang thong ke ket qua hoc tap "

    Private Sub cmdPrint_THKLGD_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_THKLGD.ItemClick
        Dim tieude As String = "BẢNG THỐNG KÊ KHỐI LƯỢNG GIẢNG DẠY VÀ HỌC TẬP HỆ " + TreeViewLop.Ten_he.ToUpper
        Dim tieude_2 As String = "NĂM HỌC " + cmbNam_hoc.Text

        Dim obj As New Diem_Bussines()
        Dim dtData As DataTable = obj.HienThi_ESSPhanLoaiKetQuaHocTap_KhoiLuongGiangDay(TreeViewLop.ID_he, cmbNam_hoc.Text)
        ' Using disposes the report form once its modal display closes; the empty strings and
        ' False are passed through unchanged.
        Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptMark_ThongKeKQHT_KhoiLuongGioGiang", dtData.DefaultView, tieude, tieude_2, "", "", "", "", "", False)
            frm.ShowDialog(False, Nothing)
        End Using
    End Sub

    Private Sub cmdPrint_THKQHT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_THKQHT.ItemClick
        Dim tieude As String = "BẢNG TỔNG KẾT HỌC TẬP HỆ " + TreeViewLop.Ten_he.ToUpper
        Dim tieude_2 As String = "NĂM HỌC " + cmbNam_hoc.Text

        Dim obj As New Diem_Bussines()
        ' This is the same query as the workload print; only the report template name and title
        ' differ.
        Dim dtData As DataTable = obj.HienThi_ESSPhanLoaiKetQuaHocTap_KhoiLuongGiangDay(TreeViewLop.ID_he, cmbNam_hoc.Text)
        Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptMark_ThongKeKQHT", dtData.DefaultView, tieude, tieude_2, "", "", "", "", "", False)
            frm.ShowDialog(False, Nothing)
        End Using
    End Sub

#End Region

    Private Sub cmbLan_thi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLan_thi.SelectedIndexChanged
        ' Index 1 hides optKy_phu; every other index, including -1 when nothing is selected, shows
        ' it.
        If cmbLan_thi.SelectedIndex = 1 Then
            optKy_phu.Visible = False
        Else
            optKy_phu.Visible = True
        End If
    End Sub


    Private Sub chkBLTH_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBLTH.CheckedChanged
        ' Toggling chkBLTH reruns the class-selection logic so the view reflects the new setting.
        trvLop_Select()
    End Sub
End Class
