' Edits the timetable of credit classes for the selected registration period through three linked
' grids: the course grid (grvHocPhanTC), its theory class sessions (grvLopTinChiLT_List) and the
' practice groups of the focused theory class (grvLopTinChiTH_List). Focusing a course loads its
' theory list and the staff lookup for its department, and focusing a theory row loads its groups
' into the second list. Cell edits are checked by plan.KiemTraTKB and then written back with
' plan.UpdateTKB. Most actions require mKy_dang_ky > 0, and grid handlers do nothing until Loader
' is True. The mEmpty_ph and mEmpty_cb flags carry "room/staff was empty" from CellValueChanging
' into the CellValueChanged handlers.
Imports DevExpress.XtraBars
Imports DevExpress.Utils

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid

Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.EnumNConst

Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the room to 0 for every row of the practice grid whose Chon column equals 1, not just
    ''' the focused row. A focused row is still required before anything runs. The reset rows are
    ''' then passed to btnSave_Click.
    ''' </summary>
    Private Sub cmdXoa_ESSPHTH_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSPHTH.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                If grvLopTinChiTH_List.FocusedRowHandle < 0 Then Exit Sub
                Dim dv As DataView = grvLopTinChiTH_List.DataSource
                Dim xoa As Integer = 0
                Dim i As Integer = 0
                If Not dv Is Nothing = True Or dv.Count > 0 Then
                    For i = 0 To dv.Count - 1
                        If dv(i)("Chon") = 1 Then
                            xoa = dv(i)("idx_sk")
                            plan.UpdateTKB_Phong(xoa, 0)

                        End If
                    Next
                End If
                btnSave_Click(sender, e)
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            End If


        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the staff member to 0 for every checked (Chon = 1) theory row. It then saves and
    ''' reloads the course data so the theory grid shows the cleared staff.
    ''' </summary>
    Private Sub cmdXoa_ESSGVLT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSGVLT.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                If grvLopTinChiLT_List.FocusedRowHandle < 0 Then Exit Sub
                Dim dv As DataView = grvLopTinChiLT_List.DataSource
                Dim xoa As Integer = 0
                Dim i As Integer = 0
                If Not dv Is Nothing = True Or dv.Count > 0 Then
                    For i = 0 To dv.Count - 1
                        If dv(i)("Chon") = 1 Then
                            xoa = dv(i)("idx_sk")
                            plan.UpdateTKB_CanBo(xoa, 0)

                        End If
                    Next
                End If
                btnSave_Click(sender, e)
                HienThi_ESSData_MonTinChi()
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same reset of staff to 0 as the theory version, applied to the checked rows of the practice
    ''' grid. It saves afterwards but does not reload the course data.
    ''' </summary>
    Private Sub cmdXoa_ESSGVTH_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSGVTH.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                If grvLopTinChiTH_List.FocusedRowHandle < 0 Then Exit Sub
                Dim dv As DataView = grvLopTinChiTH_List.DataSource
                Dim xoa As Integer = 0
                Dim i As Integer = 0
                If Not dv Is Nothing = True Or dv.Count > 0 Then
                    For i = 0 To dv.Count - 1
                        If dv(i)("Chon") = 1 Then
                            xoa = dv(i)("idx_sk")
                            plan.UpdateTKB_CanBo(xoa, 0)

                        End If
                    Next
                End If
                btnSave_Click(sender, e)
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            End If


        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Adds an empty session to the focused theory class. The shift, weekday and period are -1 and
    ''' the room and staff are 0, so it appears unscheduled until its cells are edited.
    ''' </summary>
    Private Sub cmdAdd_LTC_Ca_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_LTC_Ca.ItemClick
        Try
            ''''HOC phan tin chi 
            Dim dvHPTC As DataView

            dvHPTC = grvHocPhanTC.DataSource

            If grvHocPhanTC.FocusedRowHandle < 0 Then Exit Sub

            Dim dvSK As DataView

            dvSK = grvLopTinChiLT_List.DataSource
            If grvLopTinChiLT_List.FocusedRowHandle < 0 Then
                Thongbao("Bạn hãy chọn lớp tín chỉ muốn thêm ca !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim addnew As New ESSSu_kien
            With addnew
                .ID_lop_tc = grvLopTinChiLT_List.GetFocusedDataRow()("ID_lop_tc")
                .ID_phong = 0
                .ID_cb = 0
                .Ca_hoc = -1
                .Thu = -1
                .Tiet = -1
                .So_tiet = 0
                .Loai_tiet = 0
                .Da_xep_lich = True
            End With
            ' On any exception the fixed failure message is shown instead of ex.Message, so the
            ' cause is not displayed.
            plan.SuKiensTinChi_InsertDB(addnew)
            Thongbao("Thêm mới ca lớp tín chỉ thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            ' Reload so the new row appears in the theory grid.
            HienThi_ESSData_MonTinChi()
        Catch ex As Exception
            Thongbao("Thêm mới lớp tín chỉ không thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the registration-scope dialog modally. The dialog only opens while a registration
    ''' period is selected.
    ''' </summary>
    Private Sub cmdAsign_HPTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAsign_HPTC.ItemClick
        If mKy_dang_ky > 0 Then
            Dim nitfrm As New CalviNo.lorlaVia_PhamViDangKyHocPhan
            nitfrm.ShowDialog()
        Else
            Thongbao("Bạn phải mở kỳ đăng ký ", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    ''' <summary>
    ''' Writes the edited class symbol and coefficient of every course row back, skipping rows whose
    ''' symbol KiemTra_MonTinChi_TenUpdate reports as taken for this period. An empty course grid
    ''' does nothing and shows no message.
    ''' </summary>
    Private Sub cmdSave_HPTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave_HPTC.Click
        Try
            If mKy_dang_ky > 0 Then
                Dim dvHPTC As DataView
                dvHPTC = grvHocPhanTC.DataSource
                If dvHPTC.Count > 0 Then
                    Dim ts_nhom As String = ""
                    For i As Integer = 0 To dvHPTC.Count - 1

                        Dim id_mon_tc As Integer = dvHPTC(i)("ID_mon_tc")
                        If Not clsMonTC.KiemTra_MonTinChi_TenUpdate(id_mon_tc, mKy_dang_ky, dvHPTC(i)("Ky_hieu_lop_tc")) Then
                            Dim Nitem As New ESSMonTinChi
                            Nitem.Ky_hieu_lop_tc = dvHPTC(i)("Ky_hieu_lop_tc")
                            Nitem.He_so = dvHPTC(i)("He_so")
                            clsMonTC.CapNhat_ESSMonTinChi(Nitem, id_mon_tc)
                        Else
                            ' Skipped symbols are collected with a leading dash. For example, rows
                            ' "A" and "B" give "-A-B" in the warning.
                            ts_nhom += "-" & dvHPTC(i)("Ky_hieu_lop_tc")
                        End If
                    Next
                    If ts_nhom.Length > 0 Then
                        Thongbao("Trùng tên học phần tín chỉ của các lớp có tên : " & ts_nhom & ", hãy nhập một Lớp sinh hoạt khác !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                    ' The success message is shown even when some rows were skipped, after the
                    ' duplicate warning.
                    Thongbao("Cập nhật thành công thông tin học phần tín chỉ !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                    ' Re-runs the period selection handler to reload the grids from the saved
                    ' data.
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)

                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)

            End If

        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates and saves a theory session after one of its cells changes. Changes in the first
    ''' two visible columns are ignored.
    ''' </summary>
    Private Sub grvLopTinChiLT_DanhSach_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grvLopTinChiLT_List.CellValueChanged

        If Not Loader Then Exit Sub
        Dim dv As DataView = grcLopTinChiLT_List.DataSource

        Dim mess As String = ""
        Dim r As Integer = 0

        Dim Thu As Integer
        Dim CaID As Integer
        Dim Tu_tiet As Integer
        Dim Den_tiet As Integer

        Dim Tu_ngay As Date
        Dim Den_ngay As Date

        Dim row As Integer

        Dim id_phong As Integer
        Dim id_cb As Integer

        Dim idx_sk As Integer

        Dim Thay_doi As Boolean = False


        If e.Column.VisibleIndex >= 2 And grvLopTinChiLT_List.FocusedRowHandle >= 0 Then
            ' The row handle is mapped to a DataView index because the grid's handle order can
            ' differ from the view's when sorted or grouped.
            row = grvLopTinChiLT_List.GetDataSourceRowIndex(grvLopTinChiLT_List.FocusedRowHandle)

            idx_sk = dv(row)("idx_sk")

            If dv(row)("CaID").ToString <> "" Then
                CaID = dv(row)("CaID")
            Else
                CaID = -1
            End If

            ' Grid values are shifted before the check: Thu 5 becomes 3 and Tu_tiet 4 becomes 3.
            ' Empty cells become -1.
            If dv(row)("Thu").ToString <> "" Then
                Thu = dv(row)("Thu") - 2
            Else
                Thu = -1
            End If


            If dv(row)("Tu_tiet").ToString <> "" Then
                Tu_tiet = dv(row)("Tu_tiet") - 1
            Else
                Tu_tiet = -1
            End If
            If dv(row)("Den_tiet").ToString <> "" Then
                Den_tiet = dv(row)("Den_tiet") - 1
            Else
                Den_tiet = -1
            End If

            ' If CellValueChanging saw the room cell empty, room 0 is used instead of the grid
            ' value. The refresh is also forced.
            If mEmpty_ph Then
                id_phong = 0
                Thay_doi = True
            Else
                id_phong = dv(row)("ID_phong")
            End If

            If mEmpty_cb Then
                id_cb = 0
                Thay_doi = True
            Else
                id_cb = dv(row)("ID_cb")
            End If

            ' The flags are cleared after one use. They are shared with the practice-grid handler,
            ' which also reads and clears them.
            mEmpty_ph = False
            mEmpty_cb = False

            If dv(row)("Tu_ngay").ToString <> "" Then
                Tu_ngay = dv(row)("Tu_ngay")
            End If
            If dv(row)("Den_ngay").ToString <> "" Then
                Den_ngay = dv(row)("Den_ngay")
            End If

            ' KiemTraTKB returns a code and a message. Code 1 drops the room and code 2 drops the
            ' staff member. In both branches UpdateTKB still saves the session with the adjusted
            ' values.
            r = plan.KiemTraTKB(idx_sk, CaID, Thu, Tu_tiet, Den_tiet, id_phong, id_cb, mess)
            If mess <> "" Then
                Thongbao(mess, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                If r = 1 Then id_phong = 0
                If r = 2 Then id_cb = 0
                Thay_doi = True
                plan.UpdateTKB(idx_sk, CaID, Thu, Tu_tiet, Den_tiet, id_phong, id_cb)
            Else
                plan.UpdateTKB(idx_sk, CaID, Thu, Tu_tiet, Den_tiet, id_phong, id_cb)
            End If

            ' When a value was dropped or replaced, the course selection handler is re-run so the
            ' grids reload.
            If Thay_doi Then
                grvHocPhanTC_SelectionChanged(sender, Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the theory handler for practice groups, using the same shift rules (Thu - 2, periods
    ''' - 1, empty -&gt; -1). The columns before visible index 3 are ignored. Unlike the theory
    ''' version, it never triggers a reload even when Thay_doi is set.
    ''' </summary>
    Private Sub grvLopTinChiTH_DanhSach_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grvLopTinChiTH_List.CellValueChanged

        If Not Loader Then Exit Sub
        Dim dv As DataView = grvLopTinChiTH_List.DataSource

        Dim mess As String = ""
        Dim r As Integer = 0

        Dim Thu As Integer
        Dim CaID As Integer
        Dim Tu_tiet As Integer
        Dim Den_tiet As Integer

        Dim Tu_ngay As Date
        Dim Den_ngay As Date


        Dim id_phong As Integer
        Dim id_cb As Integer

        Dim idx_sk As Integer
        Dim row As Integer = 0

        Dim Thay_doi As Boolean = False

        If grvLopTinChiTH_List.FocusedRowHandle >= 0 Then
            ' The column test uses FocusedColumn, not e.Column, so it depends on which cell holds
            ' focus when the change is raised.
            If grvLopTinChiTH_List.FocusedColumn.VisibleIndex < 3 Then Exit Sub

            row = grvLopTinChiTH_List.GetDataSourceRowIndex(grvLopTinChiTH_List.FocusedRowHandle)

            idx_sk = dv(row)("idx_sk")

            If dv(row)("CaID").ToString <> "" Then
                CaID = dv(row)("CaID")
            Else
                CaID = -1
            End If

            If dv(row)("Thu").ToString <> "" Then
                Thu = dv(row)("Thu") - 2
            Else
                Thu = -1
            End If


            If dv(row)("Tu_tiet").ToString <> "" Then
                Tu_tiet = dv(row)("Tu_tiet") - 1
            Else
                Tu_tiet = -1
            End If
            If dv(row)("Den_tiet").ToString <> "" Then
                Den_tiet = dv(row)("Den_tiet") - 1
            Else
                Den_tiet = -1
            End If

            If mEmpty_ph Then
                id_phong = 0
                Thay_doi = True
            Else
                id_phong = dv(row)("ID_phong")
            End If

            If mEmpty_cb Then
                id_cb = 0
                Thay_doi = True
            Else
                id_cb = dv(row)("ID_cb")
            End If

            mEmpty_ph = False
            mEmpty_cb = False

            If dv(row)("Tu_ngay").ToString <> "" Then
                Tu_ngay = dv(row)("Tu_ngay")
            End If
            If dv(row)("Den_ngay").ToString <> "" Then
                Den_ngay = dv(row)("Den_ngay")
            End If

            ' The check and save are the same as for theory rows. A conflicting room (r = 1) or
            ' staff member (r = 2) is saved as 0.
            r = plan.KiemTraTKB(idx_sk, CaID, Thu, Tu_tiet, Den_tiet, id_phong, id_cb, mess)
            If mess <> "" Then
                Thongbao(mess, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                If r = 1 Then id_phong = 0
                If r = 2 Then id_cb = 0
                Thay_doi = True
                plan.UpdateTKB(idx_sk, CaID, Thu, Tu_tiet, Den_tiet, id_phong, id_cb)
            Else
                plan.UpdateTKB(idx_sk, CaID, Thu, Tu_tiet, Den_tiet, id_phong, id_cb)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads the practice groups of the focused theory class into the second list and binds its
    ''' lookup columns. With no focused row, the practice grid is emptied.
    ''' </summary>
    Private Sub grvLopTinChiLT_DanhSach_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvLopTinChiLT_List.FocusedRowChanged
        Try
            If Not Loader Then Exit Sub
            Dim dv As DataView

            dv = grvLopTinChiLT_List.DataSource

            Dim dtNhom_ID As DataTable

            If grvLopTinChiLT_List.FocusedRowHandle < 0 Then
                grcLopTinChiTH_List.DataSource = Nothing
                Exit Sub
            End If

            dtNhom_ID = plan.DanhSachNhomTinChi(grvLopTinChiLT_List.GetFocusedDataRow()("ID_lop_tc"))

            grcLopTinChiTH_List.DataSource = dtNhom_ID.DefaultView
            grvLopTinChiTH_List.RefreshData()

            ' Lookups share the tables held on the form. dtGiangVien is the staff list filtered by
            ' the focused course's department in grvHocPhanTC_FocusedRowChanged.
            lueCaHocTH.DataSource = dtCaHoc.DefaultView
            lueGiaoVienTH.DataSource = dtGiangVien.DefaultView
            luePhongHocTH.DataSource = dtPhongHoc.DefaultView


            ' A locked course makes the practice grid read-only via KhoaDuLieu_LopTH. Nothing here
            ' unlocks it when the course is not locked.
            If grvHocPhanTC.GetFocusedDataRow()("Locked") = True Then
                KhoaDuLieu_LopTH(True)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the theory classes of the focused course and sets both grid captions to the course
    ''' name in upper case. It also loads the staff lookup for the course's department and the
    ''' faculty chosen in cmbID_khoa. A faculty value of 0 or less in the combo leaves ID_khoa at 0.
    ''' </summary>
    Private Sub grvHocPhanTC_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvHocPhanTC.FocusedRowChanged
        Try
            If Not Loader Then Exit Sub
            Dim dv As DataView

            ' With no focused course, the theory grid and captions are reset. The practice grid's
            ' data source is left as it is.
            If grvHocPhanTC.FocusedRowHandle < 0 Then
                grcLopTinChiLT_List.DataSource = Nothing
                grvLopTinChiLT_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ"
                grvLopTinChiTH_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ THỰC HÀNH/THẢO LUẬN/BÀI TẬP "

                Exit Sub
            End If


            Dim id_mon_tc As Integer = 0
            Dim ID_mon As Integer = 0
            Dim ID_khoa As Integer = 0
            Dim ID_bo_mon As Integer = 0

            id_mon_tc = grvHocPhanTC.GetFocusedDataRow()("ID_mon_tc")
            ID_mon = grvHocPhanTC.GetFocusedDataRow()("ID_mon")
            sTen_mon = grvHocPhanTC.GetFocusedDataRow()("Ten_mon")

            dv = grvHocPhanTC.DataSource
            grvLopTinChiLT_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ LÝ THUYẾT CỦA HỌC PHẦN: " & sTen_mon.ToUpper
            grvLopTinChiTH_List.ViewCaption = "DANH SÁCH LỚP TÍN CHỈ THỰC HÀNH/THẢO LUẬN/BÀI TẬP CỦA HỌC PHẦN: " & sTen_mon.ToUpper

            Dim clsMonHoc As New MonHoc_Bussines

            ' The department comes from the subject record of the focused row, so the staff lookup
            ' changes with each course.
            ID_bo_mon = clsMonHoc.GetMonHoc(ID_mon).ID_bm
            If cmbID_khoa.SelectedValue > 0 Then
                ID_khoa = cmbID_khoa.SelectedValue

            End If
            dtGiangVien = clsGangVien.HienThi_ESSGiangVien_list(ID_khoa, ID_bo_mon)

            Dim DsNhom_ID As DataTable
            DsNhom_ID = plan.DanhSachLopTinChi(id_mon_tc)

            grcLopTinChiLT_List.DataSource = DsNhom_ID.DefaultView
            grvLopTinChiLT_List.RefreshData()

            lueCaID.DataSource = dtCaHoc.DefaultView
            luePhongHoc.DataSource = dtPhongHoc.DefaultView
            lueGiaoVien.DataSource = dtGiangVien.DefaultView
            ' Locked courses make the theory grid read-only via KhoaDuLieu_LopLT.
            If grvHocPhanTC.GetFocusedDataRow()("Locked") = True Then
                KhoaDuLieu_LopLT(True)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Records whether the room (visible column 8) or staff (visible column 9) cell was empty
    ''' before the edit. CellValueChanged then treats the new value as replacing an empty one.
    ''' </summary>
    Private Sub grvLopTinChiLT_DanhSach_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grvLopTinChiLT_List.CellValueChanging
        If Loader = False Then Exit Sub
        If grvLopTinChiLT_List.FocusedColumn.VisibleIndex = 8 Then
            ' Once set, the flag is kept through further changing events until CellValueChanged
            ' clears it.
            If mEmpty_ph Then Exit Sub

            If grvLopTinChiLT_List.GetFocusedDataRow()("ID_phong").ToString = "" Then
                mEmpty_ph = True
            Else
                mEmpty_ph = False
            End If
        End If

        If grvLopTinChiLT_List.FocusedColumn.VisibleIndex = 9 Then
            If mEmpty_cb Then Exit Sub

            If grvLopTinChiLT_List.GetFocusedDataRow()("ID_cb").ToString = "" Then
                mEmpty_cb = True
            Else
                mEmpty_cb = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sends the current period to CapNhatChoTrong_LopTinCHi. No mKy_dang_ky &gt; 0 check comes
    ''' first here, unlike the period-dependent actions above.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Try
            Dim clsDM As New DanhMuc_Bussines

            clsDM.CapNhatChoTrong_LopTinCHi(mKy_dang_ky)

        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the current period to Xoa_HP_TienQuyet. No period check comes first, and no success
    ''' message is shown.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Try

            Dim clsDM As New DanhMuc_Bussines

            clsDM.Xoa_HP_TienQuyet(mKy_dang_ky)

        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the focused theory session, identified by both its idx_sk and ID. It then reloads
    ''' the course data, and any exception shows the fixed failure text.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim dvHPTC As DataView

            dvHPTC = grvHocPhanTC.DataSource

            If grvHocPhanTC.FocusedRowHandle < 0 Then Exit Sub

            Dim dvSK As DataView

            dvSK = grvLopTinChiLT_List.DataSource
            If grvLopTinChiLT_List.FocusedRowHandle < 0 Then
                Thongbao("Bạn hãy chọn lớp tín chỉ !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim idx_sk As Integer = grvLopTinChiLT_List.GetFocusedDataRow()("idx_sk")
            plan.SuKiensTinChi_Remove(idx_sk, grvLopTinChiLT_List.GetFocusedDataRow()("ID"))

            Thongbao("Xóa cặp tiết lớp tín chỉ thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)

            HienThi_ESSData_MonTinChi()

        Catch ex As Exception
            Thongbao("Xóa cặp tiết lớp tín chỉ không thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
