''' <summary>
''' Khoá, mở khoá và in các học phần tín chỉ (menu "Học phần tín chỉ"); phân giảng viên (menu "Phân bổ kế hoạch") và
''' thống kê phòng học (menu "Thống kê") cho kỳ đang mở.
''' </summary>
Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    ''' <summary>
    ''' These items are built here rather than by the designer, and they reach the menus only when
    ''' the Load handler adds their links.
    ''' </summary>
    Friend WithEvents cmdLock As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Khóa học phần tín chỉ", .Name = "cmdLock"}
    Friend WithEvents cmdUnLock As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Mở khóa học phần tín chỉ", .Name = "cmdUnLock"}
    Friend WithEvents cmdPrint_LopTC As New DevExpress.XtraBars.BarButtonItem With {.Caption = "In danh sách học phần tín chỉ", .Name = "cmdPrint_LopTC"}
    Friend WithEvents cmdPhanGiaoVien As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Phân giảng viên", .Name = "cmdPhanGiaoVien"}
    Friend WithEvents cmdThongKePhong As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Thống kê sử dụng phòng học", .Name = "cmdThongKePhong"}

    ''' <summary>
    ''' Links are appended after any the designer already placed in each popup.
    ''' </summary>
    Private Sub MenuHocPhanTC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        PopupMenu2.LinksPersistInfo.AddRange({New DevExpress.XtraBars.LinkPersistInfo(cmdLock), New DevExpress.XtraBars.LinkPersistInfo(cmdUnLock),
                                              New DevExpress.XtraBars.LinkPersistInfo(cmdPrint_LopTC)})
        PopupMenu3.LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(cmdPhanGiaoVien))
        PopupMenu1.LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(cmdThongKePhong))
    End Sub

    Private Sub cmdPhanGiaoVien_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPhanGiaoVien.ItemClick
        ' mKy_dang_ky starts at 0, and any value of 0 or below shows the prompt instead of the
        ' dialog.
        If mKy_dang_ky > 0 Then
            Dim frm As New lorlaVia_PhanGiaoVien
            frm.ShowDialog(clsMonTC, mKy_dang_ky)
            ' Only a dialog that reports Save triggers the timetable reload, so cancelling leaves
            ' the grid as it was.
            If frm.Save Then Load_TKB()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    Private Sub cmdThongKePhong_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKePhong.ItemClick
        If mKy_dang_ky > 0 Then
            Dim frm As New lorlaVia_KeHoachLopTinChiThongKePhong
            ' Unlike teacher assignment, this passes the system combo's display text instead of
            ' the term, and reloads nothing afterwards.
            frm.ShowDialog(clsMonTC, cmbID_he.Text)
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
End Class
