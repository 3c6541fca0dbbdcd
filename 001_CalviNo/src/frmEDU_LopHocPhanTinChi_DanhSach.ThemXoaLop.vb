' Toolbar and button handlers of the credit-course list form that create, edit, delete and
' schedule credit courses and their theory classes and practice groups for the open registration
' term. Most handlers first require mKy_dang_ky > 0, then hand the form's shared clsMonTC course
' collection and plan object, with the cmbID_he, cmbKhoa_hoc, cmbID_khoa and cmbID_chuyen_nganh
' selections, to a dialog or timetable viewer. After a change they refresh either by calling
' cmbKy_dang_ky_SelectedIndexChanged directly or by rebuilding clsMonTC and plan for the term.
' cmdAdd_LTC stores the focused course's idx_mon in midx_mon, which cmdAdd_LTH then requires to be
' non-negative. cmdSave_LTC writes the theory and practice grid rows back one at a time and then
' updates both timetables.
Imports DevExpress.XtraEditors
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.Utils.Win
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports System
Imports System.Windows.Forms
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the multi-class creation dialog with plan, clsMonTC, the four combo selections, a
    ''' derived Ky and the lThuong flag. It reloads only when the dialog leaves its Tag at "1".
    ''' </summary>
    Private Sub cmdAdd_Multi_HPTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_Multi_HPTC.ItemClick
        Try
            ' Tạo nhiều lớp học phần tín chỉ
            If mKy_dang_ky > 0 Then
                'Tạo nhiều lớp tín chỉ cho học phần
                Dim frm As lorlaVia_LopHocPhanTinChi_TaoNhieuLop = New lorlaVia_LopHocPhanTinChi_TaoNhieuLop
                Dim lThuong, Ky As Integer
                Dim Nien_khoa As String = ""
                Dim dm = New DanhMuc_Bussines
                Dim clsLop As Lop_Bussines = New Lop_Bussines(0, 1, -1)
                ' The classes for the selected cmbID_he and cmbKhoa_hoc supply Nien_khoa. Only the
                ' first row is read, so every class in the result is taken to share it.
                Dim dtLop As DataTable = clsLop.Danh_sach_lop_he_khoa_hoc(cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue)
                If dtLop.Rows.Count > 0 Then
                    Nien_khoa = dtLop.Rows(0)("Nien_khoa")
                    ' Ky is computed by mdlCommon.Ky2to10 from the form's mHoc_ky and mNam_hoc and
                    ' this Nien_khoa. When the class list is empty, Ky keeps its default of 0 and
                    ' the dialog still opens with that value.
                    Ky = mdlCommon.Ky2to10(mHoc_ky, mNam_hoc, Nien_khoa)
                End If
                ' lThuong becomes 1 when optTruong is checked and 0 otherwise, and is passed as
                ' the dialog's last argument.
                If optTruong.Checked = True Then
                    lThuong = 1
                Else
                    lThuong = 0
                End If
                frm.ShowDialog(plan, clsMonTC, cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_khoa.SelectedValue, cmbID_chuyen_nganh.SelectedValue, Ky, lThuong)
                ' Tag "1" is the handler's only cue to reload. Any other Tag, including a dialog
                ' closed without setting it, leaves the old clsMonTC, plan and grid untouched.
                If frm.Tag = "1" Then
                    ' clsMonTC and plan are rebuilt from mKy_dang_ky before the grid is rebound,
                    ' so that DataSource and HienThi_ESSMon_Tin_chi read the new collection rather
                    ' than the one the dialog changed.
                    clsMonTC = New MonTinChi_Bussines(mKy_dang_ky)
                    plan = New Scheduling_Bussines(mKy_dang_ky)
                    grcHocPhanTC.DataSource = clsMonTC.DanhSachMonTinChi.DefaultView
                    HienThi_ESSMon_Tin_chi()
                End If
            Else
                Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the single-class dialog in its course-display mode with clsMonTC and three of the
    ''' combo selections; cmbID_khoa is not passed here.
    ''' </summary>
    Private Sub cmdAdd_One_HPTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_One_HPTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim frm As lorlaVia_LopHocPhanTinChi_TaoLop = New lorlaVia_LopHocPhanTinChi_TaoLop()
                frm.ShowDialog_HienThiHocPhan(clsMonTC, cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_chuyen_nganh.SelectedValue)
                If frm.Tag = "1" Then
                    ' The term combo's change handler is called directly to reload the term,
                    ' reusing this button's sender and event args.
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' "Cập nhật phạm vi": opens the focused course in the one-course dialog's edit mode, which saves its class code,
    ''' coefficient and registration scope, then reloads the term.
    ''' </summary>
    Private Sub cmdEdit_HPTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEdit_HPTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                ' With no focused course row the handler returns without a message.
                If grvHocPhanTC.FocusedRowHandle < 0 Then Exit Sub
                ' Builds a view over the grid's underlying table, filtered to the focused course's
                ' ID_mon_tc. For ID_mon_tc 42 the filter is "ID_mon_tc=42". Each dv.ToTable call
                ' below builds its own table from that one-row view.
                Dim dv As DataView = New DataView(CType(grvHocPhanTC.DataSource, DataView).Table, "ID_mon_tc=" & grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc"), "", DataViewRowState.CurrentRows)
                Dim frm As New lorlaVia_LopHocPhanTinChi_TaoLop
                frm.ShowDialog(dv.ToTable, True, clsMonTC, dv.ToTable)
                ' Unlike the add handlers, the reload runs whatever Tag the dialog leaves.
                cmbKy_dang_ky_SelectedIndexChanged(sender, e)
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the focused course with all its credit classes, its registration scope and the
    ''' course record itself, then removes it from clsMonTC and redraws the timetable and grid.
    ''' </summary>
    Private Sub cmdXoa_ESSHPTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSHPTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                ' The confirmation comes before the focus check, so answering Yes with no focused
                ' row does nothing further.
                If Thongbao("Chắc chắn muốn xoá học phần này không?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If grvHocPhanTC.FocusedRowHandle >= 0 Then
                        Dim dv As DataView = grvHocPhanTC.DataSource
                        Dim mID_mon_top As Integer
                        If dv.Count > 0 Then
                            ' idx_mon is the row's position in clsMonTC.ESSMonTinChi; a negative
                            ' value skips the whole deletion.
                            mID_mon_top = grvHocPhanTC.GetFocusedDataRow.Item("idx_mon")
                            If mID_mon_top >= 0 Then
                                ' Each credit class of the course is deleted by ID_lop_tc before
                                ' the scope and the course, so child records go before their
                                ' parent.
                                For i As Integer = 0 To clsMonTC.ESSMonTinChi(mID_mon_top).dsLopTinChi.Count - 1
                                    clsMonTC.Xoa_ESSLopTinChi(clsMonTC.ESSMonTinChi(mID_mon_top).dsLopTinChi.ESSLopTinChi(i).ID_lop_tc)
                                Next
                                clsMonTC.Xoa_ESSPhamViDangKy(clsMonTC.ESSMonTinChi(mID_mon_top).ID_mon_tc)
                                clsMonTC.Xoa_ESSMonTinChi(clsMonTC.ESSMonTinChi(mID_mon_top).ID_mon_tc)
                                ' The in-memory entry is removed only after the three deletions,
                                ' because they read their IDs through ESSMonTinChi(mID_mon_top).
                                clsMonTC.Remove(mID_mon_top)
                                ' Load_TKB runs before HienThi_ESSMon_Tin_chi, so the course list
                                ' is redrawn after the timetable is reloaded.
                                Load_TKB()
                                HienThi_ESSMon_Tin_chi()
                            End If
                        Else
                            Thongbao("Chưa có thông tin cần xoá !", MsgBoxStyle.Information)
                        End If
                    End If
                End If
            Else
                Thongbao("Hãy chọn kỳ đăng ký !", MsgBoxStyle.Information)
                Exit Sub
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the registration-scope dialog with no arguments. This handler has no Try block, so an
    ''' exception from the dialog is not turned into a Thongbao message.
    ''' </summary>
    Private Sub cmdAsign_LTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAsign_LTC.ItemClick
        If mKy_dang_ky > 0 Then
            Dim frm As lorlaVia_PhamViDangKyLop = New lorlaVia_PhamViDangKyLop
            frm.ShowDialog()
        Else
            Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    ''' <summary>
    ''' Derives Ky and lThuong exactly as cmdAdd_Multi_HPTC does and opens the assignment dialog,
    ''' which also receives dtPhongHoc and dtGiangVien. No reload follows the dialog.
    ''' </summary>
    Private Sub cmdAsign_LHC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAsign_LHC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim frm As lorlaVia_LopHocPhanTinChi_GanChoLop = New lorlaVia_LopHocPhanTinChi_GanChoLop
                Dim lThuong, Ky As Integer
                Dim Nien_khoa As String = ""
                Dim dm = New DanhMuc_Bussines
                Dim clsLop As Lop_Bussines = New Lop_Bussines(0, 1, -1)
                Dim dtLop As DataTable = clsLop.Danh_sach_lop_he_khoa_hoc(cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue)
                If dtLop.Rows.Count > 0 Then
                    Nien_khoa = dtLop.Rows(0)("Nien_khoa")
                    Ky = mdlCommon.Ky2to10(mHoc_ky, mNam_hoc, Nien_khoa)
                End If
                If optTruong.Checked = True Then
                    lThuong = 1
                Else
                    lThuong = 0
                End If
                ' dtGiangVien is fetched again on every click, so the dialog gets the list as it
                ' stands at that moment.
                dtGiangVien = clsGangVien.HienThi_ESSGiangVien_list(0, 0)
                frm.ShowDialog(plan, clsMonTC, cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_khoa.SelectedValue, cmbID_chuyen_nganh.SelectedValue, Ky, lThuong, dtPhongHoc, dtGiangVien)
            Else
                Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The room timetable viewer receives plan and the term ID.
    ''' </summary>
    Private Sub cmdThongKe_PH_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKe_PH.ItemClick
        If mKy_dang_ky > 0 Then
            ' Timetable viewers open as non-modal MDI children of lorlaVia_Main, maximized, and
            ' receive the current plan.
            Dim frmxem As lorlaVia_XemThoiKhoaBieuPhongHoc = New lorlaVia_XemThoiKhoaBieuPhongHoc(plan, mKy_dang_ky)
            frmxem.MdiParent = lorlaVia_Main
            frmxem.StartPosition = FormStartPosition.CenterScreen
            frmxem.WindowState = FormWindowState.Maximized
            frmxem.Show()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    Private Sub cmdThongKe_GV_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKe_GV.ItemClick
        If mKy_dang_ky > 0 Then
            ' The lecturer timetable viewer receives only plan.
            Dim frmxem As lorlaVia_XemThoiKhoaBieuGiaoVien = New lorlaVia_XemThoiKhoaBieuGiaoVien(plan)
            frmxem.MdiParent = lorlaVia_Main
            frmxem.StartPosition = FormStartPosition.CenterScreen
            frmxem.WindowState = FormWindowState.Maximized
            frmxem.Show()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    Private Sub cmdThongKe_LTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKe_LTC.ItemClick
        If mKy_dang_ky > 0 Then
            ' The credit-class viewer receives the course grid's current DataView along with plan.
            Dim dv As DataView = grvHocPhanTC.DataSource
            Dim frmxem As lorlaVia_XemThoiKhoaBieuLopTinChi = New lorlaVia_XemThoiKhoaBieuLopTinChi(plan, dv, "")
            frmxem.MdiParent = lorlaVia_Main
            frmxem.StartPosition = FormStartPosition.CenterScreen
            frmxem.WindowState = FormWindowState.Maximized
            frmxem.Show()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    Private Sub cmdViewAPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAPrint.Click
        Try
            If mKy_dang_ky > 0 Then
                ' The general timetable viewer is built from the term ID alone and does not
                ' receive plan.
                Dim frmXemCCTH As lorlaVia_XemThoiKhoaBieu = New lorlaVia_XemThoiKhoaBieu(mKy_dang_ky)
                frmXemCCTH.MdiParent = lorlaVia_Main
                frmXemCCTH.StartPosition = FormStartPosition.CenterScreen
                frmXemCCTH.WindowState = FormWindowState.Maximized
                frmXemCCTH.Show()
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the add-class dialog for a new theory class of the focused course, then reloads the
    ''' term.
    ''' </summary>
    Private Sub cmdAdd_LTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_LTC.ItemClick
        Try
            Dim dv As DataView = grvHocPhanTC.DataSource
            ' kiểm tra xem lưới học phần có dữ liệu hay không
            If grvHocPhanTC.RowCount > 0 Then
                ' midx_mon is stored here so that cmdAdd_LTH can later tell that a course has been
                ' chosen.
                midx_mon = grvHocPhanTC.GetFocusedDataRow.Item("idx_mon")
                Dim dtMonHoc As DataTable = dv.Table.Copy
                dtMonHoc.DefaultView.RowFilter = "ID_mon_tc=" & grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc")
                Dim dvTKB As DataView = grvLopTinChiLT_List.DataSource
                'Tạo 1 lớp học phần tín chỉ
                Dim frm = New lorlaVia_LopHocPhanTinChi_ThemLop
                ' The first argument is 0 here, while cmdAdd_LTH passes the focused theory class's
                ' ID_lop_tc. The table passed is the theory grid's own table.
                frm.ShowDialog(0, clsMonTC, grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc"), dvTKB.Table, 0, False)
                ' The reload runs whatever the dialog's outcome.
                cmbKy_dang_ky_SelectedIndexChanged(sender, e)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the same add-class dialog for a practice group under the focused theory class.
    ''' </summary>
    Private Sub cmdAdd_LTH_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_LTH.ItemClick
        Try
            Dim dv As DataView = grvHocPhanTC.DataSource
            Dim dvTKB As DataView = grvLopTinChiLT_List.DataSource
            ' Requires that cmdAdd_LTC has set midx_mon to a non-negative value and that the
            ' theory grid has at least one row.
            If midx_mon >= 0 AndAlso dvTKB.Count > 0 Then
                Dim dvtkbTH As DataView = grvLopTinChiTH_List.DataSource
                'Tạo 1 lớp học phần tín chỉ
                Dim frm = New lorlaVia_LopHocPhanTinChi_ThemLop
                ' The focused theory class's ID_lop_tc is passed as the parent. ID_mon_tc is read
                ' from the currently focused course row, not through midx_mon.
                frm.ShowDialog(grvLopTinChiLT_List.GetFocusedDataRow.Item("ID_lop_tc"), clsMonTC, grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc"), dvtkbTH.Table, 0, False)
                cmbKy_dang_ky_SelectedIndexChanged(sender, e)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused theory class after a Yes answer, reloads the term, then reports success.
    ''' An empty theory grid makes the button do nothing.
    ''' </summary>
    Private Sub cmdXoa_ESSLTC_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSLTC.ItemClick
        Try
            Dim dv As DataView = grvLopTinChiLT_List.DataSource
            If dv.Count > 0 Then
                If Thongbao("Bạn có muốn xoá lớp tín chỉ này không ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    clsMonTC.Xoa_ESSLopTinChi(grvLopTinChiLT_List.GetFocusedDataRow.Item("ID_lop_tc"))
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                    Thongbao("Xoá thành công lớp tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as cmdXoa_ESSLTC for the focused row of the practice grid.
    ''' </summary>
    Private Sub cmdXoa_ESSLTH_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSLTH.ItemClick
        Try
            Dim dv As DataView = grvLopTinChiTH_List.DataSource
            If dv.Count > 0 Then
                If Thongbao("Bạn có muốn xoá nhóm tín chỉ này không ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    clsMonTC.Xoa_ESSLopTinChi(grvLopTinChiTH_List.GetFocusedDataRow.Item("ID_lop_tc"))
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                    Thongbao("Xoá thành công lớp tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Writes every row of the theory grid and then of the practice grid back to its credit class
    ''' by ID_lop_tc, then refreshes the timetables and the displays.
    ''' </summary>
    Private Sub cmdSave_LTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave_LTC.Click
        Try
            Dim dv As DataView = grvLopTinChiLT_List.DataSource
            Dim dvTH As DataView = grvLopTinChiTH_List.DataSource
            ' clsMon is built without a term ID and is used only for the per-row
            ' CapNhat_ESSLopTinChiEdit writes; the date range still comes from clsMonTC.
            Dim clsMon As MonTinChi_Bussines = New MonTinChi_Bussines
            If Not dv Is Nothing Then
                ' An empty theory grid skips the whole save, practice rows included.
                If dv.Count > 0 Then
                    ' OrElse stops at the first failing view, so when the theory rows fail only
                    ' one message is shown and the practice rows are not checked.
                    If Not KiemTra_Ngay_LopTinChi(dv) OrElse Not KiemTra_Ngay_LopTinChi(dvTH) Then Exit Sub
                    Dim objTKBLT As ESSLopTinChi
                    For i As Integer = 0 To dv.Count - 1
                        objTKBLT = New ESSLopTinChi
                        Dim mID_lop_tc As Integer = 0
                        ' The row's ID_lop_tc is used both as ID_lop_lt and as the key passed to
                        ' CapNhat_ESSLopTinChiEdit.
                        mID_lop_tc = dv(i)("ID_lop_tc")
                        With objTKBLT
                            .STT_lop = dv(i)("STT_lop")
                            .ID_lop_lt = mID_lop_tc
                            .So_sv_min = dv(i)("So_sv_min")
                            .So_sv_max = dv(i)("So_sv_max")
                            .Tu_ngay = dv(i)("Tu_ngay")
                            .Den_ngay = dv(i)("Den_ngay")
                            .ID_phong = dv(i)("ID_phong")
                            .ID_cb = dv(i)("ID_cb")
                            ' Start and end dates must both fall inside clsMonTC.Tu_ngay to
                            ' clsMonTC.Den_ngay, ends included. Every theory and practice row is
                            ' checked before any is written, so a failing row leaves nothing saved
                            ' and the timetable updates below are skipped.
                            If .Tu_ngay < clsMonTC.Tu_ngay Or .Tu_ngay > clsMonTC.Den_ngay Then
                                Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                Exit Sub
                            End If
                            If .Den_ngay < clsMonTC.Tu_ngay Or .Den_ngay > clsMonTC.Den_ngay Then
                                Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                Exit Sub
                            End If
                            ' The grid's CaID column supplies Ca_hoc.
                            .Ca_hoc = dv(i)("CaID")
                            .So_tiet_tuan = dv(i)("So_tiet_tuan")
                            ' Each row is written as soon as it is built. If a write throws, the
                            ' rows written before it stay written, the Catch shows the message and
                            ' the timetable updates are skipped.
                            clsMon.CapNhat_ESSLopTinChiEdit(objTKBLT, mID_lop_tc)
                        End With
                    Next
                    ' The practice grid may have no data source, in which case only the theory
                    ' rows are written.
                    If Not dvTH Is Nothing Then
                        For i As Integer = 0 To dvTH.Count - 1
                            objTKBLT = New ESSLopTinChi
                            Dim mID_lop_tc As Integer = 0
                            mID_lop_tc = dvTH(i)("ID_lop_tc")
                            With objTKBLT
                                .STT_lop = dvTH(i)("STT_lop")
                                .ID_lop_lt = mID_lop_tc
                                .So_sv_min = dvTH(i)("So_sv_min")
                                .So_sv_max = dvTH(i)("So_sv_max")
                                .Tu_ngay = dvTH(i)("Tu_ngay")
                                .Den_ngay = dvTH(i)("Den_ngay")
                                .ID_phong = dvTH(i)("ID_phong")
                                .ID_cb = dvTH(i)("ID_cb")
                                If .Tu_ngay < clsMonTC.Tu_ngay Or .Tu_ngay > clsMonTC.Den_ngay Then
                                    Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                    Exit Sub
                                End If
                                If .Den_ngay < clsMonTC.Tu_ngay Or .Den_ngay > clsMonTC.Den_ngay Then
                                    Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                    Exit Sub
                                End If
                                .Ca_hoc = dvTH(i)("CaID")
                                .So_tiet_tuan = dvTH(i)("So_tiet_tuan")
                                clsMon.CapNhat_ESSLopTinChiEdit(objTKBLT, mID_lop_tc)
                            End With
                        Next
                    End If
                    ' The timetables are updated only after every row is written, theory first and
                    ' then practice.
                    CapNhat_ESSTKB_lop_tin_chi_ly_thuyet()
                    CapNhat_ESSTKB_lop_tin_chi_thuc_hanh()
                    ' HienThi_ESSData_MonTinChi runs before the success message and
                    ' HienThi_ESSMon_Tin_chi after it.
                    HienThi_ESSData_MonTinChi()
                    Thongbao("Cập nhật thành công!", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    HienThi_ESSMon_Tin_chi()
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Passes 0 as the room for every theory row whose Chon is 1, through plan.UpdateTKB_Phong,
    ''' then runs btnSave_Click.
    ''' </summary>
    Private Sub cmdXoa_ESSPHLT_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSPHLT.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                ' With no focused theory row the handler exits, even when rows are marked with
                ' Chon.
                If grvLopTinChiLT_List.FocusedRowHandle < 0 Then Exit Sub
                Dim dv As DataView = grvLopTinChiLT_List.DataSource
                Dim mLop_PH As Integer = 0
                Dim idx_sk As Integer = 0
                If Not dv Is Nothing Or dv.Count > 0 Then
                    For idx_sk = 0 To dv.Count - 1
                        ' Chon = 1 selects a row, and that row's idx_sk is the index given to
                        ' plan.UpdateTKB_Phong.
                        If dv(idx_sk).Item("Chon") = 1 Then
                            mLop_PH = dv(idx_sk).Item("idx_sk")
                            plan.UpdateTKB_Phong(mLop_PH, 0) ' Xoa phong hoc cua lop ly thuyet
                        End If
                    Next
                End If
                ' The room changes are made on plan first, and btnSave_Click then runs with this
                ' handler's sender and args.
                btnSave_Click(sender, e)
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for a missing or empty view. Otherwise it returns False at the first row whose
    ''' Tu_ngay or Den_ngay lies outside clsMonTC.Tu_ngay to clsMonTC.Den_ngay, ends included, after
    ''' showing a message. For example, a row that starts one day before clsMonTC.Tu_ngay fails the
    ''' first test.
    ''' </summary>
    Private Function KiemTra_Ngay_LopTinChi(ByVal dvx As DataView) As Boolean
        If dvx Is Nothing Then Return True
        Dim obj As ESSLopTinChi
        For i As Integer = 0 To dvx.Count - 1
            obj = New ESSLopTinChi
            obj.Tu_ngay = dvx(i)("Tu_ngay")
            obj.Den_ngay = dvx(i)("Den_ngay")
            ' The start date is tested before the end date, so a row whose dates are both out of
            ' range shows only the start-date message.
            If obj.Tu_ngay < clsMonTC.Tu_ngay Or obj.Tu_ngay > clsMonTC.Den_ngay Then
                Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return False
            End If
            If obj.Den_ngay < clsMonTC.Tu_ngay Or obj.Den_ngay > clsMonTC.Den_ngay Then
                Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return False
            End If
        Next
        Return True
    End Function

End Class
