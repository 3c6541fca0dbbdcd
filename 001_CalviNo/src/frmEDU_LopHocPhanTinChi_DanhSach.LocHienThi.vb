' Filters and edits the credit-course list on this form, along with the credit classes under each
' course. The system, faculty, cohort and specialization combos, and the school/faculty options,
' feed a RowFilter on the DataView behind grvHocPhanTC, which HienThi_ESSMon_Tin_chi rebuilds
' after each change. The add, delete, edit and save buttons change theory and practice classes
' through clsMonTC, MonTinChi_Bussines and plan, then reload the data. Most handlers check the
' shared Loader flag, mKy_dang_ky or gobjUser.ID_khoa first. A ShowingEditor handler that is
' attached after every refilter blocks editing of locked rows.
Imports ESS.Bussines
Imports ESS.Objects

Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

#Region "CHON LOC HIEN THI LOP HOC PHAN"
    ''' <summary>
    ''' Refills the specialization combo with the specializations used by classes that match the
    ''' chosen system, faculty and cohort. It does nothing while Loader is False. A term is added
    ''' only for a positive selection, and the "1=1" seed lets every term start with " And". For
    ''' example, system 2, faculty 0 and cohort 15 give "1=1 And l.ID_he=2 And l.Khoa_hoc=15".
    ''' </summary>
    Private Sub cmbID_khoa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID_khoa.SelectedIndexChanged
        Try
            If (Loader) Then
                Dim dmbus As New DanhMuc_Bussines
                Dim dt As DataTable
                ' Bo ,khoa,nganh
                Dim sWhere As String = "1=1"
                If cmbID_he.SelectedValue > 0 Then sWhere += " And l.ID_he=" & CInt(cmbID_he.SelectedValue)
                If cmbID_khoa.SelectedValue > 0 Then sWhere += " And l.ID_khoa=" & CInt(cmbID_khoa.SelectedValue)
                If cmbKhoa_hoc.SelectedValue > 0 Then sWhere += " And l.Khoa_hoc=" & CInt(cmbKhoa_hoc.SelectedValue)
                ' DISTINCT is needed because many classes share one specialization, and the join
                ' would otherwise list that specialization once per class.
                dt = dmbus.LoadDanhMuc("Select distinct cn.ID_chuyen_nganh,cn.Chuyen_nganh from  STU_Lop l inner join STU_ChuyenNganh cn On l.ID_chuyen_nganh=cn.ID_chuyen_nganh where " + sWhere)
                FillCombo(cmbID_chuyen_nganh, dt)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Any change of specialization reapplies the whole grid filter, not only the specialization
    ''' term.
    ''' </summary>
    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID_chuyen_nganh.SelectedIndexChanged
        HienThi_ESSMon_Tin_chi()

    End Sub
#End Region
#Region "PHAN KHOA-TRUONG"
    ''' <summary>
    ''' School scope clears and disables the faculty and specialization combos, so the filter keeps
    ''' only courses not tied to any faculty. CheckedChanged also fires when this option is cleared,
    ''' and Checked is not tested here, so this reset and refilter also run when the user switches
    ''' to faculty scope.
    ''' </summary>
    Private Sub optTruong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTruong.CheckedChanged
        cmbID_khoa.SelectedIndex = -1
        cmbID_chuyen_nganh.SelectedIndex = -1
        cmbID_khoa.Enabled = False
        cmbID_chuyen_nganh.Enabled = False
        HienThi_ESSMon_Tin_chi()
    End Sub
    ''' <summary>
    ''' Faculty scope re-enables both combos, then refreshes the cohort-dependent lists by calling
    ''' the cohort handler directly with Nothing arguments.
    ''' </summary>
    Private Sub optKhoa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKhoa.CheckedChanged
        cmbID_khoa.Enabled = True
        cmbID_chuyen_nganh.Enabled = True
        Try
            If (Loader) Then
                cmbKhoa_hoc_SelectedIndexChanged(Nothing, Nothing)
                ' A user with a positive ID_khoa is pinned to that faculty: the combo is set to it
                ' and locked, so it cannot be changed.
                If gobjUser.ID_khoa > 0 Then
                    cmbID_khoa.Enabled = False
                    cmbID_khoa.SelectedValue = gobjUser.ID_khoa
                End If
                HienThi_ESSMon_Tin_chi()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
#Region "KHOA DU LIEU"
    ''' <summary>
    ''' Removing the handler before adding it keeps exactly one copy attached, even though every
    ''' refilter calls this method. Without the removal, each refilter would attach one more copy.
    ''' RemoveHandler on a handler that is not attached does nothing.
    ''' </summary>
    Private Sub KhoaDuLieu()
        Try
            RemoveHandler grvHocPhanTC.ShowingEditor, AddressOf HocPhanTC_KhoaDong_ShowingEditor
            AddHandler grvHocPhanTC.ShowingEditor, AddressOf HocPhanTC_KhoaDong_ShowingEditor
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub HocPhanTC_KhoaDong_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim row As DataRow = grvHocPhanTC.GetFocusedDataRow()
        ' Cancels the cell editor on rows whose Locked value is True. Columns other than colChon1
        ' are blocked, so the selection column stays editable on locked rows. A DBNull Locked
        ' value counts as unlocked.
        If row IsNot Nothing AndAlso Not IsDBNull(row("Locked")) AndAlso row("Locked") = True AndAlso grvHocPhanTC.FocusedColumn IsNot colChon1 Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Only locks: when Locked is True, every column of the practice-class view becomes read-only,
    ''' but False never restores an earlier lock. Exceptions are swallowed silently.
    ''' </summary>
    Private Sub KhoaDuLieu_LopTH(ByVal Locked As Boolean)
        Try
            If Locked Then
                For i As Integer = 0 To grvLopTinChiTH_List.Columns.Count - 1
                    grvLopTinChiTH_List.Columns(i).OptionsColumn.ReadOnly = True
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same one-way lock as above, applied to the theory-class view.
    ''' </summary>
    Private Sub KhoaDuLieu_LopLT(ByVal Locked As Boolean)
        Try
            If Locked Then
                For i As Integer = 0 To grvLopTinChiLT_List.Columns.Count - 1
                    grvLopTinChiLT_List.Columns(i).OptionsColumn.ReadOnly = True
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "CAC HAM SU DUNG CHUNG"
    ''' <summary>
    ''' Rebuilds the course grid filter from the current selections. It needs a chosen registration
    ''' period, Loader set, and a DataView already bound to grvHocPhanTC. The filter is first reset
    ''' to "1=1", then terms are appended using the view's column names. Unlike the faculty handler,
    ''' these checks only test for Nothing, so a selected value of 0 still adds "ID_he=0".
    ''' </summary>
    Private Sub HienThi_ESSMon_Tin_chi()
        If mKy_dang_ky > 0 And Loader = True Then
            Dim dv As DataView
            dv = grvHocPhanTC.DataSource
            dv.RowFilter = "1=1"
            Dim sFillter As String = "1=1"
            If cmbID_he.SelectedValue IsNot Nothing Then
                sFillter &= " AND ID_he=" & cmbID_he.SelectedValue.ToString
            End If

            If cmbKhoa_hoc.SelectedValue IsNot Nothing Then
                sFillter &= " AND Khoa_hoc=" & cmbKhoa_hoc.SelectedValue.ToString
            End If
            ' Setting Checked to a new value raises the option handlers above, and they call this
            ' method again. For a faculty-bound user, the first call can therefore re-enter before
            ' its own filter is applied.
            If gobjUser.ID_khoa > 0 Then
                optTruong.Checked = False
                optKhoa.Checked = True
                optTruong.Enabled = False
            End If
            ' School scope keeps only rows with faculty, major and specialization all 0. For
            ' example, the filter might become "1=1 AND ID_he=1 AND Khoa_hoc=15 AND ID_khoa=0 AND
            ' ID_nganh=0 AND ID_chuyen_nganh=0".
            If optTruong.Checked Then
                sFillter &= " AND ID_khoa=0"
                sFillter &= " AND ID_nganh=0"
                sFillter &= " AND ID_chuyen_nganh=0"
            Else
                ' The user's own faculty overrides whatever the faculty combo shows.
                If gobjUser.ID_khoa > 0 Then
                    sFillter &= " AND ID_khoa=" & gobjUser.ID_khoa.ToString
                    If cmbID_nganh.SelectedValue IsNot Nothing Then
                        sFillter &= " AND ID_nganh=" & cmbID_nganh.SelectedValue.ToString
                    End If
                    If cmbID_chuyen_nganh.SelectedValue IsNot Nothing Then
                        sFillter &= " AND ID_chuyen_nganh=" & cmbID_chuyen_nganh.SelectedValue.ToString
                    End If
                Else
                    If cmbID_khoa.SelectedValue IsNot Nothing Then
                        sFillter &= " AND ID_khoa=" & cmbID_khoa.SelectedValue.ToString
                    End If
                    If cmbID_nganh.SelectedValue IsNot Nothing Then
                        sFillter &= " AND ID_nganh=" & cmbID_nganh.SelectedValue.ToString
                    End If
                    If cmbID_chuyen_nganh.SelectedValue IsNot Nothing Then
                        sFillter &= " AND ID_chuyen_nganh=" & cmbID_chuyen_nganh.SelectedValue.ToString
                    End If
                End If
            End If
            ' Applying the full string at once replaces the "1=1" reset made above.
            dv.RowFilter = sFillter
            grcHocPhanTC.DataSource = dv
            grvHocPhanTC.RefreshData()
            ' The lock handler is re-attached after every refilter, so locked rows stay protected
            ' with whatever view is current.
            KhoaDuLieu()
        Else
            ' Without a registration period, or while Loader is False, the grid is left empty.
            grcHocPhanTC.DataSource = Nothing
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Lists the specializations of the chosen major, or every specialization when the selected
    ''' major is not positive. In both cases the result goes to the specialization combo.
    ''' </summary>
    Private Sub cmbID_nganh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lopbus As New Lop_Bussines(gobjUser.dsID_lop, 0, 1, -1)
            Dim dt As New DataTable
            If cmbID_nganh.SelectedValue > 0 Then
                dt = lopbus.Chuyen_nganh_dao_tao(cmbID_nganh.SelectedValue)
                FillCombo(Me.cmbID_chuyen_nganh, dt)
            Else
                dt = lopbus.Chuyen_nganh_dao_tao()
                FillCombo(Me.cmbID_chuyen_nganh, dt)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Edits the focused theory class in the add-class dialog. A focused course row and at least
    ''' one theory class are required. The position in midx_mon is stored first, and the data is
    ''' reloaded through the registration-period handler after the dialog closes.
    ''' </summary>
    Private Sub cmdEdit_LopTC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim dv As DataView = grvHocPhanTC.DataSource
            If grvHocPhanTC.FocusedRowHandle < 0 Then Return
            midx_mon = grvHocPhanTC.GetFocusedDataRow("idx_mon")
            Dim dtDuyet As DataTable = dv.Table.Copy
            dtDuyet.DefaultView.RowFilter = "ID_mon_tc=" & grvHocPhanTC.GetFocusedDataRow("ID_mon_tc").ToString
            Dim dvtc As DataView = grvLopTinChiLT_List.DataSource
            If dvtc.Count > 0 Then
                Dim EditItem As New lorlaVia_LopHocPhanTinChi_ThemLop
                EditItem.ShowDialog(0, clsMonTC, grvHocPhanTC.GetFocusedDataRow("ID_mon_tc"), dvtc.Table, grvLopTinChiLT_List.FocusedRowHandle, True)
                cmbKy_dang_ky_SelectedIndexChanged(sender, e)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the theory edit, but for the practice-group list. The guard here tests that the
    ''' course view has rows, not which row is focused.
    ''' </summary>
    Private Sub cmdEdit_Nhom_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim dv As DataView = grvHocPhanTC.DataSource
            If dv.Count > 0 Then
                Dim dvtc As DataView = grvLopTinChiTH_List.DataSource
                If dvtc.Count > 0 Then
                    Dim EditItem As New lorlaVia_LopHocPhanTinChi_ThemLop
                    EditItem.ShowDialog(0, clsMonTC, grvHocPhanTC.GetFocusedDataRow("ID_mon_tc"), dvtc.Table, grvLopTinChiTH_List.FocusedRowHandle, True)
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmbID_chuyen_nganh_sort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the currently filtered courses; a registration period must be chosen first. The three
    ''' title columns are filled only on the first row, and the other rows leave them DBNull. The
    ''' title reads "HỌC KỲ: " followed by Hoc_ky, then "  NĂM HỌC: " followed by Nam_hoc.
    ''' </summary>
    Private Sub cmdPrint_LopTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint_LopTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim dv As DataView
                dv = grvHocPhanTC.DataSource

                If dv.Count > 0 Then

                    ' The rows shown are copied so the title columns added below never alter the
                    ' grid's own table.
                    Dim dt As DataTable = dv.ToTable

                    dt.Columns.Add("Tieu_de_ten_bo")
                    dt.Columns.Add("Tieu_de_Ten_truong")
                    dt.Columns.Add("Tieu_de")
                    Dim tieudebus As New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
                    dt.Rows(0)("Tieu_de_ten_bo") = tieudebus.get_ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                    dt.Rows(0)("Tieu_de_Ten_truong") = tieudebus.get_ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                    dt.Rows(0)("Tieu_de") = "HỌC KỲ: " & clsMonTC.Hoc_ky & "  NĂM HỌC: " & clsMonTC.Nam_hoc
                    Dim xemreport As New lorlaVia_XemBaoCao

                    xemreport.ShowDialog("DS hoc phan tin chi", dt, "", "", "", "")
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every theory class whose Chon is 1. The confirmation is asked once, just before the
    ''' first deletion; answering No leaves with nothing deleted. Each class is deleted from the
    ''' database straight away, and dem counts them to choose between the success message and the
    ''' please-select message.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim dem As Integer = 0
                Dim dv As DataView = grvLopTinChiLT_List.DataSource
                If dv.Count > 0 Then
                    For i As Integer = 0 To dv.Count - 1
                        If dv(i)("Chon") = 1 Then
                            If (dem = 0) Then
                                If (Thongbao("Bạn có muốn xoá danh sách lớp chỉ lý thuyết đã chọn không ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No) Then
                                    Exit Sub
                                End If
                            End If
                            clsMonTC.Xoa_ESSLopTinChi(dv(i)("ID_lop_tc"))
                            dem += 1
                        End If
                    Next
                    If dem > 0 Then
                        Thongbao("Xoá thành công lớp tín chỉ lý thuyết!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        ' The data is reloaded only after the loop, so the view keeps its indexes
                        ' stable while it is being scanned.
                        HienThi_ESSData_MonTinChi()
                    Else : Thongbao("Bạn hãy chọn lớp tín chỉ lý thuyết cần xóa  !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a blank theory class to the focused course, then records one unscheduled timetable
    ''' event for it. The -1 and 0 values mark the day, period, room and lecturer as not yet set.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim dv As DataView = grvHocPhanTC.DataSource
            If grvHocPhanTC.FocusedRowHandle < 0 Then Return
            Dim dvtc As DataView = grvLopTinChiLT_List.DataSource

            Dim lop As New ESSLopTinChi
            lop.ID_mon_tc = grvHocPhanTC.GetFocusedDataRow("ID_mon_tc")
            lop.ID_lop_lt = 0
            ' The new number is the last visible row's STT_lop plus 1, not the largest number.
            ' Rows numbered 1, 5, 2 in view order give 3; an empty list gives 1.
            If dvtc.Count > 0 Then
                lop.STT_lop = dvtc(dvtc.Count - 1)("STT_lop") + 1
            Else
                lop.STT_lop = dvtc.Count + 1
            End If
            lop.So_sv_min = 0
            lop.So_sv_max = 0
            lop.Tu_ngay = clsMonTC.Tu_ngay
            lop.Den_ngay = clsMonTC.Den_ngay
            lop.Ca_hoc = -1
            lop.So_tiet_tuan = 0
            ' The event below needs the ID returned for the new class. If the event insert fails,
            ' the class already exists, yet the generic failure message is shown.
            Dim id_lop_tc As Integer = clsMonTC.ThemMoi_ESSLopTinChi(lop)
            Dim suki As New ESSSu_kien
            suki.ID_lop_tc = id_lop_tc
            suki.ID_phong = 0
            suki.ID_cb = 0
            suki.Ca_hoc = -1
            suki.Thu = -1
            suki.Tiet = -1
            suki.So_tiet = 0
            suki.Loai_tiet = ESS.EnumNConst.eLOAI_TIET.LY_THUYET
            suki.Da_xep_lich = True
            plan.SuKiensTinChi_InsertDB(suki)
            Thongbao("Thêm mới lớp tín chỉ thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            HienThi_ESSData_MonTinChi()
        Catch ex As Exception
            Thongbao("Thêm mới lớp tín chỉ không thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Saves edits to all theory and then all practice classes, refreshes both kinds of timetable,
    ''' and reloads the data. Nothing is saved when there is no theory class.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim dvLT As DataView = grvLopTinChiLT_List.DataSource
            Dim dvTH As DataView = grvLopTinChiTH_List.DataSource
            Dim mon As New MonTinChi_Bussines
            If Not dvLT Is Nothing Then
                If dvLT.Count > 0 Then
                    ' Both lists pass the date-range check before any row is written; otherwise
                    ' the save stops with nothing changed.
                    If Not KiemTra_Ngay_LopTinChi(dvLT) OrElse Not KiemTra_Ngay_LopTinChi(dvTH) Then Exit Sub
                    'update cap nhat
                    Dim objesstc As ESSLopTinChi
                    For i As Integer = 0 To dvLT.Count - 1
                        objesstc = New ESSLopTinChi
                        Dim id_lop_tc As Integer = 0
                        ' The class keeps its own ID_lop_tc, which is also passed as the update
                        ' key.
                        id_lop_tc = dvLT(i)("ID_lop_tc")
                        objesstc.STT_lop = dvLT(i)("STT_lop")
                        'update phần ly thuyết
                        objesstc.ID_lop_lt = id_lop_tc
                        objesstc.So_sv_min = dvLT(i)("So_sv_min")
                        objesstc.So_sv_max = dvLT(i)("So_sv_max")
                        objesstc.Tu_ngay = dvLT(i)("Tu_ngay")
                        objesstc.Den_ngay = dvLT(i)("Den_ngay")
                        objesstc.ID_phong = dvLT(i)("ID_phong")
                        objesstc.ID_cb = dvLT(i)("ID_cb")
                        ' The date check is inclusive at both ends. Every theory and practice row
                        ' is checked before any is written, so a row out of range leaves nothing saved.
                        If (objesstc.Tu_ngay < clsMonTC.Tu_ngay Or objesstc.Tu_ngay > clsMonTC.Den_ngay) Then
                            Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            Exit Sub
                        End If

                        If (objesstc.Den_ngay < clsMonTC.Tu_ngay Or objesstc.Den_ngay > clsMonTC.Den_ngay) Then
                            Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            Exit Sub
                        End If
                        ' The grid's CaID column supplies the class shift.
                        objesstc.Ca_hoc = dvLT(i)("CaID")
                        objesstc.So_tiet_tuan = dvLT(i)("So_tiet_tuan")

                        ' Each row is written within the loop. If a later row fails the range
                        ' check, the rows before it have already been updated.
                        mon.CapNhat_ESSLopTinChiEdit(objesstc, id_lop_tc)

                    Next
                    If Not dvTH Is Nothing Then
                        For i As Integer = 0 To dvTH.Count - 1
                            objesstc = New ESSLopTinChi
                            'Nhom
                            Dim id_lop_tc As Integer = 0
                            id_lop_tc = dvTH(i)("ID_lop_tc")
                            objesstc.STT_lop = dvTH(i)("STT_lop")
                            ' As with theory rows, ID_lop_lt takes the row's own ID_lop_tc.
                            objesstc.ID_lop_lt = id_lop_tc
                            objesstc.So_sv_min = dvTH(i)("So_sv_min")
                            objesstc.So_sv_max = dvTH(i)("So_sv_max")
                            objesstc.Tu_ngay = dvTH(i)("Tu_ngay")
                            objesstc.Den_ngay = dvTH(i)("Den_ngay")
                            objesstc.ID_phong = dvTH(i)("ID_phong")
                            objesstc.ID_cb = dvTH(i)("ID_cb")
                            If (objesstc.Tu_ngay < clsMonTC.Tu_ngay Or objesstc.Tu_ngay > clsMonTC.Den_ngay) Then
                                Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                Exit Sub
                            End If

                            If (objesstc.Den_ngay < clsMonTC.Tu_ngay Or objesstc.Den_ngay > clsMonTC.Den_ngay) Then
                                Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                Exit Sub
                            End If
                            objesstc.Ca_hoc = dvTH(i)("CaID")
                            objesstc.So_tiet_tuan = dvTH(i)("So_tiet_tuan")
                            mon.CapNhat_ESSLopTinChiEdit(objesstc, id_lop_tc)
                        Next
                    End If
                    'cap nhat su kien
                    CapNhat_ESSTKB_lop_tin_chi_ly_thuyet()
                    ' Timetable events are refreshed only after every class row is written, and
                    ' the data is reloaded after that.
                    CapNhat_ESSTKB_lop_tin_chi_thuc_hanh()
                    HienThi_ESSData_MonTinChi()
                    Thongbao("Cập nhật thành công!", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub grdViewMon_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try

        Catch ex As Exception
            Thongbao("Lỗi xảy ra: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub grvLopTinChiLT_DanhSach_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try

        Catch ex As Exception
            Thongbao("Lỗi xảy ra: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub grdViewNhom_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try

        Catch ex As Exception
            Thongbao("Lỗi xảy ra: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
