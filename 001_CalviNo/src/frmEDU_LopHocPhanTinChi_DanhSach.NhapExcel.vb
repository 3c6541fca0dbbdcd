' Handles two buttons: one opens lorlaVia_NhapLopTinChiTuExcel with a MonTinChi_Bussines built for
' mKy_dang_ky, the other calls Load_TKB.
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.Objects.Business
Imports ESS.Utility
Imports ESS.Connect
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars.Controls

Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    Private Sub cmdImportDK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportDK.Click
        Try
            'gán giá trị
            If mKy_dang_ky > 0 Then
                Dim frm As New lorlaVia_NhapLopTinChiTuExcel
                ' clsMonTC is rebuilt on each click, so it always matches the current mKy_dang_ky.
                clsMonTC = New MonTinChi_Bussines(mKy_dang_ky)
                frm.ShowDialog(clsMonTC)
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception is shown as a message instead of propagating.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' When Loader is false, the click does nothing.
        If Loader Then
            Load_TKB()
        End If
    End Sub

End Class
