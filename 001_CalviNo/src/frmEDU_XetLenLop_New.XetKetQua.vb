' Handlers on this partial form compute, import, save and lock per-student results kept in
' Mark_XetLenLop for the term picked in cmbHoc_ky and cmbNam_hoc. cmdXetKQ_Click walks each class
' ticked in trvLop. For each class it asks DanhSachXetLenLop_Bussines for results, clears earlier
' rows, then derives a Canh_bao level and reason text per student and inserts a row when none
' exists. The two import handlers copy levels from tinchi.dbo.udeKetQua into the matching term and
' the term after it. Save, lock and unlock act only on grid rows ticked in Chon, and reload
' through Load_KetQuaXet when at least one row was ticked.
Imports System.Data
Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports ESS.Bussines
Imports TorvoLor
Imports System.Threading
Imports System.Resources
Imports ESSUtility
Imports ESS.Objects

Partial Public Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds results class by class, with a two-level progress bar: one level for classes, one for
    ''' the students of the current class. Any exception, including one thrown inside the loops,
    ''' ends the whole run in the outer Catch, and rows already inserted stay in the database.
    ''' </summary>
    Private Sub cmdXetKQ_Click(sender As Object, e As EventArgs) Handles cmdXetKQ.Click
        Try
            ' An empty checked-class list ends the handler before any data is loaded.
            If trvLop.Get_ID_lop_checked = "" Then
                Thongbao("Bạn phải tích chọn danh sách lớp cần tổng hợp!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            ' Both term and year text must be non-blank; otherwise only the message in the Else
            ' branch is shown.
            If (cmbNam_hoc.Text.Trim <> "" And cmbHoc_ky.Text.Trim <> "") Then
                Dim clsProcessBar As New lorlaVia_ProgressBar
                ' The Finally closes the progress bar even when a class fails, before the outer
                ' Catch shows the error.
                Try

                ' The two checked lists are read in parallel by index, so ArrID_dt(pos_L) belongs
                ' to arrLop(pos_L). A second list with fewer entries throws an index error that
                ' the outer Catch reports.
                Dim arrLop As String() = trvLop.ID_lop_list_checked.Split(",")
                Dim ArrID_dt As String() = trvLop.arrID_dt_list_checked.Split(",")

                clsProcessBar.Master_Max = arrLop.Length

                For pos_L = 0 To arrLop.Length - 1
                    clsDSXetLenLop = New DanhSachXetLenLop_Bussines

                    ' The class's student list goes into the form field mdtDanhSachSinhVien and is
                    ' handed to the business object built on the next line.
                    Dim Ds1DanhSachSV_Bussines As New DanhSachSinhVien_Bussines(arrLop(pos_L), False)
                    mdtDanhSachSinhVien = Ds1DanhSachSV_Bussines.Danh_sach_sinh_vien

                    clsDSXetLenLop = New DanhSachXetLenLop_Bussines(gobjUser.ID_dv, arrLop(pos_L), 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, ArrID_dt(pos_L), mdtDanhSachSinhVien)
                    ' XetLenLop returns a table whose DefaultView gives index access to the rows
                    ' read below, such as Ly_do, Thoi_hoc and the credit and average columns.
                    Dim dt As DataView = clsDSXetLenLop.XetLenLop(cmbHoc_ky.Text, cmbNam_hoc.Text, gobjUser.ID_Bomon, 0, True).DefaultView

                    Dim dk As String = "WHERE 1=1"
                    If trvLop.ID_he > 0 Then
                        dk += " AND ID_he=" & trvLop.ID_he
                    End If
                    If trvLop.Khoa_hoc > 0 Then
                        dk += "  AND Khoa_hoc=" & trvLop.Khoa_hoc
                    End If
                    If trvLop.ID_chuyen_nganh > 0 Then
                        dk += "  AND ID_chuyen_nganh=" & trvLop.ID_chuyen_nganh
                    End If
                    If trvLop.ID_Lop > 0 Then
                        dk += " AND a.ID_Lop=" & trvLop.ID_Lop
                    End If

                    ' Runs once per class before its rows are processed, so the existence check
                    ' made before each insert sees the class after this clearing step.
                    clsDSXetLenLop.Delete_XetLenLop_KhiTongHop_TheoSinhVien(cmbHoc_ky.Text, cmbNam_hoc.Text, arrLop(pos_L))

                    ' These are declared once per class but reset or overwritten for every student
                    ' before use.
                    Dim Canh_bao As Integer = 0
                    Dim Canh_bao_HD As Integer = 0
                    Dim Lan_canh_bao As Integer = 0

                    clsProcessBar.Slave_Max = dt.Count

                    For iRow = 0 To dt.Count - 1
                        Dim Update As Boolean = False

                        If dt.Item(iRow).Item("Id_sv") = 2402 Then
                            dt.Item(iRow).Item("Id_sv") = 2402
                        End If
                        Canh_bao_HD = 0
                        Lan_canh_bao = 0
                        Dim Ly_do_HD As String = ""
                        Dim Ly_do_Xet_Hoi_Dong As String = ""
                        Dim LD_Canh_Bao_Truoc As String = ""
                        ' Returns the student's earlier warning level for this term and year;
                        ' LD_Canh_Bao_Truoc is passed in and then used as the earlier reason text.
                        Canh_bao = clsDSXetLenLop.getLan_canh_bao(cmbHoc_ky.Text, cmbNam_hoc.Text, dt.Item(iRow).Item("ID_SV"), LD_Canh_Bao_Truoc)

                        ' Defaults when nothing below changes them: the reason stays the earlier
                        ' one, and Canh_bao_HD keeps the earlier level for the whole row, even
                        ' after Canh_bao is recalculated.
                        Ly_do_HD = LD_Canh_Bao_Truoc

                        Canh_bao_HD = Canh_bao

                        ' A non-blank Ly_do marks the student for this term. The reason becomes
                        ' "Hoc_ky(Nam_hoc): Ly_do", with the earlier reason added after "| " when
                        ' there is one; for term 2 the text starts "2(" followed by the year text.
                        If dt.Item(iRow).Item("Ly_do").ToString.Trim <> "" Then
                            If LD_Canh_Bao_Truoc <> "" Then
                                Ly_do_HD = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & dt.Item(iRow).Item("Ly_do") & "| " & LD_Canh_Bao_Truoc
                            Else
                                Ly_do_HD = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & dt.Item(iRow).Item("Ly_do")
                            End If

                            ' Thoi_hoc forces level 3 whatever the earlier level was. Otherwise
                            ' the level rises by one with no upper limit: earlier 1 gives 2,
                            ' earlier 3 gives 4. Lan_canh_bao is set to 1 in that case.
                            If dt.Item(iRow).Item("Thoi_hoc") Then
                                Canh_bao = 3
                                Lan_canh_bao = 3
                            Else
                                Canh_bao = Canh_bao + 1

                                Lan_canh_bao = 1
                                Update = True
                            End If
                        Else
                            ' Blank Ly_do clears an earlier level of 1, 2 or 3 to 0 and writes a
                            ' clearing reason into Ly_do_Xet_Hoi_Dong, the only place it gets a
                            ' value. Any other earlier level, such as 0 or 4, keeps its value and
                            ' the earlier reason.
                            If Canh_bao = 1 Then
                                Canh_bao = 0
                                Lan_canh_bao = 0
                                Ly_do_Xet_Hoi_Dong = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & "Được xóa cảnh báo "
                                Ly_do_HD = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & "Được xóa cảnh báo | " & LD_Canh_Bao_Truoc
                                Update = False
                            ElseIf Canh_bao = 2 Then
                                Canh_bao = 0
                                Lan_canh_bao = 0
                                Ly_do_Xet_Hoi_Dong = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & "Được xóa cảnh báo"
                                Ly_do_HD = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & "Được xóa cảnh báo" & "| " & LD_Canh_Bao_Truoc
                                Update = False
                            ElseIf Canh_bao = 3 Then
                                Canh_bao = 0
                                Lan_canh_bao = 0
                                Ly_do_Xet_Hoi_Dong = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & "Được xóa cảnh báo"
                                Ly_do_HD = cmbHoc_ky.Text & "(" & cmbNam_hoc.Text & "): " & "Được xóa cảnh báo" & "| " & LD_Canh_Bao_Truoc
                                Update = False
                            End If
                        End If

                        ' Inserts only when the business object finds no existing row for this
                        ' student, term and year, so such a row is left unchanged.
                        If clsDSXetLenLop.KiemTraTonTai_CanhBao(dt(iRow).Item("ID_sv"), cmbHoc_ky.Text, cmbNam_hoc.Text) = False Then
                            ' The new level goes in as Canh_bao and the earlier level as
                            ' Canh_bao_HD. TBCHT_Nam is prefixed with "0", so an empty value
                            ' becomes "0" and 3.5 becomes "03.5".
                            clsDSXetLenLop.Insert_XetLenLop_KhiTongHop(dt(iRow).Item("ID_sv"), cmbHoc_ky.Text, cmbNam_hoc.Text, Canh_bao, dt(iRow).Item("Ly_do"),
                                                                       dt(iRow).Item("So_TCTL"), dt(iRow).Item("TBCTL"), dt(iRow).Item("So_TCHT"),
                                                                       dt(iRow).Item("TBCHT_Ky"), 1, dt(iRow).Item("Xephang_Nam_daoTao"), Ly_do_HD, dt(iRow).Item("TBCHT_Ky_Truoc"), Ly_do_Xet_Hoi_Dong, dt(iRow).Item("TBCTL_Ky"), dt(iRow).Item("TBCTL_Ky_Truoc"), dt(iRow).Item("So_TC_No"), dt(iRow).Item("ID_xep_hang"), dt(iRow).Item("ID_xep_loai"), Lan_canh_bao, dt(iRow).Item("So_TCHT_Ky"), Canh_bao_HD, "0" & dt(iRow).Item("TBCHT_Nam").ToString())
                        End If
                        ' Reports both positions, the class index and the row index within that
                        ' class, against Master_Max and Slave_Max.
                        clsProcessBar.Show(pos_L, iRow, "Tiến trình thực hiện")
                    Next
                Next

                Finally
                clsProcessBar.Close()
                End Try

                ' Reached only when every class finished, because an exception jumps past this
                ' call to the outer Catch.
                Load_KetQuaXet()
            Else
                Thongbao("Bạn hãy chọn học kỳ và năm học trước khi xét thôi học !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao("Lỗi xảy ra: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to cmdImport2 and runs the same statements as cmdImport1_Click.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles cmdImport2.Click
        Try
            ' Rows come ordered by Idcode and are written in that order, so a later row for the
            ' same student and term overwrites an earlier one.
            Dim sqlSelect As String = "select a.*,b.MaSV,c.ID_sv FROM tinchi.dbo.udeKetQua a INNER JOIN tinchi.dbo.udeHoSoSv b ON a.Mahs=b.MaHS INNER JOIN STU_HoSoSinhVien c ON b.Masv=c.Ma_sv ORDER BY Idcode"
            Dim clsDanhMuc As New DanhMuc_Bussines
            Dim dt1 As DataTable = clsDanhMuc.DanhMuc_Load(sqlSelect)

            For i = 0 To dt1.Rows.Count - 1
                ' Rows with an empty IDCode are skipped because the substrings below need at least
                ' five characters. A shorter non-empty code throws, which ends the import with
                ' earlier rows already written.
                If dt1.Rows(i)("IDCode").ToString = "" Then
                    Continue For
                End If

                Dim Hoc_ky_thi As Integer = 0
                Dim Nam_hoc_thi As String = ""

                Dim Hoc_ky As Integer = 0
                Dim Nam_hoc As String = ""
                Dim Ket_Qua_Cu As Integer = 0
                Dim Ket_Qua_HD_Cu As Integer = 0

                Dim Lan_cb As Integer = 0
                Dim Lan_cb_HD As Integer = 0

                Dim ID_sv As Integer = 0

                ID_sv = dt1.Rows(i)("ID_sv")

                ' The first four characters are the start year Y and the fifth is the term: a code
                ' "Y2…" gives Hoc_ky 2 and Nam_hoc "Y-(Y+1)".
                Hoc_ky = dt1.Rows(i)("IDCode").ToString.Substring(4, 1)
                Nam_hoc = dt1.Rows(i)("IDCode").ToString.Substring(0, 4) & "-" & CType(dt1.Rows(i)("IDCode").ToString.Substring(0, 4), Integer) + 1

                ' The following term is derived from the current one: term 1 is followed by term 2
                ' of the same year, and any other term by term 1 of "(Y+1)-(Y+2)".
                If Hoc_ky = 1 Then
                    Hoc_ky_thi = 2
                    Nam_hoc_thi = Nam_hoc
                Else
                    Hoc_ky_thi = 1
                    Nam_hoc_thi = CType(dt1.Rows(i)("IDCode").ToString.Substring(0, 4), Integer) + 1 & "-" & CType(dt1.Rows(i)("IDCode").ToString.Substring(0, 4), Integer) + 2
                End If


                Ket_Qua_Cu = dt1.Rows(i)("KetQua")
                Ket_Qua_HD_Cu = dt1.Rows(i)("KetQuaHD")

                ' Maps KetQua to Lan_cb: 1 becomes 0, 2 becomes 1, and any other value, such as 0
                ' or 3, is kept as is. KetQuaHD is mapped to Lan_cb_HD the same way below.
                If Ket_Qua_Cu = 1 Then
                    Lan_cb = Ket_Qua_Cu - 1
                ElseIf Ket_Qua_Cu = 2 Then
                    Lan_cb = Ket_Qua_Cu - 1
                Else
                    Lan_cb = Ket_Qua_Cu
                End If

                If Ket_Qua_HD_Cu = 1 Then
                    Lan_cb_HD = Ket_Qua_HD_Cu - 1
                ElseIf Ket_Qua_HD_Cu = 2 Then
                    Lan_cb_HD = Ket_Qua_HD_Cu - 1
                Else
                    Lan_cb_HD = Ket_Qua_HD_Cu
                End If


                ' Two updates per student: the following term's Muc_canh_bao_ky_truoc gets
                ' Lan_cb_HD, and the current term gets all four values. An update whose keys match
                ' no row changes nothing.
                If ID_sv > 0 Then
                    Dim sqlUpdate As String = "UPDATE Mark_XetLenLop Set Muc_canh_bao_ky_truoc=" & Lan_cb_HD.ToString & " WHERE Hoc_ky=" & Hoc_ky_thi.ToString & " AND Nam_hoc='" & Nam_hoc_thi & "' AND ID_sv=" & ID_sv.ToString
                    Dim sqlUpdatekqx As String = "UPDATE Mark_XetLenLop Set Ket_qua=" & Ket_Qua_Cu.ToString & ", Ket_qua_hd=" & Ket_Qua_HD_Cu.ToString & ", Lan_canh_bao=" & Lan_cb.ToString & ", Lan_canh_bao_hd=" & Lan_cb_HD.ToString & " WHERE Hoc_ky=" & Hoc_ky.ToString & " AND Nam_hoc='" & Nam_hoc & "' AND ID_sv=" & ID_sv.ToString
                    clsDanhMuc.Execute(sqlUpdate)
                    clsDanhMuc.Execute(sqlUpdatekqx)
                End If
            Next

            ' Shown once after all rows; an exception shows its message instead.
            Thongbao("Thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the council level Lan_canh_bao_hd for each ticked row through
    ''' CapNhat_XetLenLop_HoiDong, one call per row.
    ''' </summary>
    Private Sub cmdSaveHD_Click(sender As Object, e As EventArgs) Handles cmdSaveHD.Click
        Try
            If grvDanhSach_CB1.DataSource Is Nothing Then
                Exit Sub
            End If

            Dim Lich_Bussines As New Diem_Bussines
            Dim dtSource As DataView

            ' Only rows that pass the grid's current filter are read, so ticked rows hidden by a
            ' filter are not saved.
            dtSource = GetFilteredDataView(grcDanhSach_Lan1)

            Dim IsUpdate As Boolean = False
            For idx = 0 To dtSource.Count - 1
                ' Chon is used directly as a Boolean, so a row with no value in Chon throws and
                ' the outer Catch reports it.
                If dtSource.Item(idx).Item("Chon") Then
                    Lich_Bussines.CapNhat_XetLenLop_HoiDong(dtSource.Item(idx).Item("ID_sv"), dtSource.Item(idx).Item("Hoc_ky"), dtSource.Item(idx).Item("Nam_hoc"), dtSource.Item(idx).Item("Lan_canh_bao_hd"))
                    IsUpdate = True
                End If
            Next

            ' Without a ticked row there is no message and the grid is not reloaded.
            If IsUpdate = True Then
                Thongbao("Cập nhật KQ xét của hội đồng thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Load_KetQuaXet()
            End If
        Catch ex As Exception
            Thongbao("Lỗi xuất hiện: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Lock to 1 in Mark_XetLenLop for each ticked, filter-visible row, matched on student,
    ''' term and year.
    ''' </summary>
    Private Sub cmdLock_Click(sender As Object, e As EventArgs) Handles cmdLock.Click
        Try
            If grvDanhSach_CB1.DataSource Is Nothing Then
                Exit Sub
            End If

            Dim Lich_Bussines As New Diem_Bussines
            Dim clsDanhMuc As New DanhMuc_Bussines

            Dim dtSource As DataView

            dtSource = GetFilteredDataView(grcDanhSach_Lan1)

            Dim IsUpdate As Boolean = False
            Dim sSQL As String = ""
            For idx = 0 To dtSource.Count - 1
                If dtSource.Item(idx).Item("Chon") Then
                    ' ID_sv and Hoc_ky are converted to whole numbers, and single quotes in
                    ' Nam_hoc are doubled so the year text stays inside its quoted literal in the
                    ' SQL.
                    clsDanhMuc.Execute("UPDATE Mark_XetLenLop SET Lock=1 where ID_sv=" & Convert.ToInt64(dtSource.Item(idx).Item("ID_sv")).ToString & " AND Hoc_ky=" & Convert.ToInt64(dtSource.Item(idx).Item("Hoc_ky")).ToString & " AND Nam_hoc='" & dtSource.Item(idx).Item("Nam_hoc").ToString.Replace("'", "''") & "'")
                    IsUpdate = True
                End If
            Next

            If IsUpdate = True Then
                Thongbao("Khóa dữ liệu thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Load_KetQuaXet()
            End If
        Catch ex As Exception
            Thongbao("Lỗi xuất hiện: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cmdLock_Click that sets Lock back to 0 for the same ticked, filter-visible rows.
    ''' </summary>
    Private Sub cmdUnlock_Click(sender As Object, e As EventArgs) Handles cmdUnlock.Click
        Try
            If grvDanhSach_CB1.DataSource Is Nothing Then
                Exit Sub
            End If

            Dim Lich_Bussines As New Diem_Bussines
            Dim clsDanhMuc As New DanhMuc_Bussines

            Dim dtSource As DataView

            dtSource = GetFilteredDataView(grcDanhSach_Lan1)

            Dim IsUpdate As Boolean = False
            Dim sSQL As String = ""
            For idx = 0 To dtSource.Count - 1
                If dtSource.Item(idx).Item("Chon") Then
                    ' Built the same way as the lock statement, with only the Lock value
                    ' differing.
                    clsDanhMuc.Execute("UPDATE Mark_XetLenLop SET Lock=0 where ID_sv=" & Convert.ToInt64(dtSource.Item(idx).Item("ID_sv")).ToString & " AND Hoc_ky=" & Convert.ToInt64(dtSource.Item(idx).Item("Hoc_ky")).ToString & " AND Nam_hoc='" & dtSource.Item(idx).Item("Nam_hoc").ToString.Replace("'", "''") & "'")
                    IsUpdate = True
                End If
            Next

            If IsUpdate = True Then
                Thongbao("Mở khóa dữ liệu thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Load_KetQuaXet()
            End If
        Catch ex As Exception
            Thongbao("Lỗi xuất hiện: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Imports earlier results from the udeKetQua join, the same work that cmdImport2 triggers.
    ''' </summary>
    Private Sub cmdImport1_Click(sender As Object, e As EventArgs) Handles cmdImport1.Click
        Try
            Dim sqlSelect As String = "select a.*,b.MaSV,c.ID_sv FROM tinchi.dbo.udeKetQua a INNER JOIN tinchi.dbo.udeHoSoSv b ON a.Mahs=b.MaHS INNER JOIN STU_HoSoSinhVien c ON b.Masv=c.Ma_sv ORDER BY Idcode"
            Dim clsDanhMuc As New DanhMuc_Bussines
            Dim dt1 As DataTable = clsDanhMuc.DanhMuc_Load(sqlSelect)

            For i = 0 To dt1.Rows.Count - 1
                If dt1.Rows(i)("IDCode").ToString = "" Then
                    Continue For
                End If

                Dim Hoc_ky_thi As Integer = 0
                Dim Nam_hoc_thi As String = ""

                Dim Hoc_ky As Integer = 0
                Dim Nam_hoc As String = ""
                Dim Ket_Qua_Cu As Integer = 0
                Dim Ket_Qua_HD_Cu As Integer = 0

                Dim Lan_cb As Integer = 0
                Dim Lan_cb_HD As Integer = 0

                Dim ID_sv As Integer = 0

                ID_sv = dt1.Rows(i)("ID_sv")

                Hoc_ky = dt1.Rows(i)("IDCode").ToString.Substring(4, 1)
                Nam_hoc = dt1.Rows(i)("IDCode").ToString.Substring(0, 4) & "-" & CType(dt1.Rows(i)("IDCode").ToString.Substring(0, 4), Integer) + 1

                If Hoc_ky = 1 Then
                    Hoc_ky_thi = 2
                    Nam_hoc_thi = Nam_hoc
                Else
                    Hoc_ky_thi = 1
                    ' For a term other than 1, the following year label shifts both years by one.
                    Nam_hoc_thi = CType(dt1.Rows(i)("IDCode").ToString.Substring(0, 4), Integer) + 1 & "-" & CType(dt1.Rows(i)("IDCode").ToString.Substring(0, 4), Integer) + 2
                End If


                Ket_Qua_Cu = dt1.Rows(i)("KetQua")
                Ket_Qua_HD_Cu = dt1.Rows(i)("KetQuaHD")

                If Ket_Qua_Cu = 1 Then
                    Lan_cb = Ket_Qua_Cu - 1
                ElseIf Ket_Qua_Cu = 2 Then
                    Lan_cb = Ket_Qua_Cu - 1
                Else
                    Lan_cb = Ket_Qua_Cu
                End If

                If Ket_Qua_HD_Cu = 1 Then
                    Lan_cb_HD = Ket_Qua_HD_Cu - 1
                ElseIf Ket_Qua_HD_Cu = 2 Then
                    Lan_cb_HD = Ket_Qua_HD_Cu - 1
                Else
                    Lan_cb_HD = Ket_Qua_HD_Cu
                End If


                ' Rows whose ID_sv is not positive are skipped without any update.
                If ID_sv > 0 Then
                    Dim sqlUpdate As String = "UPDATE Mark_XetLenLop Set Muc_canh_bao_ky_truoc=" & Lan_cb_HD.ToString & " WHERE Hoc_ky=" & Hoc_ky_thi.ToString & " AND Nam_hoc='" & Nam_hoc_thi & "' AND ID_sv=" & ID_sv.ToString
                    Dim sqlUpdatekqx As String = "UPDATE Mark_XetLenLop Set Ket_qua=" & Ket_Qua_Cu.ToString & ", Ket_qua_hd=" & Ket_Qua_HD_Cu.ToString & ", Lan_canh_bao=" & Lan_cb.ToString & ", Lan_canh_bao_hd=" & Lan_cb_HD.ToString & " WHERE Hoc_ky=" & Hoc_ky.ToString & " AND Nam_hoc='" & Nam_hoc & "' AND ID_sv=" & ID_sv.ToString
                    clsDanhMuc.Execute(sqlUpdate)
                    clsDanhMuc.Execute(sqlUpdatekqx)
                End If
            Next

            Thongbao("Thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub grvDanhSach_CB1_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles grvDanhSach_CB1.CustomDrawRowIndicator
        ' tu dong danh so thu tu dong
        If e.Info.IsRowIndicator Then
            ' Data row handles count from 0, so the first row shows 1.
            e.Info.DisplayText = (e.RowHandle + 1).ToString
        End If
    End Sub

End Class
