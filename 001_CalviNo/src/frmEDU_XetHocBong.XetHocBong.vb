' Form logic that builds, shows and edits a per-allocation list of students for the chosen
' semester and year. Fill_Combo loads the filter combos. Changing the system, fund, year or
' semester rebuilds cmbID_phan_bo from mQuy_hb. Selecting an allocation loads dsID_lop and the
' four student lists, then binds one of them to grdView. Xet_HB reads that dsID_lop, so it needs
' that selection to have run first. For each class it gathers discipline, conduct and grade data,
' ranks the students, saves the rows, then reloads the lists; cmdXoa removes one saved student and
' adjusts the totals on screen.
Imports ESS.Utility
Imports ESS.Data.Core
Imports ESS.Data
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.Utility.Object
Imports CalviNo.clsInitDal
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports CalviNo.CXuLy_imports
Imports CalviNo.XtraFrom_Report

Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

#Region "Xet học bổng với 1 phân bổ"
    ''' <summary>
    ''' Both optional ByRef arguments let a caller run several allocations in turn. dsPhan_bo
    ''' collects the names of allocations with no class fund rows, each followed by "; ". So_luong
    ''' is incremented only when the whole run reaches its end without an early exit or exception.
    ''' </summary>
    Private Sub Xet_HB(ByVal sender As System.Object, ByVal e As System.EventArgs, Optional ByRef dsPhan_bo As String = "", Optional ByRef So_luong As Integer = 0)
        ' The progress form is created before Try so that Finally can close it on every exit path,
        ' including the early exits that happen before it is shown.
        Dim pgForm As New lorlaVia_ProgressMarBar
        Try
            If CheckInputData() = False Then Exit Sub
            Dim objDM_bus As New DanhMuc_Bussines
            Dim tbQuy_hb_PhanBo_Lop As New DataTable
            Dim dbSotienQuy_HocBong As Double

            '-------------------------------------------------------------------------------------------------
            ''Các lớp chưa có quỹ phân bổ-> bỏ qua.
            tbQuy_hb_PhanBo_Lop = objDM_bus.DanhMuc_Load("SELECT * FROM STU_QuyHocBongPhanBoLop B" +
                                                         " INNER JOIN STU_QuyHocBongPhanBo C ON C.ID_phan_bo = B.ID_phan_bo" +
                                                         " WHERE B.ID_phan_bo = " + CInt(cmbID_phan_bo.SelectedValue).ToString())
            dbSotienQuy_HocBong = 0
            ' The query above joins the class rows to their allocation for the selected
            ' ID_phan_bo. CInt turns the selected value into a number before it is put into the
            ' SQL text. If there are no rows, the allocation name is recorded in dsPhan_bo and the
            ' run stops before the progress dialog opens.
            If tbQuy_hb_PhanBo_Lop.Rows.Count = 0 Then
                Thongbao("Lớp chưa có thông tin trong quỹ học bổng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                dsPhan_bo &= cmbID_phan_bo.Text & "; "
                Exit Sub
            End If
            ' Only the first joined row's So_tien is taken as the fund amount, even when the
            ' allocation covers several classes.
            dbSotienQuy_HocBong = tbQuy_hb_PhanBo_Lop.Rows(0)("So_tien")

            pgForm.QText = "XIN VUI LÒNG ĐỢI ..."
            pgForm.ShowDialog("XIN VUI LÒNG ĐỢI ...", "TIẾN TRÌNH ĐANG THỰC HIỆN. HÃY VUI LÒNG ĐỢI...")

            ' This fills the form-level dtDSSV for all classes in dsID_lop. The loop below
            ' declares its own local dtDSSV per class, and that local table is what Diem_Bussines
            ' and DanhSachSV_XetHocBong receive.
            Dim objDSSV_bus As New DanhSachSinhVien_Bussines(dsID_lop, False)
            dtDSSV = objDSSV_bus.Danh_sach_sinh_vien_Dang_Hoc
            ' dsID_lop is a comma-separated list of class IDs. For example, "12,0,15" gives three
            ' entries; the loop processes 12 and 15 and skips the 0.
            Dim t() As String = dsID_lop.Split(",")

            ' This lookup uses the Text of both combos, while the per-class calls below pass
            ' cmbHoc_ky.SelectedValue for the semester.
            Dim obj_PhanLoaiHocBong_Bus As New PhanLoaiHocBong_Bussines(cmbHoc_ky.Text, cmbNam_hoc.Text)
            Dim dt_PhanLoaiHocBong As DataTable = obj_PhanLoaiHocBong_Bus.HienThi_PhanLoaiHocBong
            Dim dsHocBong_Bus As New DanhSachHocBong_Bussines

            'Xóa danh sách xét học bỗng
            dsHocBong_Bus.Xoa_ESSDanhSachHocBong(cmbID_phan_bo.SelectedValue)
            ' Earlier results for this allocation are deleted once, before any class is processed,
            ' so a rerun replaces the rows instead of adding to them. Rows already inserted for
            ' earlier classes stay saved if a later class throws.
            For k = 0 To t.Length - 1
                If t.GetValue(k) = 0 Then Continue For
                Dim tbDanhSachSV_XetHB As New DataTable

                ' Each class ID gets its own business objects. The discipline records and conduct
                ' totals are fetched for the selected semester and year and passed into the
                ' candidate list below.
                Dim objKyLuat_sv_Bus As New KyLuat_Bussines(t.GetValue(k).ToString)

                Dim dtKyLuat_ky As DataTable = objKyLuat_sv_Bus.HienThi_ESSKyLuat(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)

                Dim objRenLuyen_Bus As New DiemRenLuyen_Bussines(t.GetValue(k))
                Dim dtDiemRenLuyen_ky As DataTable = objRenLuyen_Bus.TongHop_DiemRenLuyenKy(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)

                ' objDssv_Bus and objDiem are form-level fields reassigned on every pass, so after
                ' the loop they refer to the last class processed.
                objDssv_Bus = New DanhSachSinhVien_Bussines(t.GetValue(k).ToString, False)
                Dim dtDSSV As DataTable = objDssv_Bus.Danh_sach_sinh_vien_Dang_Hoc

                objDiem = New Diem_Bussines("P1", 0, 0, "", t.GetValue(k), 0, dtDSSV, "") 'Lay danh sach sv dang hoc cua Lop

                ' The same radThang4.Checked flag goes to this call, to DanhSachSV_XetHocBong and
                ' to the ranking call, so every stage uses one setting.
                dtDiem = objDiem.TongHopDiemHocKy_XetHocBong_V2022(1, 2, 0, 0, cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, radThang4.Checked) 'Lay diem cua lop va cua sv trogn danh sach sv dang hoc
                Dim dbSlSV_Xet As Integer = 0
                Dim dsHocBong_lop_Bus As New DanhSachHocBong_Bussines(t.GetValue(k), cmbHoc_ky.Text, cmbNam_hoc.Text)
                ''Danh sach sinh vien xét học bỗng
                ''Xu ly xet hoc bong
                tbDanhSachSV_XetHB = dsHocBong_lop_Bus.DanhSachSV_XetHocBong(dtDSSV, dtDiem, dtKyLuat_ky, dtDiemRenLuyen_ky, cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, dbSlSV_Xet, radThang4.Checked, txtTBCHT4.Text.Trim(), txtSo_tin_chi_dat.Text.Trim())

                Dim objesshocbong As New ESSDanhSachHocBong
                Dim objdmbus As New DanhMuc_Bussines
                Dim strsql As String
                ' The allocation row is read again for each class to get So_xuat from its first
                ' row. If no row is found, Exit Sub keeps the classes already saved but skips the
                ' refresh and the So_luong increment.
                strsql = "SELECT * FROM STU_QuyHocBongPhanBo WHERE ID_phan_bo=" & CInt(cmbID_phan_bo.SelectedValue)
                Dim tborder As DataTable = objdmbus.LoadDanhMuc(strsql)
                If tborder.Rows.Count = 0 Then Exit Sub
                Dim rSoxuat As Integer = tborder.Rows(0)("So_xuat")

                'Sap xep danh sach xet hoc bong....xuat tien
                Dim tbDanhsachSV_Hocbong As DataTable
                ' The checkbox picks one of two ranking calls on the same candidate table and
                ' dt_PhanLoaiHocBong. XetHocBong_Xuat_HB is given the count rSoxuat, and
                ' XetHocBong_Tien_HB is given the fund amount dbSotienQuy_HocBong.
                If chkXet_Xuat_Tien.Checked Then
                    tbDanhsachSV_Hocbong = dsHocBong_lop_Bus.XetHocBong_Xuat_HB(cmbID_he.SelectedValue, tbDanhSachSV_XetHB, dt_PhanLoaiHocBong, rSoxuat, radThang4.Checked, 1)
                Else
                    tbDanhsachSV_Hocbong = dsHocBong_lop_Bus.XetHocBong_Tien_HB(cmbID_he.SelectedValue, tbDanhSachSV_XetHB, dt_PhanLoaiHocBong, dbSotienQuy_HocBong, radThang4.Checked, 1)
                End If

                ' One ESSDanhSachHocBong instance is reused for every row, and each property
                ' listed here is overwritten before it is inserted. A DBNull or blank cell has an
                ' empty ToString, so it becomes 0 or False; for example, a null TBCHT is saved as
                ' 0. ID_sv and ID_xep_loai_hb are copied without that check.
                For Each row As DataRow In tbDanhsachSV_Hocbong.Rows
                    objesshocbong.ID_sv = row("ID_sv")
                    objesshocbong.ID_phan_bo = cmbID_phan_bo.SelectedValue
                    objesshocbong.ID_xep_loai_hb = row("ID_xep_loai_hb")
                    objesshocbong.ID_xep_loai_HT = IIf(row("ID_xep_loai_HT").ToString = "", 0, row("ID_xep_loai_HT"))
                    objesshocbong.ID_xep_loai_RL = IIf(row("ID_xep_loai_RL").ToString = "", 0, row("ID_xep_loai_RL"))
                    objesshocbong.TBCHT = IIf(row("TBCHT").ToString = "", 0, row("TBCHT"))
                    objesshocbong.TBCHT10 = IIf(row("TBCHT10").ToString = "", 0, row("TBCHT10"))
                    objesshocbong.Diem_thuong = IIf(row("Diem_thuong").ToString = "", 0, row("Diem_thuong"))

                    objesshocbong.TBCHT_HB = IIf(row("TBCHT_HB").ToString = "", 0, row("TBCHT_HB"))
                    objesshocbong.TBCHT10_HB = IIf(row("TBCHT10_HB").ToString = "", 0, row("TBCHT10_HB"))

                    objesshocbong.HB_HT = IIf(row("HB_HT").ToString = "", 0, row("HB_HT"))
                    objesshocbong.HB_CS = IIf(row("HB_CS").ToString = "", 0, row("HB_CS"))
                    objesshocbong.Tong_diem_rl = IIf(row("Tong_diem_rl").ToString = "", 0, row("Tong_diem_rl"))
                    objesshocbong.Tong_so_tin_chi_dk = IIf(row("Tong_so_tin_chi_dk").ToString = "", 0, row("Tong_so_tin_chi_dk"))
                    objesshocbong.Dat_tien_do = IIf(row("Dat_tien_do").ToString = "", False, row("Dat_tien_do"))
                    objesshocbong.Dat_hb = IIf(row("Dat_hb").ToString = "", False, row("Dat_hb"))
                    objesshocbong.Khong_dat_mon_chung_chi = IIf(row("Khong_dat_mon_chung_chi").ToString = "", False, row("Khong_dat_mon_chung_chi"))
                    objesshocbong.So_mon_no = IIf(row("So_mon_no").ToString = "", 0, row("So_mon_no"))
                    objesshocbong.So_mon_duoi_C = IIf(row("So_mon_duoi_C").ToString = "", 0, row("So_mon_duoi_C"))
                    objesshocbong.So_tc_tichluy = IIf(row("So_tc_tichluy").ToString = "", 0, row("So_tc_tichluy"))

                    Call dsHocBong_lop_Bus.ThemMoi_ESSDanhSachHocBong(objesshocbong)
                Next
            Next
            ' The lists for the current allocation are reloaded so the grid shows the rows just
            ' saved.
            Call cmbID_phan_bo_SelectedIndexChanged(sender, e)
            So_luong = So_luong + 1
        Catch ex As Exception
            ' Any failure is only shown as a message. Finally then closes the progress form and
            ' restores the cursor.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            pgForm.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Private Sub cmdXet_HB_BoSung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) "
    Private Sub cmdXet_HB_BoSung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler acts only while optDa_xet is checked. It deletes the current grid row's student
    ''' from the saved list in the database, removes that row from the bound view, and updates the
    ''' totals shown on screen.
    ''' </summary>
    Private Sub cmdXoa_ESSClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        Try
            If Thongbao("Bạn có muốn xóa sinh viên khỏi danh sách học bổng không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub

            Dim iViewHB As DataView
            If optDa_xet.Checked Then
                iViewHB = CType(grdView.DataSource, DataView)

                If (iViewHB Is Nothing) OrElse (iViewHB.Count = 0) Then Exit Sub
                iViewHB.AllowDelete = True
                ' The grid's current row index is used as a position in iViewHB, the DataView read
                ' from grdView.DataSource.
                Dim idex As Integer = grdView.CurrentRow.Index

                ' HB_HT is read before the row is deleted, because it is needed afterwards to
                ' reduce the amount shown. A blank value counts as 0.
                Dim dbHB_HT As Double = IIf(iViewHB(idex)("HB_HT").ToString = "", 0, iViewHB(idex)("HB_HT"))
                'Xoa sinh vien khoi danh sach hoc bong

                Dim odsHocBong_sv_Bus As New DanhSachHocBong_Bussines 'Delete bang ESSDanhSachHocBong
                ' The database delete runs first. The view row is then deleted and AcceptChanges
                ' is called, so the table keeps no pending deleted row.
                odsHocBong_sv_Bus.Xoa_ESSDanhSachHocBong_SinhVien(cmbID_phan_bo.SelectedValue, iViewHB(idex)("ID_sv"))
                iViewHB(idex).Delete()
                iViewHB.Table.AcceptChanges()
                grdView.DataSource = iViewHB
                Dim dbSotien_chi As Double = 0

                ' For example, txtSotien_chi "5000000" and HB_HT 1000000 give 4000000. The
                ' "###,###" format shows that with group separators, but a result of 0, including
                ' the case of a blank box, formats as an empty string.
                If txtSotien_chi.Text.ToString <> "" Then dbSotien_chi = CType(txtSotien_chi.Text.Trim, Double) - dbHB_HT
                ' txtSoxuat_con is written back unchanged, or as 0 if it was blank.
                Dim dbSoxuat_con As Double = IIf(txtSoxuat_con.Text.Trim.ToString = "", 0, txtSoxuat_con.Text.Trim)
                ' The student count drops by one, for example "12" becomes 11, and both txtSo_sv
                ' and lblNum_sv show the new value.
                Dim dbSo_sv As Integer = txtSo_sv.Text - 1
                txtSotien_chi.Text = Format(dbSotien_chi, "###,###")
                txtSoxuat_con.Text = dbSoxuat_con
                txtSo_sv.Text = dbSo_sv
                lblNum_sv.Text = dbSo_sv

            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the semester, year, fund type, system and faculty combos. The system list comes from
    ''' the classes in gobjUser.dsID_lop.
    ''' </summary>
    Private Sub Fill_Combo()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        Dim objDM_bus As New DanhMuc_Bussines
        Dim dtDanhMuc As DataTable = objDM_bus.DanhMuc_Load("ACC_LoaiQuy", "ID_quy", "Loai_quy")
        FillCombo(cmbID_quy, dtDanhMuc)
        Dim objLop_bus As New Lop_Bussines(gobjUser.dsID_lop, -1, -1, 1)
        dtDanhMuc = objLop_bus.He_dao_tao()
        FillCombo(cmbID_he, dtDanhMuc)
        dtDanhMuc = objDM_bus.DanhMuc_Load("STU_Khoa", "ID_Khoa", "Ten_khoa")
        FillCombo(cmbID_khoa, dtDanhMuc)
    End Sub

    ''' <summary>
    ''' Only cmbID_phan_bo is checked. Nothing or a negative value, such as -1, marks the combo,
    ''' beeps, shows a message, focuses the combo and returns False. A value of 0 passes this check
    ''' but is rejected by cmbID_phan_bo_SelectedIndexChanged. ErrorProvider1 is disposed first,
    ''' which clears icons left from an earlier call.
    ''' </summary>
    Private Function CheckInputData() As Boolean
        Dim ctrErr As Control = Nothing
        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()
        If cmbID_phan_bo.SelectedValue Is Nothing Then
            SetErrPro(cmbID_phan_bo, ErrorProvider1, "Bạn hãy chọn đối phân bổ học bổng !", ErrorIconAlignment.MiddleLeft)
            If ctrErr Is Nothing Then ctrErr = cmbID_phan_bo
        ElseIf cmbID_phan_bo.SelectedValue < 0 Then
            SetErrPro(cmbID_phan_bo, ErrorProvider1, "Bạn hãy chọn đối phân bổ học bổng !", ErrorIconAlignment.MiddleLeft)
            If ctrErr Is Nothing Then ctrErr = cmbID_phan_bo
        End If
        If Not ctrErr Is Nothing Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            CheckInputData = False
            ctrErr.Focus()
        Else
            CheckInputData = True
        End If
    End Function

    ''' <summary>
    ''' One handler serves four combos. The Loader flag makes it do nothing until Loader is True. It
    ''' fetches mQuy_hb for the current filters and rebuilds the allocation list from mQuy_hb.ID_hb
    ''' and the user's classes.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged, cmbID_quy.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged
        Dim objQuyHB_Bus As QuyHocBong_Bussines
        Dim dtPhan_bo As DataTable
        Dim objPhanBo_Bus As QuyHocBongPhanBo_Bussines
        Dim dtQuy_PhanBo As DataTable
        Dim drPhan_bo As DataRow
        Try
            If Not Loader Then Exit Sub
            objQuyHB_Bus = New QuyHocBong_Bussines(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)
            mQuy_hb = objQuyHB_Bus.HienThi_ESSQuyHocBong(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbID_he.SelectedValue, cmbID_quy.SelectedValue)
            ' Only ID_phan_bo and Ten_phan_bo are copied into a new table, and that table is what
            ' cmbID_phan_bo is bound to.
            dtPhan_bo = New DataTable
            dtPhan_bo.Columns.Add("ID_phan_bo")
            dtPhan_bo.Columns.Add("Ten_phan_bo")
            objPhanBo_Bus = New QuyHocBongPhanBo_Bussines(mQuy_hb.ID_hb, gobjUser.dsID_lop)
            dtQuy_PhanBo = objPhanBo_Bus.DanhSach_QuyHocBongPhanBo()
            For Each row As DataRow In dtQuy_PhanBo.Rows
                drPhan_bo = dtPhan_bo.NewRow()
                drPhan_bo("ID_phan_bo") = row("ID_phan_bo")
                drPhan_bo("Ten_phan_bo") = row("Ten_phan_bo")
                dtPhan_bo.Rows.Add(drPhan_bo)
            Next
            dtPhan_bo.AcceptChanges()
            ' The flag is cleared while the combo is filled, so any SelectedIndexChanged raised by
            ' FillCombo returns early. It is set again once the list is complete.
            Filled_CmbID_phan_bo = False
            FillCombo(cmbID_phan_bo, dtPhan_bo)
            Filled_CmbID_phan_bo = True
            ' After optDa_xet is checked, the faculty handler is invoked with the same sender and
            ' arguments.
            optDa_xet.Checked = True
            cmbID_khoa_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Besides filling the lists, this sets dsID_lop, which Xet_HB reads. It does nothing during a
    ''' fill or when the selected value is 0 or less.
    ''' </summary>
    Private Sub cmbID_phan_bo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_phan_bo.SelectedIndexChanged
        Try
            If Not Filled_CmbID_phan_bo Then Exit Sub
            If cmbID_phan_bo.SelectedValue <= 0 Then Exit Sub
            Dim objPhanBo_Bus As New QuyHocBongPhanBo_Bussines(mQuy_hb.ID_hb, gobjUser.dsID_lop)
            Dim objPhanBo As New ESSQuyHocBongPhanBo
            objPhanBo = objPhanBo_Bus.HienThi_ESSQuyHocBongPhanBo(cmbID_phan_bo.SelectedValue)
            dsID_lop = objPhanBo_Bus.Lop_Phan_Bo(cmbID_phan_bo.SelectedValue)
            Dim dsHocBong_Bus As New DanhSachHocBong_Bussines(dsID_lop, cmbHoc_ky.Text, cmbNam_hoc.Text)
            txtSotien_chi.Text = 0
            txtSo_sv.Text = 0
            objPhanBo = objPhanBo_Bus.HienThi_ESSQuyHocBongPhanBo(cmbID_phan_bo.SelectedValue)
            ' txtTong_soxuat shows the allocation's So_xuat.
            txtTong_soxuat.Text = objPhanBo.So_xuat
            Dim intSo_luong As Integer = 0
            Dim intSo_tien As Integer = 0
            ' With text in the combo, the lists are loaded for the one allocation. Otherwise they
            ' are loaded in aggregate for mQuy_hb.ID_hb. A blank txtTBC_KhenThuong is passed as 0.
            If cmbID_phan_bo.Text <> "" Then
                dtDaXet = dsHocBong_Bus.DanhSachSV_DaXet(cmbID_phan_bo.SelectedValue, intSo_luong, intSo_tien)
                dtChuaXet = dsHocBong_Bus.DanhSachSV_ChuaDat(cmbID_phan_bo.SelectedValue)
                dtDuDK = dsHocBong_Bus.DanhSachSV_DuDieuKien(cmbID_phan_bo.SelectedValue)
                dtDaXet_DanhHieu = dsHocBong_Bus.DanhSachSV_DaXet_DanhHieu(cmbID_phan_bo.SelectedValue, If(txtTBC_KhenThuong.Text <> "", CDbl(txtTBC_KhenThuong.Text.Trim), 0), txtSo_tin_chi_dat.Text.Trim)
            Else
                dtDaXet = dsHocBong_Bus.TongHop_DanhSachSV_DaXet_HocBong(mQuy_hb.ID_hb)
                dtChuaXet = dsHocBong_Bus.DanhSachSV_ChuaDat_All(cmbID_phan_bo.SelectedValue)
                dtDuDK = dsHocBong_Bus.DanhSachSV_DuDieuKien_HetXuat(cmbID_phan_bo.SelectedValue)
                dtDaXet_DanhHieu = dsHocBong_Bus.TongHop_DanhSachSV_DaXet_DanhHieu(mQuy_hb.ID_hb, If(txtTBC_KhenThuong.Text <> "", CDbl(txtTBC_KhenThuong.Text.Trim), 0), txtSo_tin_chi_dat.Text.Trim)
            End If
            ' lblNum_sv shows the row count of dtChuaXet, whichever list the grid ends up showing.
            lblNum_sv.Text = dtChuaXet.Rows.Count
            optChua_xet.Checked = True
            optDa_xet.Checked = True
            Dim dvView As DataView
            ' The view is picked from dtChuaXet, dtDuDK or dtDaXet by whichever option button is
            ' checked at this point, with dtDaXet as the fallback.
            If optChua_xet.Checked Then
                dvView = dtChuaXet.DefaultView
            ElseIf opt_DuDK.Checked Then
                dvView = dtDuDK.DefaultView
            Else
                dvView = dtDaXet.DefaultView
            End If
            If radThang4.Checked Then
                ' In a DataView sort, keys without ASC or DESC sort ascending, so every score
                ' key here is marked DESC. radThang4 decides which score columns are compared first.
                dvView.Sort = "ID_xep_loai_hb ASC,TBCHT_HB DESC,TBCHT10_HB DESC,TBCHT DESC,TBCHT10 DESC,Tong_diem_rl DESC"
            Else
                dvView.Sort = "ID_xep_loai_hb ASC,TBCHT10_HB DESC,TBCHT_HB DESC,TBCHT10 DESC,TBCHT DESC,Tong_diem_rl DESC"
            End If
            ' The sorted DataView is bound to the grid. That same view is what cmdXoa later reads
            ' back from grdView.DataSource.
            grdView.DataSource = dvView
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
