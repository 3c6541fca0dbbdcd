' Code-behind for the credit-class screen, built around three linked grids: credit courses
' (grvHocPhanTC), their lecture classes (grvLopTinChiLT_List) and each lecture class's groups
' (grvLopTinChiTH_List). Opening a term through cmdOpen_ky sets mKy_dang_ky and runs Load_TKB,
' which creates clsMonTC and plan for that term; most buttons stop with a message while
' mKy_dang_ky is not positive. Focusing a course row loads its lecture classes, and focusing a
' lecture class loads its groups. Handlers return early while Loader is false. The dirty-state
' handlers of both grids set the shared mEmpty_ph and mEmpty_cb flags, and
' grdViewNhom_CellValueChanged reads them and resets them before it checks and saves a group's
' schedule through plan.
Imports ESS.Objects
Imports ESS.Bussines

Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    '--lấy danh sách môn tín chỉ--
    '--lấy mã kỳ đăng ký--

    '--khai báo đối tượng lập lưới--

    Private Sub grvLopTinChiLT_DanhSach_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Events raised while Loader is false are ignored, so filling the grids does not run this
        ' logic.
        If Not Loader Then Exit Sub
        With grvLopTinChiLT_List
            ' Columns are matched by their visible position. Position 9 goes with the ID_phong
            ' field and 10 with ID_cb, so moving or hiding a column changes which edit sets which
            ' flag.
            If .FocusedColumn.VisibleIndex = 9 Then
                ' A true flag latches: later dirty events leave it alone until
                ' grdViewNhom_CellValueChanged clears both flags. A false flag is re-evaluated on
                ' every dirty event.
                If mEmpty_ph Then
                    Exit Sub
                Else
                    ' Comparing ToString with "" catches DBNull as well as an empty value, because
                    ' DBNull converts to an empty string.
                    If grvLopTinChiLT_List.GetFocusedDataRow.Item("ID_phong").ToString = "" Then
                        mEmpty_ph = True
                    Else
                        mEmpty_ph = False
                    End If

                End If
            End If
            If .FocusedColumn.VisibleIndex = 10 Then
                If mEmpty_cb Then
                    Exit Sub
                Else
                    If grvLopTinChiLT_List.GetFocusedDataRow.Item("ID_cb").ToString = "" Then
                        mEmpty_cb = True
                    Else
                        mEmpty_cb = False
                    End If

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs after a cell in the group grid changes. It reads the focused row's schedule, asks
    ''' plan.KiemTraTKB about conflicts and always saves through plan.UpdateTKB, with the room or
    ''' ID_cb value cleared when the check reports a clash.
    ''' </summary>
    Private Sub grdViewNhom_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        If Not Loader Then Exit Sub

        Dim mdt As DataView
        mdt = grvLopTinChiTH_List.DataSource

        Dim mThongbao As String = ""
        Dim mRet As Integer = 0
        Dim mId_sk, mCa_hoc, mThu, mTu_tiet, mDen_tiet, mId_cb, mId_co_huu As Integer
        Dim mTu_ngay, mDen_ngay As Date
        Dim isHocPhanTC As Boolean = False

        With grvLopTinChiTH_List
            If .FocusedRowHandle < 0 Then Exit Sub
            ' Edits in the first three visible columns never trigger the check or the save.
            If .FocusedColumn.VisibleIndex < 3 Then Exit Sub

            Dim mSelect As Integer = .GetDataSourceRowIndex(.FocusedRowHandle)
            ' The focused row handle is mapped to its DataView position, so sorting or grouping
            ' the grid does not change which row is read.
            mId_sk = mdt(mSelect).Item("idx_sk")

            ' A blank CaID is sent as -1. Blank Thu, Tu_tiet and Den_tiet values below are handled
            ' the same way.
            If mdt(mSelect).Item("CaID").ToString <> "" Then
                mCa_hoc = mdt(mSelect).Item("CaID")
            Else
                mCa_hoc = -1
            End If
            If mdt(mSelect).Item("Thu").ToString <> "" Then
                ' Thu is shifted down by 2 before it is sent, so a stored 2 becomes 0 and a stored
                ' 7 becomes 5.
                mThu = mdt(mSelect).Item("Thu") - 2
            Else
                mThu = -1
            End If

            If mdt(mSelect).Item("Tu_tiet").ToString <> "" Then
                ' Periods become zero-based. For example, Tu_tiet 3 and Den_tiet 5 are sent as 2
                ' and 4.
                mTu_tiet = mdt(mSelect).Item("Tu_tiet") - 1
            Else
                mTu_tiet = -1
            End If

            If mdt(mSelect).Item("Den_tiet").ToString <> "" Then
                mDen_tiet = mdt(mSelect).Item("Den_tiet") - 1
            Else
                mDen_tiet = -1
            End If

            'xem giảng viên có bị rỗng?
            If mEmpty_ph Then
                ' When the ID_phong cell was blank as editing began, 0 is sent in place of a room
                ' id.
                mId_co_huu = 0
                isHocPhanTC = True
            Else
                mId_co_huu = mdt(mSelect).Item("ID_phong")
            End If


            If mEmpty_cb Then
                mId_cb = 0
                isHocPhanTC = True
            Else
                mId_cb = mdt(mSelect).Item("ID_cb")
            End If

            ' Both flags are cleared here, so the next edit starts from a fresh dirty-state
            ' reading.
            mEmpty_ph = False
            mEmpty_cb = False


            If mdt(mSelect).Item("Tu_ngay").ToString <> "" Then
                mTu_ngay = mdt(mSelect).Item("Tu_ngay")
            End If

            If mdt(mSelect).Item("Den_ngay").ToString <> "" Then
                mDen_ngay = mdt(mSelect).Item("Den_ngay")

            End If

            ' A non-empty mThongbao after this call marks a clash. The return value then decides
            ' which id is dropped.
            mRet = plan.KiemTraTKB(mId_sk, mCa_hoc, mThu, mTu_tiet, mDen_tiet, mId_co_huu, mId_cb, mThongbao)

            If mThongbao <> "" Then
                Thongbao(mThongbao, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ' Return 1 saves with room id 0 and return 2 saves with ID_cb 0. Any other return
                ' with a message shows the message and saves the values unchanged. For example,
                ' mRet = 2 with mId_cb = 15 saves 0.
                If mRet = 1 Then
                    mId_co_huu = 0
                End If
                If mRet = 2 Then
                    mId_cb = 0
                End If
                isHocPhanTC = True
                plan.UpdateTKB(mId_sk, mCa_hoc, mThu, mTu_tiet, mDen_tiet, mId_co_huu, mId_cb)
            Else
                plan.UpdateTKB(mId_sk, mCa_hoc, mThu, mTu_tiet, mDen_tiet, mId_co_huu, mId_cb)
            End If

            If isHocPhanTC Then

            End If

        End With

    End Sub
    ''' <summary>
    ''' Same flag logic as the lecture-grid handler, on the same visible columns 9 and 10. Both
    ''' write the same shared flags.
    ''' </summary>
    Private Sub grdViewNhom_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Loader Then Exit Sub

        With grvLopTinChiTH_List
            If .FocusedColumn.VisibleIndex = 9 Then
                If mEmpty_ph Then
                    Exit Sub
                Else
                    If grvLopTinChiTH_List.GetFocusedDataRow.Item("ID_phong").ToString = "" Then
                        mEmpty_ph = True
                    Else
                        mEmpty_ph = False
                    End If

                End If
            End If

            If .FocusedColumn.VisibleIndex = 10 Then
                If mEmpty_cb Then
                    Exit Sub
                Else
                    If grvLopTinChiTH_List.GetFocusedDataRow.Item("ID_cb").ToString = "" Then
                        mEmpty_cb = True
                    Else
                        mEmpty_cb = False
                    End If

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the timetable viewer over the course view for the open term.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If mKy_dang_ky > 0 Then
            Dim mdt As DataView
            mdt = grvHocPhanTC.DataSource

            ' Clearing RowFilter gives the viewer every course row, not just the filtered subset.
            ' The cleared filter stays on the grid's view after the dialog closes.
            mdt.RowFilter = ""
            Dim frm As New lorlaVia_XemThoiKhoaBieuLopTinChi(plan, mdt, "")

            frm.StartPosition = FormStartPosition.CenterScreen
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If

    End Sub


    ''' <summary>
    ''' Same viewer as Button1_Click, but the course view is passed with its current filter still
    ''' applied.
    ''' </summary>
    Private Sub cmdViewTungKhoa_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKy_dang_ky > 0 Then
            Dim mdt As DataView
            mdt = grvHocPhanTC.DataSource
            Dim frm As New lorlaVia_XemThoiKhoaBieuLopTinChi(plan, mdt, "")

            frm.StartPosition = FormStartPosition.CenterScreen
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If

    End Sub

    ''' <summary>
    ''' Adds a new group under the focused course and focused lecture class, then reloads the data.
    ''' Any exception shows only the generic failure message.
    ''' </summary>
    Private Sub cmdAddTH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim mdtLT As DataView
            mdtLT = grvLopTinChiLT_List.DataSource

            Dim mdt As DataView
            mdt = grvHocPhanTC.DataSource

            Dim mID_lop As Integer

            ' With no lecture class focused, nothing is created.
            If grvLopTinChiLT_List.FocusedRowHandle < 0 Then Exit Sub

            Dim mdt_TH As DataView
            mdt_TH = grvLopTinChiTH_List.DataSource

            Dim obj As New ESSLopTinChi
            obj.ID_mon_tc = grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc")
            obj.ID_lop_lt = grvLopTinChiLT_List.GetFocusedDataRow.Item("ID_lop_tc")
            ' The new group number follows the groups now in the view. For example, three listed
            ' groups give STT_lop 4.
            obj.STT_lop = mdt_TH.Count + 1
            obj.So_sv_min = 0
            obj.So_sv_max = 0
            ' Dates come from the term-level object. Capacities and weekly periods start at 0, and
            ' Ca_hoc starts at -1, the same value the cell handler uses for a blank CaID.
            obj.Tu_ngay = clsMonTC.Tu_ngay
            obj.Den_ngay = clsMonTC.Den_ngay
            obj.Ca_hoc = -1
            obj.So_tiet_tuan = 0
            mID_lop = clsMonTC.ThemMoi_ESSLopTinChi(obj)

            Thongbao("Thêm mới lớp tín chỉ TH,BT,TN thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            HienThi_ESSData_MonTinChi()

        Catch ex As Exception
            Thongbao("Thêm mới lớp tín chỉ TH,BT,TN không thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every group whose Chon column is 1. One confirmation is asked before the first
    ''' deletion, and declining exits before anything is deleted.
    ''' </summary>
    Private Sub cmdDeleteTH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If mKy_dang_ky > 0 Then
                Dim i As Integer = 0

                Dim mdt As DataView
                mdt = grvLopTinChiTH_List.DataSource
                ' An empty group view shows no message at all.
                If mdt.Count > 0 Then
                    For count As Integer = 0 To mdt.Count - 1
                        If mdt(count)("Chon") = 1 Then
                            If i = 0 Then
                                If Thongbao("Bạn có muốn xoá danh sách lớp tín chỉ TH,BT,TN đã chọn không ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
                                    Exit Sub
                                End If

                            End If
                            Dim mID_lop_tc As Integer = mdt(count)("ID_lop_tc")
                            ' Each deletion is separate. If one throws, the earlier deletions
                            ' stay, the exception text is shown and the grid is not reloaded.
                            clsMonTC.Xoa_ESSLopTinChi(mID_lop_tc)
                            i = i + 1
                        End If
                    Next

                    If i > 0 Then
                        Thongbao("Xoá thành công nhóm lớp tín chỉ TH,BT,TN!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        Call HienThi_ESSData_MonTinChi()
                    Else
                        Thongbao("Bạn hãy chọn nhóm lớp tín chỉ TH,BT,TN !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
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
    ''' Opens the class editor for the focused course, passing the groups' table and the focused row
    ''' handle. Data is reloaded after the dialog closes, whatever was done in it.
    ''' </summary>
    Private Sub cmdEditTH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            Dim mdt As DataView
            mdt = grvHocPhanTC.DataSource

            ' The editor opens only when both the course view and the group view have rows.
            If mdt.Count > 0 Then

                Dim mdtTH As DataView
                mdtTH = grvLopTinChiTH_List.DataSource

                If mdtTH.Count > 0 Then

                    Dim frm As New lorlaVia_LopHocPhanTinChi_ThemLop

                    frm.ShowDialog(0, clsMonTC, grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc"), mdtTH.Table, grvLopTinChiTH_List.FocusedRowHandle, True)
                    HienThi_ESSData_MonTinChi()
                End If
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detailed timetable for the open term, passing only the term id.
    ''' </summary>
    Private Sub cmdTKBChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If mKy_dang_ky > 0 Then
                Dim frm As New lorlaVia_XemThoiKhoaBieu(mKy_dang_ky)

                frm.StartPosition = FormStartPosition.CenterScreen
                frm.WindowState = FormWindowState.Maximized
                frm.ShowDialog()
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Locks every course whose Chon column is True, counting them in mResult.
    ''' </summary>
    Private Sub cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLock.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim mdt As DataView
                mdt = grvHocPhanTC.DataSource

                If mdt.Count > 0 Then
                    Dim mResult As Integer = 0

                    For i As Integer = 0 To mdt.Count - 1
                        Dim mID_mon_tc As Integer = mdt(i)("ID_mon_tc")

                        If mdt(i)("Chon") = True Then
                            clsMonTC.KhoaMo_MonTinChi(True, mID_mon_tc)
                            mResult = mResult + 1
                        End If
                    Next
                    If mResult > 0 Then
                        Thongbao("Trạng thái học phần tín chỉ được đã được khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        ' The term combo's selection handler is called directly to reload the
                        ' course list after locking.
                        cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                    Else

                        Thongbao("Hãy chọn học phần tín chỉ để khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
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
    ''' Mirror of cmdLock_Click, passing False to KhoaMo_MonTinChi so that the checked courses are
    ''' unlocked.
    ''' </summary>
    Private Sub cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnLock.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim mdt As DataView
                mdt = grvHocPhanTC.DataSource

                If mdt.Count > 0 Then
                    Dim mResult As Integer = 0

                    For i As Integer = 0 To mdt.Count - 1
                        Dim mID_mon_tc As Integer = mdt(i)("ID_mon_tc")
                        If mdt(i)("Chon") = True Then
                            clsMonTC.KhoaMo_MonTinChi(False, mID_mon_tc)
                            mResult = mResult + 1
                        End If
                    Next
                    If mResult > 0 Then
                        Thongbao("Trạng thái học phần tín chỉ được đã được mở khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                    Else

                        Thongbao("Hãy chọn học phần tín chỉ để mở khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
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
    ''' When the focused course changes, this loads the course's lecture classes, refreshes the grid
    ''' captions and rebuilds the shared lecturer list that both grids' lookups use.
    ''' </summary>
    Private Sub grvHocPhanTC_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs)
        Try
            If Not Loader Then Exit Sub
            Dim mdt As DataView
            mdt = grvHocPhanTC.DataSource

            ' With no focused course, only the lecture grid is cleared. The group grid keeps its
            ' current rows.
            If grvHocPhanTC.FocusedRowHandle < 0 Then
                grcLopTinChiLT_List.DataSource = Nothing
                Exit Sub
            End If

            Dim mID_mon_tc As Integer = 0

            Dim mdtLT As DataTable
            Dim mID_mon As Integer = 0
            Dim mID_he As Integer = 0
            Dim mID_khoa As Integer = 0
            mID_mon_tc = grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc")
            mID_mon = grvHocPhanTC.GetFocusedDataRow.Item("ID_mon")
            sTen_mon = grvHocPhanTC.GetFocusedDataRow.Item("Ten_mon")

            grvLopTinChiLT_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ LÝ THUYẾT CỦA HỌC PHẦN: " + sTen_mon.ToUpper()
            grvLopTinChiTH_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ THỰC HÀNH/THẢO LUẬN/BÀI TẬP CỦA HỌC PHẦN: " + sTen_mon.ToUpper()

            Dim clsMon As New MonHoc_Bussines
            ' ID_bm of the course's subject is stored in mID_he and passed as the second filter
            ' for the lecturer list.
            mID_he = clsMon.GetMonHoc(mID_mon).ID_bm
            ' If the faculty combo's value is not positive, mID_khoa stays 0 when it is passed to
            ' the lecturer query.
            If cmbID_khoa.SelectedValue > 0 Then
                mID_khoa = cmbID_khoa.SelectedValue
            End If
            ' dtGiangVien is also bound by the lecture-class handler, so groups show the lecturers
            ' loaded for the last course selected.
            dtGiangVien = clsGangVien.HienThi_ESSGiangVien_list(mID_khoa, mID_he)
            mdtLT = plan.DanhSachLopTinChi(mID_mon_tc)


            grcLopTinChiLT_List.DataSource = mdtLT.DefaultView
            lueCaID.DataSource = dtCaHoc.DefaultView
            luePhongHoc.DataSource = dtPhongHoc.DefaultView
            lueGiaoVien.DataSource = dtGiangVien.DefaultView


            ' A locked course locks the lecture-class data. No unlocking call is made here when
            ' the course is not locked.
            If grvHocPhanTC.GetFocusedDataRow.Item("Locked") = True Then
                KhoaDuLieu_LopLT(True)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' When the focused lecture class changes, this loads its groups and binds the group lookups to
    ''' the shared shift, room and lecturer tables.
    ''' </summary>
    Private Sub grvLopTinChiLT_DanhSach_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs)
        Try
            If Not Loader Then Exit Sub
            Dim mdt As DataView
            mdt = grvLopTinChiLT_List.DataSource

            If grvLopTinChiLT_List.FocusedRowHandle < 0 Then
                grcLopTinChiTH_List.DataSource = Nothing
                Exit Sub
            End If

            Dim mdtTH As DataTable
            Dim mID_lop_tc As Integer = grvLopTinChiLT_List.GetFocusedDataRow.Item("ID_lop_tc")

            mdtTH = plan.DanhSachNhomTinChi(mID_lop_tc)

            grcLopTinChiTH_List.DataSource = mdtTH.DefaultView
            lueCaHocTH.DataSource = dtCaHoc.DefaultView
            lueGiaoVienTH.DataSource = dtGiangVien.DefaultView

            luePhongHocTH.DataSource = dtPhongHoc.DefaultView

            'phần quản lý nhóm thực hành
            If grvLopTinChiLT_List.GetFocusedDataRow.Item("Locked") = True Then
                ' A locked lecture class locks the group data as well.
                KhoaDuLieu_LopTH(True)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdAdd_Ky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd_Ky.Click
        Try
            ' With no term open, a fresh business object is created so the dialog gets its default
            ' values. Otherwise the open term's values fill the dialog.
            If mKy_dang_ky = 0 Then
                clsMonTC = New MonTinChi_Bussines

            End If
            Dim frm As New lorlaVia_TaoHocKyDangKy()
            frm.ShowDialog(clsMonTC.Dot, clsMonTC.Hoc_ky, clsMonTC.Nam_hoc, clsMonTC.Tu_ngay, clsMonTC.Den_ngay, clsMonTC.Ky_phu)

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a term and, on confirmation, rebuilds the screen for it.
    ''' </summary>
    Private Sub cmdOpen_ky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_ky.Click

        Dim frm As New lorlaVia_MoHocKyDangKy
        If cmbID_he.Text = "" Then
            ' An empty cmbID_he text passes 0. Otherwise the combo's selected value is passed.
            frm.ShowDialog(0)
        Else
            frm.ShowDialog(cmbID_he.SelectedValue)
        End If

        ' The dialog's Tag "1" marks a confirmed choice. The semester number is the combo index
        ' plus one, so index 0 gives 1.
        If frm.Tag = "1" Then
            mKy_dang_ky = frm.Ky_dang_ky
            mHoc_ky = frm.cmbHoc_ky.SelectedIndex + 1
            mNam_hoc = frm.cmbNam_hoc.Text
            ' Load_TKB must run first so that clsMonTC and plan belong to the new term before the
            ' course list is shown.
            Load_TKB()
            HienThi_ESSMon_Tin_chi()
        End If

    End Sub
    ''' <summary>
    ''' Creates clsMonTC and plan for mKy_dang_ky and binds the term's course list.
    ''' </summary>
    Private Sub Load_TKB()
        clsMonTC = New MonTinChi_Bussines(mKy_dang_ky)
        plan = New Scheduling_Bussines(mKy_dang_ky)
        Dim mdt As DataTable = clsMonTC.DanhSachMonTinChi
        grcHocPhanTC.DataSource = mdt.DefaultView
        grvHocPhanTC.RefreshData()
    End Sub
End Class
