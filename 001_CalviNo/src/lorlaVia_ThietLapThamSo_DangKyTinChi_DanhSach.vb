' Lists the credit-registration rules, each keyed by ID_he, ID_khoa, Khoa_hoc and Ky_dang_ky, and
' lets the user add, edit, copy and delete them. Reload fetches the whole table from the business
' object into the grid, and LocDanhSach then narrows it with a RowFilter built from the toolbar
' selections. The add, edit and copy handlers open the detail dialog, read its values back, write
' them through the business object and then reload. CheckSelectedGridView copies the focused row's
' key into the m-fields, which edit and copy read right away. Loader keeps the filter events idle
' until the first load has finished.
Imports ESS.Objects
Imports DevExpress.XtraTab
Imports ESS.Bussines
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach
    ''' <summary>
    ''' Set True only after Load has bound the grid once; until then the filter handlers return at
    ''' once.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' These four fields hold the key of the focused row, filled by CheckSelectedGridView and read
    ''' immediately afterwards by edit and copy to fetch the full record.
    ''' </summary>
    Dim mID_he As Integer = 0
    Dim mID_khoa As Integer = 0
    Dim mKhoa_hoc As Integer = 0
    Dim mKy_dang_ky As Integer = 0
    Private Sub lorlaVia_ThietLapDangKyTinChiList_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            SetQuyenTruyCap(cmdDangKy, cmdAdd, cmdEdit, cmdDelete)
            ' Loader is set only if Reload succeeds; if Reload throws, the message is shown and
            ' the filter events stay inert.
            Reload(0)
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub lorlaVia_ThietLapDangKyTinChiList_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' The brush runs vertically (90 degrees) from gBgColor1 to gBgColor2 across the whole form
        ' and is disposed at End Using after each paint.
        Using gPaint = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(gPaint, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim objQuyDinh As New ESSQuyDinhSoTinChi
            Dim objForm As New lorlaVia_ThietLapThamSo_DangKyTinChi(False)
' Jump target: when the entered key already exists, the same dialog instance is shown again. The
' loop ends only when the user cancels (Thoat True) or enters an unused key.
RestartThem:
            objForm.ShowDialog()
            If objForm.Thoat = False Then
                objQuyDinh = objForm.getValueFromUI()
                ' The four-part key is checked before the insert, so a duplicate rule is never
                ' added from this handler.
                If objQuyDinhSoTinChi_bll.CheckExist_QuyDinhSoTinChi(objQuyDinh.ID_he, objQuyDinh.ID_khoa, objQuyDinh.Khoa_hoc, objQuyDinh.Ky_dang_ky) = False Then
                    objQuyDinhSoTinChi_bll.ThemMoi_ESSQuyDinhSoTinChi(objQuyDinh)
                    Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    Reload(0)
                Else
                    Thongbao("Thiết lập đăng ký tín chỉ này đã được tạo rồi !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    GoTo RestartThem
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Try
            Dim objQuyDinh As New ESSQuyDinhSoTinChi
            ' The dialog is built with True here and with False in add and copy; what the flag
            ' changes is decided inside the dialog.
            Dim Form As New lorlaVia_ThietLapThamSo_DangKyTinChi(True)
            ' When no row is focused, CheckSelectedGridView has already shown a warning, so the
            ' handler just exits.
            If CheckSelectedGridView() = True Then
                objQuyDinh = objQuyDinhSoTinChi_bll.GetQuyDinhSoTinChi(mID_he, mID_khoa, mKhoa_hoc, mKy_dang_ky)
            Else
                Exit Sub
            End If
            Form.setValueToUI(objQuyDinh)
            Form.ShowDialog()
            If Form.Thoat = False Then
                objQuyDinh = Form.getValueFromUI()
                ' Unlike add and copy, the update is written without a duplicate-key check.
                objQuyDinhSoTinChi_bll.CapNhat_ESSQuyDinhSoTinChi(objQuyDinh)
                Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Reload(0)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdXoa_ESSClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If grvDanhSach.DataSource Is Nothing Then Exit Sub

            ' The view's DataSource is the DefaultView with the current RowFilter, so only rows
            ' visible under the toolbar filter are scanned for the Chon mark.
            Dim dv As DataView = grvDanhSach.DataSource
            Dim flag As Boolean = False
            For i As Integer = 0 To dv.Count - 1
                If CBool(dv(i)("Chon")) Then
                    ' Confirmation is asked only once, on the first checked row, and answering No
                    ' exits before anything is deleted. For example, three checked rows give one
                    ' prompt, three delete calls and one reload.
                    If flag = False Then
                        If Thongbao("Bạn có muốn xóa thông tin đăng ký đã chọn không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If

                    flag = True
                    objQuyDinhSoTinChi_bll.Xoa_ESSQuyDinhSoTinChi(CInt(dv(i)("ID_he")), CInt(dv(i)("ID_khoa")), CInt(dv(i)("Khoa_hoc")), CInt(dv(i)("Ky_dang_ky")))
                End If
            Next

            ' flag stays False when no row was checked, which shows the "select a row" hint
            ' instead of reloading.
            If flag Then
                Reload(0)
            Else
                Thongbao("Bạn hãy chọn thông tin đăng ký cần xóa !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' After a failure part-way through, the grid is reloaded so that rows already deleted
            ' disappear; an error from this reload is swallowed.
            Try
                Reload(0)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' No Handles clause is attached here, and the handler does nothing until Loader is True.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Loader = False Then Exit Sub
            LocDanhSach()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A fresh instance replaces this one on every Reload; the handlers use whichever instance the
    ''' last reload left.
    ''' </summary>
    Dim objQuyDinhSoTinChi_bll As New QuyDinhSoTinChi_Bussines
    Private Sub Reload(Optional ByVal status As Integer = 0)
        objQuyDinhSoTinChi_bll = New QuyDinhSoTinChi_Bussines
        Dim table As DataTable = objQuyDinhSoTinChi_bll.DanhSachQuyDinhSoTinChi()
        grcDanhSach.DataSource = table.DefaultView
        LocDanhSach()
    End Sub
    Private Sub LocDanhSach()
        Dim DV As DataView = grvDanhSach.DataSource
        ' The "1=1" seed lets each condition be appended with " AND ". For example, ID_he 2 with
        ' Ky_dang_ky 0 gives "1=1 AND ID_he=2"; a value of 0 means no filter on that field.
        Dim exp_Filter As String = "1=1"
        If EssToolBarTC1.ID_he > 0 Then exp_Filter &= " AND ID_he=" & EssToolBarTC1.ID_he
        If EssToolBarTC1.Ky_dang_ky > 0 Then exp_Filter &= " AND ky_dang_ky=" & EssToolBarTC1.Ky_dang_ky
        DV.RowFilter = exp_Filter
    End Sub
    ''' <summary>
    ''' Returns False after showing a message when no row is focused; when it returns True, the four
    ''' m-fields hold the focused row's key, converted implicitly from the row items.
    ''' </summary>
    Private Function CheckSelectedGridView() As Boolean
        Dim Row As DataRow = grvDanhSach.GetFocusedDataRow()
        If Row IsNot Nothing Then
            mID_he = Row.Item("ID_he")
            mID_khoa = Row.Item("Id_khoa")
            mKhoa_hoc = Row.Item("Khoa_hoc")
            mKy_dang_ky = Row.Item("ky_dang_ky")
            Return True
        Else
            Thongbao("Bạn chưa chọn bản ghi nào !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End If
    End Function


    Private Sub cmdDangKy_Click(sender As Object, e As EventArgs) Handles cmdDangKy.Click
        Try
            ' Ky_dang_ky 0 means no term is chosen on the toolbar. Otherwise the chosen term goes
            ' to CapNhat_ESSChonDotDangKy, and the success message appears only after that call
            ' returns.
            If EssToolBarTC1.Ky_dang_ky = 0 Then
                Thongbao("Hãy chọn kỳ cho phép sinh viên đăng ký tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            Else
                objQuyDinhSoTinChi_bll.CapNhat_ESSChonDotDangKy(EssToolBarTC1.Ky_dang_ky)
            End If
            Thongbao("Đã cập nhật thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
        Try
            Dim objQuyDinh As New ESSQuyDinhSoTinChi
            ' Copy opens the dialog in the same mode as add, preloaded with the focused record, so
            ' saving inserts a new rule. If the key is left unchanged, the existence check fails
            ' and the dialog reappears.
            Dim Form As New lorlaVia_ThietLapThamSo_DangKyTinChi(False)
            If CheckSelectedGridView() = True Then
                objQuyDinh = objQuyDinhSoTinChi_bll.GetQuyDinhSoTinChi(mID_he, mID_khoa, mKhoa_hoc, mKy_dang_ky)
            Else
                Exit Sub
            End If

RestartSua:
            Form.setValueToUI(objQuyDinh)
            Form.ShowDialog()

            If Form.Thoat = False Then
                objQuyDinh = Form.getValueFromUI()

                If objQuyDinhSoTinChi_bll.CheckExist_QuyDinhSoTinChi(objQuyDinh.ID_he, objQuyDinh.ID_khoa, objQuyDinh.Khoa_hoc, objQuyDinh.Ky_dang_ky) = False Then
                    objQuyDinhSoTinChi_bll.ThemMoi_ESSQuyDinhSoTinChi(objQuyDinh)
                    Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    Reload(0)
                Else
                    Thongbao("Thiết lập đăng ký tín chỉ này đã được tạo rồi !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    GoTo RestartSua
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' A toolbar selection change re-filters the rows already loaded without querying the database
    ''' again; errors here are ignored.
    ''' </summary>
    Private Sub EssToolBarTC1_ToolBarSelected_() Handles EssToolBarTC1.ToolBarSelected_
        Try
            If Loader = False Then Exit Sub
            LocDanhSach()
        Catch ex As Exception
        End Try
    End Sub
End Class
