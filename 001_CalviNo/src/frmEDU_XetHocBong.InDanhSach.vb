' Adds the print handlers and one refill handler to the scholarship review form. Most print
' handlers build a comma-separated list of allocation IDs by stepping cmbID_phan_bo through its
' items, sometimes inside a loop over the faculty or system box. They then fetch recipients for
' that list from DanhSachHocBong_Bussines, add display columns, build three title lines from the
' semester and year boxes, sort through DefaultView and open lorlaVia_ReportView modally.
' cmbID_khoa_SelectedIndexChanged refills cmbID_phan_bo, so the loops that move cmbID_khoa see a
' fresh allocation list for each faculty. Two handlers instead list eligible students for the fund
' in mQuy_hb, optionally filtered to one faculty by name.
Imports TELVILIO
Imports ESS.Bussines
Imports ESS.Objects
Imports TELVILIO.Common.Utility
Imports TELVILIOUtility
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports TorvoLor

Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

#Region "In án"

    ''' <summary>
    ''' Prints the proposal list for the next term. It uses the one allocation shown in
    ''' cmbID_phan_bo, or every allocation in the box when its text is blank. A faculty must be
    ''' selected first.
    ''' </summary>
    Private Sub cmdPrint_ds2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_ds2.ItemClick
        Try
            If cmbID_khoa.SelectedIndex > -1 Then
                ' The list is seeded with "0," so it is never empty. With allocations 5 and 7 it
                ' grows to "0,5,7,", and the trim below turns that into "0,5,7". With no
                ' allocations it ends as "0".
                Dim dsID_Phanbo As String = "0,"
                If cmbID_phan_bo.Text <> "" Then
                    dsID_Phanbo &= cmbID_phan_bo.SelectedValue.ToString + ","
                Else
                    ' SelectedValue is read by selecting each item in turn, which raises the change
                    ' events once per item. The box is blanked again afterwards, so the next print
                    ' also takes every allocation.
                    For i As Integer = 0 To cmbID_phan_bo.Items.Count - 1
                        cmbID_phan_bo.SelectedIndex = i
                        dsID_Phanbo &= cmbID_phan_bo.SelectedValue.ToString + ","
                    Next
                    cmbID_phan_bo.SelectedIndex = -1
                End If
                ' The list always starts with "0,", so this always runs. It drops only the last
                ' character, the trailing comma.
                If dsID_Phanbo <> "" Then dsID_Phanbo = Mid(dsID_Phanbo, 1, Len(dsID_Phanbo) - 1)

                Cursor = Cursors.WaitCursor
                Dim objDanhsach As New DanhSachHocBong_Bussines
                ' Returns one row per recipient for the given allocation IDs. The rows carry the
                ' class, classification and score columns that the sort below names.
                Dim tblData As DataTable = objDanhsach.HienThi_TELVILIODanhSachHocBong_DuocNhan(dsID_Phanbo)
                ' These columns exist only in this in-memory table. They are filled here for the
                ' report layout and are never written back.
                tblData.Columns.Add("Xuat_sac", GetType(String))
                tblData.Columns.Add("Gioi", GetType(String))
                tblData.Columns.Add("Kha", GetType(String))
                tblData.Columns.Add("Ghi_chu", GetType(String))
                For i As Integer = 0 To tblData.Rows.Count - 1
                    ' ID_xep_loai_hb values 1, 2 and 3 each put an "X" in exactly one of the three
                    ' columns and blank the other two. Any other value leaves all three columns
                    ' null.
                    If tblData.Rows(i)("ID_xep_loai_hb") = 1 Then
                        tblData.Rows(i)("Xuat_sac") = "X"
                        tblData.Rows(i)("Gioi") = ""
                        tblData.Rows(i)("Kha") = ""
                    ElseIf tblData.Rows(i)("ID_xep_loai_hb") = 2 Then
                        tblData.Rows(i)("Xuat_sac") = ""
                        tblData.Rows(i)("Gioi") = "X"
                        tblData.Rows(i)("Kha") = ""
                    ElseIf tblData.Rows(i)("ID_xep_loai_hb") = 3 Then
                        tblData.Rows(i)("Xuat_sac") = ""
                        tblData.Rows(i)("Gioi") = ""
                        tblData.Rows(i)("Kha") = "X"
                    End If
                Next
                Dim tieude As String = ""
                tieude = "DANH SÁCH SINH VIÊN XÉT CẤP HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
                Dim tieude2 As String = ""
                Dim tieude3 As String = ""
                ' When semester 1 is selected, the title names semester 2 of the same year.
                ' Otherwise it names semester 1 of the following year, because this list proposes
                ' scholarships for the next term.
                If cmbHoc_ky.SelectedValue = 1 Then
                    tieude2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    Dim nhh As String = ""
                    Dim nh As String = cmbNam_hoc.Text
                    ' Takes the first four characters of the year text as a number. For
                    ' "1111-1112" this gives 1112, and the title year becomes "1112-1113". Text
                    ' shorter than four characters or not numeric throws, and the Catch below
                    ' shows the message.
                    Dim nht_int As Integer = CInt(nh.Substring(0, 4)) + 1
                    Dim nht As String = nht_int.ToString & "-" & (nht_int + 1)
                    tieude2 = "HỌC KỲ 1 NĂM HỌC " & nht.ToString()
                End If
                tieude3 = "(Xếp thứ tự điểm TBCHK từ cao đến thấp theo Lớp)"
                ' Groups rows by class and then by classification. Within each group the scores
                ' run from high to low, with later columns breaking ties.
                tblData.DefaultView.Sort = "Ten_lop ASC,ID_xep_loai_hb,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC, TBCHT10_HB DESC"
                ' ToTable copies the rows in their sorted order into a new table. The report
                ' therefore receives that order through the new table's view.
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_DeNghi_HocBong", tblData.DefaultView.ToTable().DefaultView, tieude, tieude2, tieude3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            Else
                Thongbao("Bạn hãy chọn Khoa cần in danh sách của Khoa", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the list for the selected faculty. It always takes every allocation listed in
    ''' cmbID_phan_bo, whatever its text, and leaves the last allocation selected afterwards.
    ''' </summary>
    Private Sub cmdPrint_DanhSach1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DanhSach1.ItemClick
        Try
            If cmbID_khoa.SelectedIndex > -1 Then
                Dim dsID_Phanbo As String = "0,"

                ' Each assignment to SelectedIndex raises the box's change events before
                ' SelectedValue is read.
                For i As Integer = 0 To cmbID_phan_bo.Items.Count - 1
                    cmbID_phan_bo.SelectedIndex = i
                    dsID_Phanbo &= cmbID_phan_bo.SelectedValue.ToString + ","
                Next
                If dsID_Phanbo <> "" Then dsID_Phanbo = Mid(dsID_Phanbo, 1, Len(dsID_Phanbo) - 1)

                Cursor = Cursors.WaitCursor
                Dim objDanhsach As New DanhSachHocBong_Bussines
                Dim tblData As DataTable = objDanhsach.HienThi_TELVILIODanhSachHocBong_DuocNhan(dsID_Phanbo)
                tblData.Columns.Add("Ghi_chu", GetType(String))
                For i As Integer = 0 To tblData.Rows.Count - 1
                    ' The note is set only when Bo_sung_hb holds a true value. Null or false
                    ' leaves Ghi_chu empty.
                    If Not IsDBNull(tblData.Rows(i)("Bo_sung_hb")) AndAlso tblData.Rows(i)("Bo_sung_hb") Then
                        tblData.Rows(i)("Ghi_chu") = "Nhận học bổng bổ sung"
                    End If
                Next
                Dim tieude As String = ""
                tieude = "DANH SÁCH SINH VIÊN XÉT CẤP HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
                Dim tieude2 As String = ""
                Dim tieude3 As String = ""
                ' Here the title names the selected semester and year directly, unlike the
                ' next-term title in cmdPrint_ds2.
                If cmbHoc_ky.SelectedValue = 1 Then
                    tieude2 = "HỌC KỲ 1 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    tieude2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                End If
                tieude3 = "(Kèm theo Quyết định số:           /QĐ-ĐHMAU ngày ..........tháng......... năm .......... của Hiệu Trưởng trường ĐHMAU)"
                ' Sorting starts with Ten_he and Ten_khoa so the report can group by system and
                ' faculty. ID_sv comes last so rows with equal scores still print in a fixed
                ' order.
                tblData.DefaultView.Sort = "Ten_he,Ten_khoa,Ten_lop ASC, ID_xep_loai_hb ,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC, TBCHT10_HB DESC, ID_sv"
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_HocBong_TheoKhoa", tblData.DefaultView, tieude, tieude2, tieude3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            Else
                Thongbao("Bạn hãy chọn khoa cần in", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints one list covering every faculty for the selected system.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            If cmbID_he.SelectedIndex >= 0 Then
                Dim dsID_Phanbo As String = "0,"

                ' Selecting each faculty runs cmbID_khoa_SelectedIndexChanged, which reloads
                ' cmbID_phan_bo for that faculty and the current system. The inner loop therefore
                ' gathers every faculty's allocations. An allocation linked to classes in several
                ' faculties is appended once per faculty.
                For j As Integer = 0 To cmbID_khoa.Items.Count - 1
                    cmbID_khoa.SelectedIndex = j
                    For i As Integer = 0 To cmbID_phan_bo.Items.Count - 1
                        cmbID_phan_bo.SelectedIndex = i
                        dsID_Phanbo &= cmbID_phan_bo.SelectedValue.ToString + ","
                    Next
                Next

                ' The faculty box is left on its last item, and cmbID_phan_bo holds that faculty's
                ' allocations.
                If dsID_Phanbo <> "" Then dsID_Phanbo = Mid(dsID_Phanbo, 1, Len(dsID_Phanbo) - 1)
                Cursor = Cursors.WaitCursor
                Dim objDanhsach As New DanhSachHocBong_Bussines
                Dim tblData As DataTable = objDanhsach.HienThi_TELVILIODanhSachHocBong_DuocNhan(dsID_Phanbo)
                tblData.Columns.Add("Ghi_chu", GetType(String))
                For i As Integer = 0 To tblData.Rows.Count - 1
                    If Not IsDBNull(tblData.Rows(i)("Bo_sung_hb")) AndAlso tblData.Rows(i)("Bo_sung_hb") Then
                        tblData.Rows(i)("Ghi_chu") = "Nhận học bổng bổ sung"
                    End If
                Next
                Dim tieude As String = ""
                tieude = "DANH SÁCH SINH VIÊN ĐƯỢC HƯỞNG HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
                Dim tieude2 As String = ""
                Dim tieude3 As String = ""
                If cmbHoc_ky.SelectedValue = 1 Then
                    tieude2 = "HỌC KỲ 1 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    tieude2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                End If
                tieude3 = "(Kèm theo Quyết định số:           /QĐ-ĐHMAU ngày ..........tháng......... năm .......... của Hiệu Trưởng trường ĐHMAU)"
                ' Ten_he is not in this key, unlike the per-faculty print, because one system is
                ' selected.
                tblData.DefaultView.Sort = "Ten_khoa,Ten_lop ASC, ID_xep_loai_hb ,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC, TBCHT10_HB DESC, ID_sv"
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_HocBong_TheoKhoa", tblData.DefaultView, tieude, tieude2, tieude3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            Else
                Thongbao("Bạn hãy chọn hệ cần in", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Runs with no selection check. For each system in cmbID_he it appends whatever cmbID_phan_bo
    ''' lists after that system is selected.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Dim dsID_Phanbo As String = "0,"

            ' The faculty box is not moved here. cmbID_khoa_SelectedIndexChanged also reads
            ' cmbID_he, so the allocation list depends on the selected faculty together with each
            ' system.
            For j As Integer = 0 To cmbID_he.Items.Count - 1
                cmbID_he.SelectedIndex = j
                For i As Integer = 0 To cmbID_phan_bo.Items.Count - 1
                    cmbID_phan_bo.SelectedIndex = i
                    dsID_Phanbo &= cmbID_phan_bo.SelectedValue.ToString + ","
                Next
            Next
            If dsID_Phanbo <> "" Then dsID_Phanbo = Mid(dsID_Phanbo, 1, Len(dsID_Phanbo) - 1)
            Cursor = Cursors.WaitCursor
            Dim objDanhsach As New DanhSachHocBong_Bussines
            Dim tblData As DataTable = objDanhsach.HienThi_TELVILIODanhSachHocBong_DuocNhan(dsID_Phanbo)

            tblData.Columns.Add("Ghi_chu", GetType(String))
            For i As Integer = 0 To tblData.Rows.Count - 1
                If Not IsDBNull(tblData.Rows(i)("Bo_sung_hb")) AndAlso tblData.Rows(i)("Bo_sung_hb") Then
                    tblData.Rows(i)("Ghi_chu") = "Nhận học bổng bổ sung"
                End If
            Next
            Dim tieude As String = ""
            tieude = "DANH SÁCH SINH VIÊN ĐƯỢC HƯỞNG HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
            Dim tieude2 As String = ""
            Dim tieude3 As String = ""
            If cmbHoc_ky.SelectedValue = 1 Then
                tieude2 = "HỌC KỲ 1 NĂM HỌC " & cmbNam_hoc.Text
            Else
                tieude2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
            End If
            tieude3 = "(Kèm theo Quyết định số:           /QĐ-ĐHMAU ngày ..........tháng......... năm .......... của Hiệu Trưởng trường ĐHMAU)"
            tblData.DefaultView.Sort = "Ten_khoa,Ten_lop ASC, ID_xep_loai_hb ,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC, TBCHT10_HB DESC, ID_sv"
            Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_HocBong_TheoKhoa", tblData.DefaultView, tieude, tieude2, tieude3, "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
            Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Requires a faculty to be selected, then walks every system while keeping that faculty. The
    ''' report is sorted by system first.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            If cmbID_khoa.SelectedIndex > -1 Then
                Dim dsID_Phanbo As String = "0,"

                For j As Integer = 0 To cmbID_he.Items.Count - 1
                    cmbID_he.SelectedIndex = j
                    For i As Integer = 0 To cmbID_phan_bo.Items.Count - 1
                        cmbID_phan_bo.SelectedIndex = i
                        dsID_Phanbo &= cmbID_phan_bo.SelectedValue.ToString + ","
                    Next
                Next
                If dsID_Phanbo <> "" Then dsID_Phanbo = Mid(dsID_Phanbo, 1, Len(dsID_Phanbo) - 1)
                Cursor = Cursors.WaitCursor
                Dim objDanhsach As New DanhSachHocBong_Bussines
                Dim tblData As DataTable = objDanhsach.HienThi_TELVILIODanhSachHocBong_DuocNhan(dsID_Phanbo)
                tblData.Columns.Add("Ghi_chu", GetType(String))
                For i As Integer = 0 To tblData.Rows.Count - 1
                    If Not IsDBNull(tblData.Rows(i)("Bo_sung_hb")) AndAlso tblData.Rows(i)("Bo_sung_hb") Then
                        tblData.Rows(i)("Ghi_chu") = "Nhận học bổng bổ sung"
                    End If
                Next
                Dim tieude As String = ""
                tieude = "DANH SÁCH SINH VIÊN ĐƯỢC HƯỞNG HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
                Dim tieude2 As String = ""
                Dim tieude3 As String = ""
                If cmbHoc_ky.SelectedValue = 1 Then
                    tieude2 = "HỌC KỲ 1 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    tieude2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                End If
                tieude3 = "(Kèm theo Quyết định số:           /QĐ-ĐHMAU ngày ..........tháng......... năm .......... của Hiệu Trưởng trường ĐHMAU)"
                tblData.DefaultView.Sort = "Ten_he,Ten_khoa,Ten_lop ASC, ID_xep_loai_hb ,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC, TBCHT10_HB DESC, ID_sv"
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_HocBong_TheoKhoa", tblData.DefaultView, tieude, tieude2, tieude3, "", "", "", "", False)

                    frm.ShowDialog(False, Nothing)
                End Using


            Else
                Thongbao("Bạn hãy chọn khoa cần in", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub


    Private Sub cmdPrint_ds1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_ds1.ItemClick
        Try
            ' An ID_hb of 0 or less means no fund has been chosen yet, so the user is prompted
            ' instead.
            If mQuy_hb.ID_hb > 0 Then
                Cursor = Cursors.WaitCursor
                ' The business object takes the user's class list together with the semester and
                ' year texts. The eligible students are therefore drawn only from classes in
                ' gobjUser.dsID_lop.
                Dim objBus As New DanhSachHocBong_Bussines(gobjUser.dsID_lop, cmbHoc_ky.Text, cmbNam_hoc.Text)
                Dim tbl As DataView = objBus.TongHop_DanhSachSV_DuDieuKien_HocBong(mQuy_hb.ID_hb).DefaultView


                Dim tieude_1 As String = ""
                tieude_1 = "DANH SÁCH SINH VIÊN ĐỦ TIÊU CHUẨN XÉT HỌC BỔNG KHUYẾN KHÍCH"

                Dim tieude_2 As String = ""
                Dim tieude_3 As String = ""
                If cmbHoc_ky.SelectedValue = 1 Then
                    tieude_2 = "HỌC KỲ 2" & " NĂM HỌC " & cmbNam_hoc.Text
                Else
                    ' Substring(5) skips the first year and the dash. For "1111-1112" the title
                    ' year becomes "1112-1113". The text needs at least six characters, and the
                    ' part after the dash must be numeric.
                    tieude_2 = "HỌC KỲ 1" & " NĂM HỌC " & cmbNam_hoc.Text.Substring(5) & "-" & (CInt(cmbNam_hoc.Text.Substring(5)) + 1).ToString
                End If

                If cmbID_khoa.Text <> "" Then
                    ' Filters on the faculty's display name, not its ID. A blank faculty box keeps
                    ' every faculty and leaves the third title line empty.
                    tbl.RowFilter = "Ten_khoa='" & cmbID_khoa.Text & "'"
                    tieude_3 = "KHOA " & cmbID_khoa.Text.ToUpper
                End If


                tbl.Sort = "Ten_he,Ten_khoa,Ten_lop ASC ,ID_xep_loai_hb,TBCHT_HB DESC,Tong_diem_rl DESC"
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_HocBong_TheoKhoa", tbl, tieude_1, tieude_2, tieude_3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Thongbao("Bạn hãy chọn Quỹ và học kỳ năm học xét học bổng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads cmbID_phan_bo with the allocations for the selected system, faculty, fund, semester
    ''' and year. The print handlers trigger it indirectly when they move cmbID_khoa.
    ''' </summary>
    Private Sub cmbID_khoa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_khoa.SelectedIndexChanged
        Try
            ' If any of the three boxes has no value, the handler stops and cmbID_phan_bo keeps
            ' its previous items. This can happen while the boxes are still being bound.
            If (cmbID_he.SelectedValue Is Nothing) Or (cmbID_quy.SelectedValue Is Nothing) Or (cmbID_khoa.SelectedValue Is Nothing) Then Exit Sub
            Dim objDanhMuc As New DanhMuc_Bussines

            Dim tblDanhMuc As New DataTable
            tblDanhMuc.Columns.Add("ID_phan_bo")
            tblDanhMuc.Columns.Add("Ten_phan_bo")

            Dim objQuyHocBongPhanBo_Bussines As New QuyHocBongPhanBo_Bussines(mQuy_hb.ID_hb, gobjUser.dsID_lop)
            ' Joins classes to allocations through the class-allocation link, and allocations to
            ' funds. It keeps only allocations whose fund matches the chosen fund, semester and
            ' year and whose classes belong to the chosen system and faculty. Single quotes in the
            ' year text are doubled so the literal stays valid.
            Dim tbl As DataTable = objDanhMuc.DanhMuc_Load("SELECT DISTINCT C.* FROM STU_Lop A " & _
                                                    " INNER JOIN STU_QuyHocBongPhanBoLop B ON A.ID_lop = B.ID_lop " & _
                                                    " INNER JOIN STU_QuyHocBongPhanBo C ON C.ID_phan_bo = B.ID_phan_bo " & _
                                                    " INNER JOIN STU_QuyHocBong D ON D.ID_hb = C.ID_hb " & _
                                                    " WHERE A.ID_he = " & cmbID_he.SelectedValue.ToString & " AND A.ID_khoa=" & cmbID_khoa.SelectedValue.ToString & " AND D.ID_quy = " & cmbID_quy.SelectedValue.ToString & " AND D.Hoc_ky=" & cmbHoc_ky.SelectedValue.ToString & " AND D.Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "'")

            ' Only the ID and name are copied into a two-column table, so the combo binds to just
            ' those fields.
            Dim dr As DataRow
            For Each r As DataRow In tbl.Rows
                dr = tblDanhMuc.NewRow
                dr("ID_phan_bo") = r("ID_phan_bo")
                dr("Ten_phan_bo") = r("Ten_phan_bo")
                tblDanhMuc.Rows.Add(dr)
            Next
            ' Marks the copied rows as unchanged before they are bound.
            tblDanhMuc.AcceptChanges()
            ' The flag is False only while FillCombo rebinds cmbID_phan_bo.
            Filled_CmbID_phan_bo = False
            FillCombo(cmbID_phan_bo, tblDanhMuc)
            Filled_CmbID_phan_bo = True
        Catch ex As Exception
            ' Rethrows to the caller. When a print loop set SelectedIndex, the error reaches that
            ' handler's Catch and is shown there.
            Throw ex
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Prints the eligible students for the chosen fund through a separate report and data call
    ''' from cmdPrint_ds1.
    ''' </summary>
    Private Sub cmdPrint_List_HB_Du_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_List_HB_Du.ItemClick
        Try
            If mQuy_hb.ID_hb > 0 Then
                Cursor = Cursors.WaitCursor
                Dim objBus As New DanhSachHocBong_Bussines(gobjUser.dsID_lop, cmbHoc_ky.Text, cmbNam_hoc.Text)
                Dim tbl As DataView = objBus.DanhSachSV_DuDieuKien_HetXuat(mQuy_hb.ID_hb).DefaultView


                Dim tieude_1 As String = ""
                tieude_1 = "DANH SÁCH SINH VIÊN ĐỦ TIÊU CHUẨN XÉT HỌC BỔNG KHUYẾN KHÍCH (HẾT XUẤT)"

                Dim tieude_2 As String = ""
                Dim tieude_3 As String = ""
                ' The title uses the semester and year texts exactly as shown, rather than naming
                ' the following term as cmdPrint_ds1 does.
                tieude_2 = "HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text
                If cmbID_khoa.Text <> "" Then
                    tbl.RowFilter = "Ten_khoa='" & cmbID_khoa.Text & "'"
                    tieude_3 = "KHOA " & cmbID_khoa.Text.ToUpper
                End If
                ' Same grouping as cmdPrint_ds1: system, faculty and class first, then
                ' classification, then scores from high to low.
                tbl.Sort = "Ten_he,Ten_khoa,Ten_lop ASC ,ID_xep_loai_hb, TBCHT_HB DESC,Tong_diem_rl DESC"

                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_ELRAVIA_STU_DanhSachSinhVien_DuHocBong_TheoKhoa", tbl, tieude_1, tieude_2, tieude_3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Thongbao("Bạn hãy chọn Quỹ và học kỳ năm học xét học bổng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
