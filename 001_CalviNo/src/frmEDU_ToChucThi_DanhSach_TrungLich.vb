' Lets a user pick a semester, school year and registration round, then list that round's exam
' students, either all of them or only those from the schedule-conflict query, grouped by date,
' shift and period group. The user can tick rows to set or clear the Hoan_thi flag, build a
' re-marking list, open a make-up exam form for the focused row's subject, or export the grid to
' Excel. The combo handlers chain: semester or year changes refill the round combo, and searching
' reads the round combo's selected value. The Loader flag holds back that chain until the combos
' are filled during Load.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports System.Data.SqlClient

Public Class frmEDU_ToChucThi_DanhSach_TrungLich
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mID_mon As Integer = 0
    Private mID_thi As Integer = 0
    Private mTen_mon As String = ""
    Private mID_khoa As Integer = 0
    Private mTen_khoa As String = ""
    Private mPhong_thi As String = ""
    Private mPhong_thi_main As String = ""
    Private mNgay_thi As String = ""
    Private mDot_thi As Integer = 0
    Private mLan_thi As Integer = 0
    Private mID_phong_thi As Integer = 0
    ''' <summary>
    ''' False while the semester and year combos are being filled, so their SelectedIndexChanged
    ''' events (and cmdSearch_Click) return early instead of querying with half-filled combos.
    ''' </summary>
    Private Loader As Boolean = False
    Private clsTCThi As ESS.Bussines.TochucThi_Bussines
    Private clsDiem As New ESS.Bussines.Diem_Bussines()
    Private mdtDanhSachSinhVien As New DataTable
    ''' <summary>
    ''' Registration round used by searches; 0 when the round combo is empty, and a negative value
    ''' stops cmdSearch_Click before any query.
    ''' </summary>
    Private mKy_dang_ky As Integer = 0

    Private Sub lorlaVia_ToChucThiList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Delete-key handling is left to mdlCommon.HandleCombo_Delkey for the whole form.
            mdlCommon.HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub lorlaVia_ToChucThiList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Order matters: the combos are filled while Loader is still False, then Loader is
            ' raised and the round combo is filled once by an explicit call, because the fill
            ' itself is skipped by the guard.
            Call LoadComboBox()
            Loader = True
            Call cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
            ' Gives mdlCommon.SetQuyenTruyCap the lock and unlock buttons for access control.
            Call mdlCommon.SetQuyenTruyCap(cmdLock, cmdUnLock, Nothing, Nothing)
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub lorlaVia_ToChucThiList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A 90-degree angle makes the gradient run top to bottom from gBgColor1 to gBgColor2; the
        ' brush is disposed right after the fill.
        Dim br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        br.Dispose()
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' Sets Chon on each row of the DataView returned by mdlCommon.GetFilteredDataView; when it
        ' returns Nothing, nothing changes.
        Dim DtView As DataView = mdlCommon.GetFilteredDataView(grcDanhSachThi)
        If DtView IsNot Nothing Then
            Dim i As Integer
            For i = 0 To DtView.Count - 1
                DtView(i)("Chon") = chkAll.Checked
            Next
        End If
    End Sub

    Private Sub LoadComboBox()
        Try
            ' Any error here reaches the Load handler's catch, which shows the message.
            Call mdlCommon.Add_Hocky(cmbHoc_ky)
            Call mdlCommon.Add_Namhoc(cmbNam_hoc)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdPhucKhao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhucKhao.Click
        Try
            ' Runs only when there is an exam id, grid rows and at least one ESSTochucThi in
            ' clsTCThi; otherwise the click does nothing.
            If mID_thi > 0 Then
                If grvDanhSachThi.RowCount > 0 Then
                    Dim DtView As DataView = DirectCast(grvDanhSachThi.DataSource, DataView)
                    Dim i As Integer, idx As Integer = 0
                    If clsTCThi.Count > 0 Then
                        Dim clsTocThi As ESS.Objects.ESSTochucThi = New ESS.Objects.ESSTochucThi
                        clsTocThi = clsTCThi.get_ToChucThi(0)
                        ' Starts from the re-marking list already stored for this exam, then
                        ' appends one row per ticked student.
                        Dim Dt As DataTable = clsTCThi.DanhSachSinhVienPhucKhao(mID_thi)
                        For i = 0 To DtView.Count - 1
                            If CBool(DtView(i)("Chon")) Then
                                ' A negative Tim_idx means the student's ID_ds_thi is not yet in
                                ' the first exam's re-marking list, so only new students are
                                ' appended and duplicates are skipped.
                                If clsTocThi.dsPhucKhao.Tim_idx(DtView(i)("ID_ds_thi")) < 0 Then
                                    Dim Row As DataRow = Dt.NewRow
                                    Row("ID_sv") = False
                                    Row("ID_sv") = DtView(i)("ID_sv")
                                    Row("So_bao_danh") = DtView(i)("So_bao_danh")
                                    Row("Ma_sv") = DtView(i)("Ma_sv")
                                    Row("Ho_ten") = DtView(i)("Ho_ten")
                                    Row("Ngay_sinh") = DtView(i)("Ngay_sinh")
                                    Row("ID_khoa") = mID_khoa
                                    Row("Ten_khoa") = DtView(i)("Ten_khoa")
                                    Row("Ten_lop") = DtView(i)("Ten_lop")
                                    Row("ID_mon") = mID_mon
                                    Row("Ten_mon") = mTen_mon
                                    ' New entries start with ID_phuc_khao 0 and both scores at 0;
                                    ' the dialog is where they get filled.
                                    Row("ID_phuc_khao") = 0
                                    Row("ID_thi") = mID_thi
                                    Row("ID_ds_thi") = DtView(i)("ID_ds_thi")
                                    Row("Diem1") = 0
                                    Row("Diem2") = 0
                                    Row("Ghi_chu") = ""
                                    Dt.Rows.Add(Row)
                                End If
                            End If
                        Next
                        Dt.DefaultView.Sort = "So_bao_danh"
                        Dim frm As lorlaVia_ToChucThi_PhucKhao = New lorlaVia_ToChucThi_PhucKhao(Dt, clsTCThi)
                        frm.ShowDialog()
                        ' A Tag of 1 from the dialog triggers the semester/year handler, which
                        ' refills the round combo.
                        If frm.Tag = 1 Then
                            Call cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Export As New ESSUtility.ExportCommon
            Dim context As String = ""
            ' The name carries year, month, day, hour and minute without zero padding, so two
            ' exports in the same minute get the same file name.
            Dim path As String = Application.StartupPath + "\" + ("temp_dsHoanThi_" + Date.Now.Year.ToString & "_" & Date.Now.Month.ToString & "_" & Date.Now.Day.ToString + "_" + Date.Now.Hour.ToString + "_" + Date.Now.Minute.ToString + ".xlsx").ToString()
            Dim xlsxOpt As New DevExpress.XtraPrinting.XlsxExportOptions
            xlsxOpt.ShowGridLines = True
            xlsxOpt.TextExportMode = (DevExpress.XtraPrinting.TextExportMode.Text)
            xlsxOpt.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFile
            grvDanhSachThi.ExportToXlsx(path, xlsxOpt)
            ' Opens the exported file with the program associated with .xlsx before the success
            ' message shows the path.
            Process.Start(path)
            Call mdlMsg.Thongbao("Xuất thành công! Đường dẫn file dữ liệu: " + path, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    '-----------------------------------
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both combos, so changing either the semester or the year rebuilds the list of
    ''' registration rounds.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            ' Both texts are needed; an empty one leaves the round combo as it was.
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Then Exit Sub
            Dim clsdm As New ESS.Bussines.DanhMuc_Bussines
            Dim dt As New DataTable
            Dim sSQL As String = ""
            ' The semester is numeric through Val, and quotes in the year are doubled before they
            ' go into the SQL literal, so O'x becomes O''x.
            sSQL = "SELECT DISTINCT a.Ky_dang_ky,Dot AS Ten_dot_dk " & _
                  "FROM PLAN_HocKyDangKy_TC a " & _
                  "INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky " & _
                  "INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc " & _
                  "WHERE hoc_ky=" & Val(cmbHoc_ky.Text) & " AND Nam_hoc='" & Replace(cmbNam_hoc.Text, "'", "''") & "' " & _
                  " ORDER BY Dot"
            dt = clsdm.DanhMuc_Load(sSQL)
            ' When no round matches, the round combo is left empty.
            mdlCommon.FillCombo(cmbKy_dang_ky, dt)
            If dt.Rows.Count > 0 Then
                ' Selects the first round, ordered by Dot, so a round is ready for the next
                ' search.
                cmbKy_dang_ky.SelectedIndex = 0
            End If
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub grcDanhSachThi_EditorKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grcDanhSachThi.EditorKeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next row and reopens the editor, so values can be typed down a
            ' column without the mouse.
            grvDanhSachThi.FocusedRowHandle = grvDanhSachThi.FocusedRowHandle + 1
            grvDanhSachThi.ShowEditor()
        End If
    End Sub

    Private Sub cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLock.Click
        Try
            Dim clsdm As New ESS.Bussines.DanhMuc_Bussines
            Dim DtView As DataView = DirectCast(grvDanhSachThi.DataSource, DataView)
            ' s counts the ticked rows updated; the success message and reload appear only when s
            ' > 0.
            Dim i As Integer, idx As Integer = 0, s As Integer
            For i = 0 To DtView.Count - 1
                If CBool(DtView(i)("Chon")) Then
                    ' One UPDATE per ticked row; if one fails, the rows before it stay updated and
                    ' the message and reload are skipped.
                    clsdm.Execute("UPDATE Mark_ToChucThiChiTiet_TC SET Hoan_thi=1 WHERE ID_ds_thi=" & CInt(DtView(i)("ID_ds_thi")))
                    s = s + 1
                End If
            Next
            If s > 0 Then
                Call mdlMsg.Thongbao("Đăng ký xin hoãn thi cho sinh viên thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Call cmdSearch_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnLock.Click
        Try
            Dim clsdm As New ESS.Bussines.DanhMuc_Bussines
            Dim DtView As DataView = DirectCast(grvDanhSachThi.DataSource, DataView)
            Dim i As Integer, idx As Integer = 0, s As Integer
            For i = 0 To DtView.Count - 1
                If CBool(DtView(i)("Chon")) Then
                    ' Same flow as cmdLock_Click but sets Hoan_thi back to 0.
                    clsdm.Execute("UPDATE Mark_ToChucThiChiTiet_TC SET Hoan_thi=0 WHERE ID_ds_thi=" & CInt(DtView(i)("ID_ds_thi")))
                    s = s + 1
                End If
            Next
            If s > 0 Then
                Call mdlMsg.Thongbao("Hủy đăng ký xin hoãn thi cho sinh viên thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Call cmdSearch_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        If Loader Then
            If cmbKy_dang_ky.Text = "" Then
                mKy_dang_ky = 0
            Else
                mKy_dang_ky = cmbKy_dang_ky.SelectedValue
            End If
            If mKy_dang_ky < 0 Then Exit Sub
            Dim clsTocthi As New ESS.Bussines.TochucThi_Bussines
            Dim dtTemp As DataTable

            ' The checkbox picks the data source: the schedule-conflict list is grouped by date,
            ' shift and period group at levels 1 to 3, and the full list removes those three
            ' groupings.
            If chkView_Trung.Checked Then
                dtTemp = clsTocthi.DanhSachSinhVien_TrungLichThi(mKy_dang_ky)
                If dtTemp.Rows.Count > 0 Then
                    grcDanhSachThi.DataSource = dtTemp.DefaultView
                    grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThi.RowCount
                    colNgay_thi.GroupIndex = 1
                    colCa.GroupIndex = 2
                    colNhom_tiet.GroupIndex = 3
                    grvDanhSachThi.ExpandAllGroups()
                Else
                    ' An empty result clears the grid rather than leaving the previous round's
                    ' rows shown.
                    grcDanhSachThi.DataSource = Nothing
                    grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
                End If
            Else
                dtTemp = clsTocthi.DanhSachSinhVien_ToChucThi(mKy_dang_ky)
                If dtTemp.Rows.Count > 0 Then
                    grcDanhSachThi.DataSource = dtTemp.DefaultView
                    grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThi.RowCount
                    colNgay_thi.GroupIndex = -1
                    colCa.GroupIndex = -1
                    colNhom_tiet.GroupIndex = -1
                    grvDanhSachThi.ExpandAllGroups()
                Else
                    grcDanhSachThi.DataSource = Nothing
                    grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
                End If
            End If
            '-----Ky_phu----
            Dim clsDanhmuc As New ESS.Bussines.DanhMuc_Bussines
            ' Reads the round's Ky_phu flag and mirrors it in optKy_Phu; when the round has no
            ' row, the option is left unchanged.
            Dim dt2 As DataTable = clsDanhmuc.LoadDanhMuc("SELECT Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=" & mKy_dang_ky)
            If dt2.Rows.Count > 0 Then
                optKy_Phu.Checked = CBool(dt2.Rows(0)("Ky_phu"))
                mKy_dang_ky = CInt(optKy_Phu.Checked)
            End If
        End If
    End Sub

    Private Sub chkView_Mon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkView_Mon.CheckedChanged
        ' Does nothing until the grid has data rows, since the DataView comes from the grid's data
        ' source.
        If grvDanhSachThi.DataRowCount = 0 Then Exit Sub
        If chkView_Mon.Checked Then
            Dim dtView As DataView = grvDanhSachThi.DataSource
            ' Checked shows only rows with Hoan_thi=1, grouped by subject and then exam round;
            ' unchecked removes the filter with "1=1" and groups by student name and then round.
            dtView.RowFilter = "Hoan_thi=1"
            colHo_ten_Group.GroupIndex = -1
            colTen_mon.GroupIndex = 0
            colDot_thi.GroupIndex = 1
            grvDanhSachThi.ExpandAllGroups()
        Else
            Dim dtView As DataView = grvDanhSachThi.DataSource
            dtView.RowFilter = "1=1"
            colHo_ten_Group.GroupIndex = 0
            colDot_thi.GroupIndex = 1
            colTen_mon.GroupIndex = -1
            grvDanhSachThi.ExpandAllGroups()
        End If
    End Sub

    Private Sub cmdAdd_MonThiHoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd_MonThiHoan.Click
        Try
            Dim frm As New frmEDU_ToChucThi_ThiBu()
            ' Semester, year and round are read again from the combos at click time, with round 0
            ' when its combo is empty.
            mHoc_ky = CInt(cmbHoc_ky.SelectedValue)
            mNam_hoc = cmbNam_hoc.Text
            If cmbKy_dang_ky.Text <> "" Then
                mKy_dang_ky = CInt(cmbKy_dang_ky.SelectedValue)
            Else
                mKy_dang_ky = 0
            End If

            ' Subject id, name and exam round come from the focused grid row; with no focused row,
            ' GetFocusedDataRow gives Nothing and the error is shown by the catch below.
            frm.ShowDialog(mHoc_ky, mNam_hoc, mKy_dang_ky, CInt(grvDanhSachThi.GetFocusedDataRow()("ID_mon")), grvDanhSachThi.GetFocusedDataRow()("Ten_mon").ToString, CInt(grvDanhSachThi.GetFocusedDataRow()("Dot_thi")))
            ' A Tag of 1 refreshes the round combo, not the student grid.
            If frm.Tag = 1 Then
                Call cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
