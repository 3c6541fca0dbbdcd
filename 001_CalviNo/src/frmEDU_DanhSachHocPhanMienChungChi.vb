Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSpellChecker
Imports ESS.Bussines
Imports DevExpress.XtraPrinting

''' <summary>
''' Lists the students of the classes picked in the tree and lets the user tick, for one certificate
''' type, which of that program's courses each student is exempt from, storing the ticks in
''' Mark_HocPhanMien. Selecting a tree node only loads the student table and the program ID
''' (mID_dt). The grid is rebuilt, with one Boolean column per certificate course, only when the
''' certificate combo changes or after a save, so a node must be selected before choosing a
''' certificate. Save compares each tick with the database and inserts, updates or deletes rows,
''' then rebuilds the grid. The same grid drives the per-student transcript prints, the lock and
''' unlock actions, and the Excel export.
''' </summary>
Public Class frmEDU_DanhSachHocPhanMienChungChi
    ''' <summary>
    ''' Class ID list taken from the tree; it stays "0" until a node with a list is selected and is
    ''' then passed to DanhSachSinhVien_Bussines and Diem_Bussines.
    ''' </summary>
    Dim dsID_lop_TN As String = "0"
    Dim dsID_lop_ChuaTN As String = "0"
    ''' <summary>
    ''' Student table loaded on tree selection; the certificate handler copies it as the base of the
    ''' exemption grid, so it is empty until a node has been selected.
    ''' </summary>
    Dim mdtDanhSachSinhVien_TN As New DataTable
    Dim mdtDanhSachSinhVien_ChuaTN As New DataTable
    ''' <summary>
    ''' Used only by the lock and unlock handlers to write the lock state per student.
    ''' </summary>
    Dim clsDSXetTN As New DanhSachXetTotNghiep_Bussines
    ''' <summary>
    ''' Program ID concatenated into every exemption query; it is "0" whenever the selected node has
    ''' no specialization, so those queries then match ID_dt = 0.
    ''' </summary>
    Dim mID_dt As String = "0", flag As Boolean = False
    Dim clsDM As New DanhMuc_Bussines
    ''' <summary>
    ''' Stays False until Load has finished, so a SelectedIndexChanged raised while the combo is
    ''' being filled exits before querying with a program ID that is not set yet.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Fills the combo before Loader becomes True, so any combo event raised during binding is
    ''' ignored.
    ''' </summary>
    Private Sub frmEDU_DanhSachHocPhanMien_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox()
        trvLop1.HienThi_ESSTreeView(-1)
        GetReportHeader()
        flag = True
        ' Auto-width with no horizontal scrollbar makes the dynamically added course columns share
        ' the visible grid width.
        grvDanhSach.OptionsView.ColumnAutoWidth = True
        grvDanhSach.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Loader = True
    End Sub
    ''' <summary>
    ''' The ID_chung_chi value bound here later becomes part of the dynamic column names, for
    ''' example "Tat_ca2" and "Mien_2_15".
    ''' </summary>
    Private Sub FillComboBox()
        Dim sqlPC As String = "MARK_LoaiChungChi_TC"
        Dim dtChungChi As DataTable = clsDM.DanhMuc_Load(sqlPC, "ID_chung_chi", "Loai_chung_chi")
        FillCombo(cmbLoaiChungChi, dtChungChi)
    End Sub
    ''' <summary>
    ''' Also called after lock and unlock to reload the student table; it does not rebind the grid,
    ''' which only changes when the certificate handler runs.
    ''' </summary>
    Private Sub trvLop1_Select() Handles trvLop1.TreeNodeSelected_
        Try
            ' A node without a class list leaves the previous classes, students and program ID in
            ' place.
            If Not trvLop1.ID_lop_list Is Nothing Then
                dsID_lop_TN = trvLop1.ID_lop_list
                Dim clsSV As New DanhSachSinhVien_Bussines(dsID_lop_TN, False)
                mdtDanhSachSinhVien_TN = clsSV.Danh_sach_sinh_vien_Dang_Hoc
                ' mID_dt is taken from the tree only when a specialization is selected; otherwise
                ' it is reset to "0".
                If trvLop1.ID_chuyen_nganh > 0 Then
                    mID_dt = trvLop1.ID_dt_list
                Else
                    mID_dt = "0"
                End If

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints a full-course transcript for the focused grid row, with report header fields and the
    ''' student's training score added to every row of the result.
    ''' </summary>
    Private Sub cmdPrint_BD_toankhoa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BD_toankhoa.ItemClick
        Try
            Dim clsBaoCao As New BaoCao
            Dim dv As DataView = grvDanhSach.DataSource
            If dv.Count > 0 Then
                ' Stops with a message unless a specialization is selected, because mID_dt comes
                ' from that level of the tree.
                If Not trvLop1.ID_chuyen_nganh > 0 Then
                    Thongbao("Bạn phải chọn đến chuyên ngành đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
                mID_dt = trvLop1.ID_dt_list
                Dim clsDiem As Diem_Bussines
                ' The current grid table is handed over together with the class list and program;
                ' if no row is focused, the next line fails and the Catch shows the message.
                clsDiem = New Diem_Bussines(gobjUser.ID_dv, gobjUser.ID_Bomon, 0, "", dsID_lop_TN, mID_dt, dv.Table)
                Dim dtInBangDiem As DataTable = clsDiem.BangDiemSinhVienToanKhoa_TotNghiep(grvDanhSach.GetFocusedDataRow.Item("ID_SV"), 0, "", 3)
                ' The score table returned for the student lacks header and student fields, so
                ' they are added here and later written with the same values on every row.
                dtInBangDiem.Columns.Add("Tieu_de_ten_bo")
                dtInBangDiem.Columns.Add("Tieu_de_Ten_truong")
                dtInBangDiem.Columns.Add("Tieu_de_chuc_danh3")
                dtInBangDiem.Columns.Add("Tieu_de_chuc_danh4")
                dtInBangDiem.Columns.Add("Tieu_de_nguoi_ky3")
                dtInBangDiem.Columns.Add("Tieu_de_nguoi_ky4")
                dtInBangDiem.Columns.Add("Ma_sv")
                dtInBangDiem.Columns.Add("Ho_ten")
                dtInBangDiem.Columns.Add("Ngay_sinh")
                dtInBangDiem.Columns.Add("Ten_he")
                dtInBangDiem.Columns.Add("Ten_khoa")
                dtInBangDiem.Columns.Add("Khoa_hoc")
                dtInBangDiem.Columns.Add("Ten_nganh")
                dtInBangDiem.Columns.Add("Chuyen_nganh")
                dtInBangDiem.Columns.Add("Ten_tinh")
                dtInBangDiem.Columns.Add("Ten_lop")
                dtInBangDiem.Columns.Add("Nien_khoa")
                dtInBangDiem.Columns.Add("TBCHT")
                dtInBangDiem.Columns.Add("XEP_LOAI")
                dtInBangDiem.Columns.Add("TBC_RL")
                dtInBangDiem.Columns.Add("Xep_loai_RL")

                ' Finds the training score of the focused student by a linear scan; if several
                ' rows match, the last one wins, and if none match, the score stays 0 and the
                ' grade stays empty.
                Dim clsRenLuyen As New DiemRenLuyen_Bussines(trvLop1.ID_lop_list)
                Dim dtDiemRL As DataTable = clsRenLuyen.TongHop_DiemRenLuyenKhoa
                Dim DiemRL As Integer = 0
                Dim xl_rl As String = ""
                For j = 0 To dtDiemRL.Rows.Count - 1
                    If dtDiemRL.Rows(j).Item("ID_SV") = grvDanhSach.GetFocusedDataRow.Item("ID_SV") Then
                        ' Tong_diem is stored in an Integer, so a fractional total is rounded
                        ' here.
                        DiemRL = dtDiemRL.Rows(j).Item("Tong_diem")
                        xl_rl = dtDiemRL.Rows(j).Item("Xep_loai")
                    End If
                Next


                ' The header texts come from entry 0 of the report title settings for the current
                ' unit and user.
                Dim clsTieuDe As New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
                For i = 0 To dtInBangDiem.Rows.Count - 1
                    dtInBangDiem.Rows(i).Item("Tieu_de_ten_bo") = clsTieuDe.get_ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                    dtInBangDiem.Rows(i).Item("Tieu_de_Ten_truong") = clsTieuDe.get_ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                    dtInBangDiem.Rows(i).Item("Tieu_de_chuc_danh3") = clsTieuDe.get_ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh3
                    dtInBangDiem.Rows(i).Item("Tieu_de_chuc_danh4") = clsTieuDe.get_ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh4
                    dtInBangDiem.Rows(i).Item("Tieu_de_nguoi_ky3") = clsTieuDe.get_ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky3
                    dtInBangDiem.Rows(i).Item("Tieu_de_nguoi_ky4") = clsTieuDe.get_ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky4
                    dtInBangDiem.Rows(i).Item("Ma_sv") = grvDanhSach.GetFocusedDataRow.Item("Ma_sv").ToString
                    dtInBangDiem.Rows(i).Item("Ho_ten") = grvDanhSach.GetFocusedDataRow.Item("Ho_ten").ToString
                    dtInBangDiem.Rows(i).Item("Ngay_sinh") = grvDanhSach.GetFocusedDataRow.Item("Ngay_sinh").ToString.Trim
                    dtInBangDiem.Rows(i).Item("Ten_he") = grvDanhSach.GetFocusedDataRow.Item("Ten_he").ToString
                    dtInBangDiem.Rows(i).Item("Ten_khoa") = grvDanhSach.GetFocusedDataRow.Item("Ten_khoa").ToString
                    dtInBangDiem.Rows(i).Item("Khoa_hoc") = grvDanhSach.GetFocusedDataRow.Item("Khoa_hoc").ToString
                    dtInBangDiem.Rows(i).Item("Ten_nganh") = grvDanhSach.GetFocusedDataRow.Item("Ten_nganh").ToString
                    dtInBangDiem.Rows(i).Item("Chuyen_nganh") = grvDanhSach.GetFocusedDataRow.Item("Chuyen_nganh").ToString
                    dtInBangDiem.Rows(i).Item("Ten_tinh") = grvDanhSach.GetFocusedDataRow.Item("Ten_tinh").ToString
                    dtInBangDiem.Rows(i).Item("Ten_lop") = grvDanhSach.GetFocusedDataRow.Item("Ten_lop").ToString
                    dtInBangDiem.Rows(i).Item("Nien_khoa") = grvDanhSach.GetFocusedDataRow.Item("Nien_khoa").ToString
                    dtInBangDiem.Rows(i).Item("TBCHT") = grvDanhSach.GetFocusedDataRow.Item("TBCHT").ToString
                    ' The report's XEP_LOAI field is filled from the grid's XEP_hang column.
                    dtInBangDiem.Rows(i).Item("XEP_LOAI") = grvDanhSach.GetFocusedDataRow.Item("XEP_hang").ToString

                    dtInBangDiem.Rows(i).Item("TBC_RL") = DiemRL
                    dtInBangDiem.Rows(i).Item("Xep_loai_RL") = xl_rl

                Next
                Dim dv1 As DataView = dtInBangDiem.DefaultView
                Dim tieude As String = "BẢNG ĐIỂM TOÀN KHÓA"
                ' The report gets the title and table in its constructor, and the table's default
                ' view is then set as its data source.
                Dim prt As New TorvoLor.rpt_BangDiemTotNghiep(tieude, dtInBangDiem)
                prt.SetupDatasource(dv1)
                PrintXtraReport(prt, False)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Second transcript print: same flow as the full-course print, but without header columns,
    ''' adding TBCHT10 and PhanTram_ThiLai, and using the _Full report with its own title.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim clsBaoCao As New BaoCao
            Dim dv As DataView = grcDanhSach.DataSource
            If dv.Count > 0 Then
                If Not trvLop1.ID_chuyen_nganh > 0 Then
                    Thongbao("Bạn phải chọn đến chuyên ngành đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
                mID_dt = trvLop1.ID_dt_list
                Dim clsDiem As Diem_Bussines
                clsDiem = New Diem_Bussines(gobjUser.ID_dv, gobjUser.ID_Bomon, 0, "", dsID_lop_TN, mID_dt, dv.Table)
                ' The student ID is read from the focused row of grvDanhSach, while the row count
                ' check above uses the view bound to grcDanhSach.
                Dim dtInBangDiem As DataTable = clsDiem.BangDiemSinhVienToanKhoa_TotNghiep(grvDanhSach.GetFocusedDataRow.Item("ID_SV"), 0, "", 3)

                dtInBangDiem.Columns.Add("Ma_sv")
                dtInBangDiem.Columns.Add("Ho_ten")
                dtInBangDiem.Columns.Add("Ngay_sinh")
                dtInBangDiem.Columns.Add("Ten_he")
                dtInBangDiem.Columns.Add("Ten_khoa")
                dtInBangDiem.Columns.Add("Khoa_hoc")
                dtInBangDiem.Columns.Add("Ten_nganh")
                dtInBangDiem.Columns.Add("Chuyen_nganh")
                dtInBangDiem.Columns.Add("Ten_tinh")
                dtInBangDiem.Columns.Add("Ten_lop")
                dtInBangDiem.Columns.Add("Nien_khoa")
                dtInBangDiem.Columns.Add("TBCHT")
                dtInBangDiem.Columns.Add("TBCHT10")
                dtInBangDiem.Columns.Add("XEP_LOAI")
                dtInBangDiem.Columns.Add("TBC_RL")
                dtInBangDiem.Columns.Add("Xep_loai_RL")
                dtInBangDiem.Columns.Add("PhanTram_ThiLai")

                Dim clsRenLuyen As New DiemRenLuyen_Bussines(trvLop1.ID_lop_list)
                Dim dtDiemRL As DataTable = clsRenLuyen.TongHop_DiemRenLuyenKhoa
                Dim DiemRL As Integer = 0
                Dim xl_rl As String = ""
                For j = 0 To dtDiemRL.Rows.Count - 1
                    If dtDiemRL.Rows(j).Item("ID_SV") = grvDanhSach.GetFocusedDataRow.Item("ID_SV") Then
                        DiemRL = dtDiemRL.Rows(j).Item("Tong_diem")
                        xl_rl = dtDiemRL.Rows(j).Item("Xep_loai")
                    End If
                Next


                Dim clsTieuDe As New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
                For i = 0 To dtInBangDiem.Rows.Count - 1
                    dtInBangDiem.Rows(i).Item("Ma_sv") = grvDanhSach.GetFocusedDataRow.Item("Ma_sv").ToString
                    dtInBangDiem.Rows(i).Item("Ho_ten") = grvDanhSach.GetFocusedDataRow.Item("Ho_ten").ToString
                    dtInBangDiem.Rows(i).Item("Ngay_sinh") = grvDanhSach.GetFocusedDataRow.Item("Ngay_sinh").ToString.Trim
                    dtInBangDiem.Rows(i).Item("Ten_he") = grvDanhSach.GetFocusedDataRow.Item("Ten_he").ToString
                    dtInBangDiem.Rows(i).Item("Ten_khoa") = grvDanhSach.GetFocusedDataRow.Item("Ten_khoa").ToString
                    dtInBangDiem.Rows(i).Item("Khoa_hoc") = grvDanhSach.GetFocusedDataRow.Item("Khoa_hoc").ToString
                    dtInBangDiem.Rows(i).Item("Ten_nganh") = grvDanhSach.GetFocusedDataRow.Item("Ten_nganh").ToString
                    dtInBangDiem.Rows(i).Item("Chuyen_nganh") = grvDanhSach.GetFocusedDataRow.Item("Chuyen_nganh").ToString
                    dtInBangDiem.Rows(i).Item("Ten_tinh") = grvDanhSach.GetFocusedDataRow.Item("Ten_tinh").ToString
                    dtInBangDiem.Rows(i).Item("Ten_lop") = grvDanhSach.GetFocusedDataRow.Item("Ten_lop").ToString
                    dtInBangDiem.Rows(i).Item("Nien_khoa") = grvDanhSach.GetFocusedDataRow.Item("Nien_khoa").ToString
                    dtInBangDiem.Rows(i).Item("TBCHT") = grvDanhSach.GetFocusedDataRow.Item("TBCHT").ToString
                    dtInBangDiem.Rows(i).Item("TBCHT10") = grvDanhSach.GetFocusedDataRow.Item("TBCHT10").ToString
                    dtInBangDiem.Rows(i).Item("XEP_LOAI") = grvDanhSach.GetFocusedDataRow.Item("XEP_hang").ToString
                    dtInBangDiem.Rows(i).Item("TBC_RL") = DiemRL
                    dtInBangDiem.Rows(i).Item("Xep_loai_RL") = xl_rl
                    dtInBangDiem.Rows(i).Item("PhanTram_ThiLai") = grvDanhSach.GetFocusedDataRow.Item("PhanTram_ThiLai").ToString
                Next
                Dim dv1 As DataView = dtInBangDiem.DefaultView
                Dim tieude As String = "BẢNG KẾT QUẢ HỌC TẬP"
                Dim prt As New rpt_BangDiemTotNghiep_Full(tieude, dtInBangDiem)
                prt.SetupDatasource(dv1)
                PrintXtraReport(prt, False)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Locks every row whose Chon cell is ticked; blank (DBNull) cells are skipped before the
    ''' Boolean test so they cannot fail the conversion.
    ''' </summary>
    Private Sub cmdLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLock.Click
        Try
            Dim dv As DataView = grvDanhSach.DataSource
            ' This local flag shadows the form-level flag and records whether at least one student
            ' was updated, so the refresh and success message only happen then.
            Dim flag = False
            For Each row As DataRowView In dv
                ' Chon is reset to False for every row whenever the certificate handler builds the
                ' grid, so only rows ticked after that build are processed.
                If Not row("Chon").ToString = "" Then
                    If row("Chon") Then
                        clsDSXetTN.CapNhat_KHoa(row("ID_SV"), True)
                        flag = True
                    End If
                End If
            Next
            grcDanhSach.DataSource = dv
            If flag Then
                ' Reloads the student table so the next grid build sees the new lock state; the
                ' grid shown now is not rebuilt.
                trvLop1_Select()
                Thongbao("Khóa danh sách tốt nghiệp thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as locking, passing False to CapNhat_KHoa for each ticked row.
    ''' </summary>
    Private Sub cmdUnLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUnLock.Click
        Try
            Dim dv As DataView = grvDanhSach.DataSource
            Dim flag = False
            For Each row As DataRowView In dv
                If Not row("Chon").ToString = "" Then
                    If row("Chon") Then
                        clsDSXetTN.CapNhat_KHoa(row("ID_SV"), False)
                        flag = True
                    End If
                End If
            Next
            grcDanhSach.DataSource = dv
            If flag Then
                trvLop1_Select()
                Thongbao("Mở khóa danh sách tốt nghiệp thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The Delete key hands the whole form to HandleCombo_Delkey.
    ''' </summary>
    Private Sub lorlaVia_XetTotNghiep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub
    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column, so row handle 0 is displayed as "1"; any
    ''' error while drawing is ignored.
    ''' </summary>
    Private Sub grvDanhSach_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        Try
            If e.Info.IsRowIndicator Then
                e.Info.DisplayText = (e.RowHandle + 1).ToString
            End If
        Catch ex As Exception
        End Try
    End Sub
#Region "Chứng chỉ miễn môn học"

    ''' <summary>
    ''' Builds the exemption grid for the chosen certificate: loads its courses, adds one Boolean
    ''' column per course, fills them from saved exemptions, then rebuilds the grid columns and
    ''' binds a copy of the table.
    ''' </summary>
    Private Sub cmbLoaiChungChi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoaiChungChi.SelectedIndexChanged
        If Not Loader Then Exit Sub
        Dim ID_chung_chi As Integer = CInt(cmbLoaiChungChi.SelectedValue)
        Dim sql As String = ""
        ' The joins keep only courses that are both assigned to this certificate and part of
        ' program mID_dt's curriculum, and they also return the short name used as the column
        ' caption.
        sql = "SELECT a.*,mh.Ky_hieu,Ten_mon,mh.Ten_viet_tat" & _
                " FROM MARK_LoaiChungChiDanhSachMon_TC a" & _
                " INNER JOIN PLAN_ChuongTrinhDaoTao b ON a.ID_dt=b.ID_dt" & _
                " INNER JOIN PLAN_ChuongTrinhDaoTaoChiTiet c ON b.ID_dt=c.ID_dt AND a.ID_mon=c.ID_mon" & _
                " INNER JOIN Mark_MonHoc mh ON c.ID_mon=mh.ID_mon" & _
                " WHERE a.ID_chung_chi=" & cmbLoaiChungChi.SelectedValue.ToString() & " AND a.ID_dt = " & mID_dt.ToString()
        ' When the certificate has no course in this program, the message is shown and the grid
        ' keeps whatever it showed before.
        Dim dtMon As DataView = clsDM.LoadDanhMuc(sql).DefaultView
        'Kiểm tra lớp đã đợc thiết lập môn 'Chưa?'
        If dtMon.Count = 0 Then
            Thongbao("Chương trình đào tạo của ngành này chưa được thiết lập môn Chứng chỉ.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If

        ' Works on a copy, so columns added for one certificate never accumulate on the cached
        ' student table across combo changes.
        Dim dtMIENHOC As DataTable = mdtDanhSachSinhVien_TN.Copy
        dtMIENHOC.Columns.Add("Tat_ca" & ID_chung_chi.ToString, GetType(Boolean))
        For i As Integer = 0 To dtMon.Count - 1
            ' The Contains check skips a second column for an ID_mon the join returns more than
            ' once; for certificate 2 and course 15 the name is "Mien_2_15".
            If Not dtMIENHOC.Columns.Contains("Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon")) Then
                dtMIENHOC.Columns.Add("Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon"), GetType(Boolean))
            End If
        Next
        dtMIENHOC.Columns.Add("Ghi_chu", GetType(String))
        dtMIENHOC.Columns.Add("Ghi_chu_xet", GetType(String))


        ' Loads all exemption rows of the program once and narrows them per student with RowFilter
        ' instead of querying per student.
        Dim sqlMon As String = "SELECT * from Mark_HocPhanMien WHERE ID_dt = " & mID_dt.ToString
        Dim dtMonMien As DataView = clsDM.LoadDanhMuc(sqlMon).DefaultView
        For k As Integer = 0 To dtMIENHOC.Rows.Count - 1
            ' Chon is cleared here, so the lock and unlock actions start from an unticked grid
            ' after every rebuild.
            dtMIENHOC.Rows(k).Item("Chon") = False

            dtMonMien.RowFilter = "ID_sv=" & dtMIENHOC.Rows(k).Item("ID_sv").ToString & " AND ID_dt=" & mID_dt.ToString
            Dim countMienHoc As Integer = 0
            If dtMonMien.Count > 0 Then


                ' The per-course filter drops the ID_dt condition, but every loaded row already
                ' belongs to mID_dt.
                For i As Integer = 0 To dtMon.Count - 1
                    'Kiểm tra loại chứng chỉ của lớp đói với môn xét tốt nghiệp
                    dtMonMien.RowFilter = "ID_mon=" & dtMon.Item(i).Item("ID_mon") & " AND ID_sv=" & dtMIENHOC.Rows(k).Item("ID_sv").ToString()
                    If dtMonMien.Count > 0 Then
                        ' Ghi_chu and Ghi_chu_xet are single per-student columns, so when several
                        ' courses match, the notes of the last matched course remain.
                        dtMIENHOC.Rows(k).Item("Mien_" & ID_chung_chi.ToString & "_" & dtMonMien.Item(0).Item("ID_mon").ToString) = dtMonMien.Item(0).Item("Mien")
                        dtMIENHOC.Rows(k).Item("Ghi_chu") = dtMonMien.Item(0).Item("Ghi_chu").ToString
                        dtMIENHOC.Rows(k).Item("Ghi_chu_xet") = dtMonMien.Item(0).Item("Ghi_chu_xet").ToString
                        If CBool(dtMonMien.Item(0).Item("Mien")) Then
                            countMienHoc = countMienHoc + 1
                        End If
                    Else
                        dtMIENHOC.Rows(k).Item("Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon").ToString) = False
                        ' Rewriting the cell with its own ToString turns a DBNull note into an
                        ' empty string.
                        dtMIENHOC.Rows(k).Item("Ghi_chu") = dtMIENHOC.Rows(k).Item("Ghi_chu").ToString
                        dtMIENHOC.Rows(k).Item("Ghi_chu_xet") = dtMIENHOC.Rows(k).Item("Ghi_chu_xet").ToString
                    End If
                Next
                ' Tat_ca is True only when every certificate course is exempt; for example, 3
                ' courses with 2 exempt gives 3 <> 2, so False.
                If countMienHoc = dtMon.Count Then
                    dtMIENHOC.Rows(k).Item("Tat_ca" & ID_chung_chi.ToString) = True
                Else
                    dtMIENHOC.Rows(k).Item("Tat_ca" & ID_chung_chi.ToString) = False
                End If
                dtMonMien.RowFilter = "1=1"
            Else

                ' A student with no stored exemption gets every course cell False and empty notes.
                For i As Integer = 0 To dtMon.Count - 1
                    dtMIENHOC.Rows(k).Item("Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon").ToString) = False
                    dtMIENHOC.Rows(k).Item("Ghi_chu") = ""
                    dtMIENHOC.Rows(k).Item("Ghi_chu_xet") = ""
                Next
                dtMIENHOC.Rows(k).Item("Tat_ca" & ID_chung_chi.ToString) = False
            End If
        Next

        ' Removes, from the end so that removals do not shift the columns still to be checked,
        ' every column placed after the first six visible ones, which drops columns added for an
        ' earlier certificate; hidden columns have a negative VisibleIndex and are kept.
        For i = grvDanhSach.Columns.Count - 1 To 0 Step -1
            If grvDanhSach.Columns(i).VisibleIndex > 5 Then
                grvDanhSach.Columns.Remove(grvDanhSach.Columns(i))
            End If
        Next


        ' The select-all column always sits at visible index 6, directly after the kept columns.
        Dim chk As New GridColumn
        chk.AppearanceCell.Options.UseTextOptions = True
        chk.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        chk.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        chk.AppearanceHeader.Options.UseTextOptions = True
        chk.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        chk.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        chk.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        chk.Caption = "Tất cả"
        chk.FieldName = "Tat_ca" & ID_chung_chi.ToString
        chk.Name = "colTat_ca"
        chk.OptionsColumn.AllowEdit = True
        chk.OptionsColumn.ReadOnly = False
        chk.Visible = True
        chk.VisibleIndex = 6
        chk.Width = 120
        grvDanhSach.Columns.Add(chk)



        ' Holds the visible index of the last course column added, so the two note columns can be
        ' placed after it.
        Dim Dem As Double = 0
        For i As Integer = 0 To dtMon.Count - 1
            ' Looks the column up by its field name and adds it only once even if the course list
            ' repeats an ID_mon.
            If grvDanhSach.Columns("Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon").ToString) Is Nothing Then
                Dim chkMien As New GridColumn
                chkMien.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
                chkMien.AppearanceCell.Options.UseBackColor = True
                chkMien.AppearanceCell.Options.UseTextOptions = True

                chkMien.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                chkMien.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                chkMien.AppearanceHeader.Options.UseTextOptions = True
                chkMien.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                chkMien.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                chkMien.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                chkMien.Caption = dtMon.Item(i).Item("Ten_viet_tat").ToString
                chkMien.FieldName = "Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon").ToString
                chkMien.Name = "colMien_" & ID_chung_chi.ToString & "_" & dtMon.Item(i).Item("ID_mon").ToString
                chkMien.OptionsColumn.AllowEdit = True
                chkMien.Visible = True
                ' For three courses, the indexes are 7, 8 and 9 and Dem ends at 9, so the notes go
                ' to 10 and 11.
                Dem = 6 + (i + 1)
                chkMien.VisibleIndex = 6 + (i + 1)
                chkMien.Width = 120
                grvDanhSach.Columns.Add(chkMien)
            End If
        Next

        Dim ghichuCC As New GridColumn
        ghichuCC.AppearanceCell.Options.UseTextOptions = True
        ghichuCC.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ghichuCC.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        ghichuCC.AppearanceHeader.Options.UseTextOptions = True
        ghichuCC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ghichuCC.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        ghichuCC.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        ghichuCC.Caption = "Ghi chú Chứng chỉ"
        ghichuCC.FieldName = "Ghi_chu"
        ghichuCC.Name = "colGhi_chu"
        ghichuCC.OptionsColumn.AllowEdit = True
        ghichuCC.OptionsColumn.ReadOnly = False
        ghichuCC.Visible = True
        ' Places the certificate note right after the last course column.
        ghichuCC.VisibleIndex = CInt(Dem + 1)
        ghichuCC.Width = 150
        grvDanhSach.Columns.Add(ghichuCC)

        Dim ghiChuMien As New GridColumn
        ghiChuMien.AppearanceCell.Options.UseTextOptions = True
        ghiChuMien.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ghiChuMien.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        ghiChuMien.AppearanceHeader.Options.UseTextOptions = True
        ghiChuMien.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ghiChuMien.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        ghiChuMien.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        ghiChuMien.Caption = "Ghi chú miễn"
        ghiChuMien.FieldName = "Ghi_chu_xet"
        ghiChuMien.Name = "colGhi_chu_xet"
        ghiChuMien.OptionsColumn.AllowEdit = True
        ghiChuMien.OptionsColumn.ReadOnly = False
        ghiChuMien.Visible = True
        ' Places the exemption note after the certificate note.
        ghiChuMien.VisibleIndex = CInt(Dem + 2)
        ghiChuMien.Width = 150
        grvDanhSach.Columns.Add(ghiChuMien)

        ' The bound copy's view is what Save, lock, unlock and the prints later read back through
        ' the grid's DataSource.
        Me.grcDanhSach.DataSource = dtMIENHOC.Copy.DefaultView
        ' RowCount is read after binding, so the caption shows the number of students now in the
        ' grid.
        grvDanhSach.ViewCaption = "DANH SÁCH SINH VIÊN - TỔNG " & grvDanhSach.RowCount


    End Sub

    ''' <summary>
    ''' Writes the ticks of the current grid to Mark_HocPhanMien and then rebuilds the grid from the
    ''' database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If Not Loader Then Exit Sub
            Dim dv As DataView = grvDanhSach.DataSource
            If dv.Count = 0 Then Exit Sub
            Dim ID_chung_chi As Integer = CInt(cmbLoaiChungChi.SelectedValue)
            Dim sql As String = ""
            ' Runs the same course query as the grid builder, so the Mien_ columns read below
            ' match the ones that handler created for the same certificate.
            sql = "SELECT a.*,mh.Ky_hieu,Ten_mon,mh.Ten_viet_tat" & _
                    " FROM MARK_LoaiChungChiDanhSachMon_TC a" & _
                    " INNER JOIN PLAN_ChuongTrinhDaoTao b ON a.ID_dt=b.ID_dt" & _
                    " INNER JOIN PLAN_ChuongTrinhDaoTaoChiTiet c ON b.ID_dt=c.ID_dt AND a.ID_mon=c.ID_mon" & _
                    " INNER JOIN Mark_MonHoc mh ON c.ID_mon=mh.ID_mon" & _
                    " WHERE a.ID_chung_chi=" & cmbLoaiChungChi.SelectedValue.ToString() & " AND a.ID_dt = " & mID_dt.ToString()
            Dim dtMon As DataView = clsDM.LoadDanhMuc(sql).DefaultView
            'Kiểm tra lớp đã đợc thiết lập môn 'Chưa?'
            If dtMon.Count = 0 Then
                Thongbao("Chương trình đào tạo của ngành này chưa được thiết lập môn Chứng chỉ.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' For each student and course, one lookup query decides the write: ticked with no row
            ' inserts; ticked with a row updates; unticked with a row deletes; unticked with no
            ' row does nothing.
            For i As Integer = 0 To dv.Count - 1
                For j As Integer = 0 To dtMon.Count - 1
                    Dim ID_sv As Integer = dv.Item(i).Item("ID_sv").ToString
                    ' The program ID is read from the student's own row, not from mID_dt.
                    Dim ID_dt As Integer = dv.Item(i).Item("ID_dt").ToString
                    Dim ID_mon As Integer = dtMon.Item(j).Item("ID_mon").ToString
                    ' These cells were filled True or False by the grid builder, so the Boolean
                    ' conversion receives a Boolean.
                    Dim Mien As Boolean = dv.Item(i).Item("Mien_" & ID_chung_chi.ToString & "_" & dtMon.Item(j).Item("ID_mon").ToString)
                    ' Single quotes are doubled so the notes fit inside the SQL string literals;
                    ' for example, O'Neil becomes O''Neil.
                    Dim GhiChu As String = dv.Item(i).Item("Ghi_chu").ToString.Replace("'", "''")
                    Dim GhiChu_Mien As String = dv.Item(i).Item("Ghi_chu_xet").ToString.Replace("'", "''")
                    Dim sqlCheck As String = "select * from Mark_HocPhanMien WHERE ID_sv=" & ID_sv & " AND ID_dt=" & ID_dt & " AND ID_mon=" & ID_mon
                    Dim dt As DataTable = clsDM.LoadDanhMuc(sqlCheck)
                    If dt.Rows.Count = 0 Then
                        If Mien Then 'Nếu được check chọn
                            ' New rows are always written with Mien = 1.
                            sql = "INSERT INTO Mark_HocPhanMien ( ID_sv, ID_dt, ID_mon, Mien, Ghi_chu, Ghi_chu_xet) VALUES (" & ID_sv & ", " & ID_dt & "," & ID_mon & ", 1, '" & GhiChu & "', '" & GhiChu_Mien & "')"
                            clsDM.Execute(sql)
                        End If
                    Else
                        If Mien Then 'Nếu được check chọn
                            sql = "UPDATE Mark_HocPhanMien SET Mien = 1, Ghi_chu = '" & GhiChu & "', Ghi_chu_xet= '" & GhiChu_Mien & "' WHERE ID_sv=" & ID_sv & " AND ID_dt = " & ID_dt & " AND ID_mon =" & ID_mon & ""
                            clsDM.Execute(sql)
                        Else
                            ' An unticked course removes the stored row instead of keeping it with
                            ' Mien = 0.
                            sql = "DELETE Mark_HocPhanMien WHERE ID_sv=" & ID_sv & " AND ID_dt = " & ID_dt & " AND ID_mon =" & ID_mon & ""
                            clsDM.Execute(sql)
                        End If
                    End If
                Next
            Next
            Thongbao("Cập nhật môn miễn học thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Calls the grid builder directly with Nothing arguments to reload the saved state;
            ' this also clears every Chon tick.
            cmbLoaiChungChi_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Shows a wait cursor during the export; because the Catch handles every exception, the cursor
    ''' reset at the end is always reached.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exports only when the grid has a data source, which is true once the certificate
            ' handler has bound data.
            If Not grvDanhSach.DataSource Is Nothing Then
                ExportToExcel(grcDanhSach)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
