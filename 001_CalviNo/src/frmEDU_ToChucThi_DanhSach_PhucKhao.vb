' Lists the students of a registration period and lets staff set or clear their re-grading flag
' (Phuc_khao) in Mark_ToChucThiChiTiet_TC. Picking a term and year fills the period combo, and
' search loads the student list from TochucThi_Bussines into the grid as a DataView. That list is
' either the normal one or the schedule-conflict one, which is grouped by date, session and period
' group. Lock and unlock write the flag for ticked rows and then rerun the search, while the view
' and print actions narrow the same DataView to flagged rows. The Loader flag keeps combo change
' events idle until the form has filled its combos.
#Region "IMPORTS"
Imports System.Data.SqlClient
Imports System.Linq
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS.Utility
Imports ESS.Bussines
#End Region
Public Class frmEDU_ToChucThi_DanhSach_PhucKhao


#Region "DEFINE FORM VARRIABLE"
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
    ''' Stays False while LoadComboBox fills the term and year combos, so the SelectedIndexChanged
    ''' events fired by that filling do not query the database; cmdSearch_Click also does nothing
    ''' while it is False.
    ''' </summary>
    Private Loader As Boolean = False

    'make class instance
    Private clsTCThi As ESS.Bussines.TochucThi_Bussines
    Private clsDiem As New ESS.Bussines.Diem_Bussines
    Private mdtDanhSachSinhVien As New DataTable

    ''' <summary>
    ''' Set by cmdSearch_Click from the selected period's value, or 0 when the period combo is
    ''' empty; it is the key passed to both student-list queries and to the Ky_phu lookup.
    ''' </summary>
    Private mKy_dang_ky As Integer = 0
#End Region

#Region "LOAD DATA"
    Private Sub lorlaVia_ToChucThiList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The form is passed in as a whole, so the Delete key is handled for the form rather
            ' than for one control.
            HandleCombo_Delkey(Me)
        End If
    End Sub

    'LOAD FORM
    Private Sub lorlaVia_ToChucThiList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            LoadComboBox()

            ' Set only after the combos are filled, then the period combo is loaded once by hand,
            ' because the events raised during filling were ignored.
            Loader = True

            cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)


            SetQuyenTruyCap(cmdLock, cmdUnLock, Nothing, cmdView_Thi)
            ' Runs after SetQuyenTruyCap, so for print and the detailed view this user-name check
            ' decides the final state. Names are compared in upper case, which makes the match
            ' case-insensitive.
            If gobjUser.UserName.ToUpper = "user_khaothi".ToUpper Or gobjUser.UserName.ToUpper = "ADMINUSER" Then
                cmdPrint_DS.Enabled = True
                cmdView_Thi.Enabled = True
            Else
                cmdPrint_DS.Enabled = False
                cmdView_Thi.Enabled = False
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    'PAINT FORM BACKGROUND
    Private Sub lorlaVia_ToChucThiList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The 90-degree angle makes the gradient run vertically from gBgColor1 to gBgColor2 over
        ' the whole client size; a new brush is made and disposed on every paint.
        Dim oBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(oBrush, 0, 0, Me.Width, Me.Height)
        oBrush.Dispose()
    End Sub
#End Region

#Region "METHODS"

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' Ticks or unticks the Chon column of each row in the view that GetFilteredDataView
        ' returns; those are the rows that lock and unlock later act on.
        Dim oDV As DataView = GetFilteredDataView(grcDanhSachThi)
        If oDV Is Nothing Then Exit Sub
        For i As Integer = 0 To oDV.Count - 1
            oDV(i)("Chon") = chkAll.Checked
        Next
    End Sub

    Private Sub LoadComboBox()
        Try
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
        Catch ex As Exception
            ' Rethrown so that the Load handler's catch shows the message and skips the rest of
            ' the form setup.
            Throw ex
        End Try
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSachThi.DataSource IsNot Nothing Then
                ExportToExcel(grcDanhSachThi)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub



    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles both the term and the year combo, so changing either one reloads the registration
    ''' periods.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Then Exit Sub
            Dim obj1 As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim sSQL As String = ""
            Dim dtcls As DataTable = New DataTable
            ' Lists each distinct period (Ky_dang_ky, shown as Ten_dot_dk) that has credit
            ' subjects with a registration scope in the chosen term and year, ordered by Dot.
            ' Single quotes in the year text are doubled, and a non-numeric term text makes CInt
            ' throw into the catch below.
            sSQL = "SELECT DISTINCT a.Ky_dang_ky,Dot AS Ten_dot_dk FROM PLAN_HocKyDangKy_TC a INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky " & _
                "INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc WHERE hoc_ky=" & CInt(cmbHoc_ky.Text) & " AND Nam_hoc='" & Replace(cmbNam_hoc.Text, "'", "''") & "' " & _
                " ORDER BY Dot"

            dtcls = obj1.DanhMuc_Load(sSQL)
            ' When the term has no periods, cmbKy_dang_ky is emptied.
            If dtcls.Rows.Count > 0 Then

                FillCombo(cmbKy_dang_ky, dtcls)

                ' Selecting the first period makes it the default for the next search.
                cmbKy_dang_ky.SelectedIndex = 0
            Else
                cmbKy_dang_ky.DataSource = Nothing
                cmbKy_dang_ky.Items.Clear()
                cmbKy_dang_ky.Text = ""
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

    Private Sub grcDanhSachThi_EditorKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grcDanhSachThi.EditorKeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves the focus to the next row and reopens the editor there, so values can be
            ' typed straight down a column.
            grvDanhSachThi.FocusedRowHandle = grvDanhSachThi.FocusedRowHandle + 1
            grvDanhSachThi.ShowEditor()
        End If
    End Sub


    Private Sub cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLock.Click
        Try
            Dim obj As DanhMuc_Bussines = New DanhMuc_Bussines
            ' Iterates the grid's DataView, whose Count honours any RowFilter currently set, so
            ' rows hidden by the view or print filters are not updated. A Chon value that CBool
            ' cannot convert throws into the catch, and rows updated before it keep their new
            ' value.
            Dim oDV As DataView = grvDanhSachThi.DataSource
            Dim iCOunt As Integer = 0
            For i As Integer = 0 To oDV.Count - 1
                If CBool(oDV(i)("Chon")) Then
                    ' One UPDATE is issued per ticked row, keyed by ID_ds_thi; for example, three
                    ' ticked rows produce three statements and iCOunt = 3.
                    obj.Execute("UPDATE Mark_ToChucThiChiTiet_TC SET Phuc_khao=1 WHERE ID_ds_thi=" & oDV(i)("ID_ds_thi"))
                    iCOunt += 1
                End If
            Next
            If iCOunt > 0 Then
                Thongbao("Đăng ký phúc khảo cho sinh viên thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

                ' Reloads the grid so that it shows the flags just written; the new DataView
                ' starts without the earlier RowFilter.
                cmdSearch_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnLock.Click
        Try
            Dim obj As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim oDV As DataView = grvDanhSachThi.DataSource
            Dim iCOunt As Integer = 0
            For i As Integer = 0 To oDV.Count - 1
                If CBool(oDV(i)("Chon")) Then
                    ' Same per-row loop as cmdLock_Click, but writes Phuc_khao=0.
                    obj.Execute("UPDATE Mark_ToChucThiChiTiet_TC SET Phuc_khao=0 WHERE ID_ds_thi=" & oDV(i)("ID_ds_thi"))
                    iCOunt += 1
                End If
            Next
            If iCOunt > 0 Then
                Thongbao("Hủy đăng ký phúc khảo cho sinh viên thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

                cmdSearch_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        If Loader = True Then
            If cmbKy_dang_ky.Text = "" Then
                mKy_dang_ky = 0
            Else
                ' SelectedValue is the Ky_dang_ky column of the combo's data table; it is assigned
                ' to an Integer, so a non-numeric value would fail here.
                mKy_dang_ky = cmbKy_dang_ky.SelectedValue
            End If

            ' Zero, which is the value for an empty period combo, still runs the queries; only
            ' negative values skip them.
            If Not (mKy_dang_ky < 0) Then
                Dim obj = New TochucThi_Bussines
                Dim dtngay_thi As DataTable

                If chkView_Trung.Checked Then
                    dtngay_thi = obj.DanhSachSinhVien_TrungLichThi(mKy_dang_ky)

                    If dtngay_thi.Rows.Count > 0 Then
                        grcDanhSachThi.DataSource = dtngay_thi.DefaultView
                        ' RowCount is read after the DataSource has been replaced, so the caption
                        ' counts the rows just loaded.
                        grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThi.RowCount

                        ' Groups conflicting students by exam date, then session, then period
                        ' group, and expands every group so that the rows stay visible.
                        colNgay_thi.GroupIndex = 1
                        colCa.GroupIndex = 2
                        colNhom_tiet.GroupIndex = 3
                        grvDanhSachThi.ExpandAllGroups()
                    Else
                        grcDanhSachThi.DataSource = Nothing
                        grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: " & "0"
                    End If
                Else
                    dtngay_thi = obj.DanhSachSinhVien_ToChucThi(mKy_dang_ky)

                    If dtngay_thi.Rows.Count > 0 Then
                        grcDanhSachThi.DataSource = dtngay_thi.DefaultView
                        grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSachThi.RowCount

                        ' Clears the grouping the conflict view may have left, so switching back
                        ' shows a flat list.
                        colNgay_thi.GroupIndex = -1
                        colCa.GroupIndex = -1
                        colNhom_tiet.GroupIndex = -1
                        grvDanhSachThi.ExpandAllGroups()
                    Else
                        grcDanhSachThi.DataSource = Nothing
                        grvDanhSachThi.ViewCaption = "TỔNG SỐ SINH VIÊN: " & "0"
                    End If
                End If

                Dim myDMobj As DanhMuc_Bussines = New DanhMuc_Bussines
                ' Reads Ky_phu for the chosen period and reflects it in optKy_Phu; the value is
                ' looked up only when a matching row exists.
                Dim dtky As DataTable = myDMobj.LoadDanhMuc("SELECT Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=" & mKy_dang_ky)
                If dtky.Rows.Count > 0 Then
                    optKy_Phu.Checked = CBool(dtky.Rows(0).Item("Ky_phu"))
                    mKy_dang_ky = CInt(optKy_Phu.Checked)
                End If
            End If
        End If
    End Sub



    Private Sub chkView_Mon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkView_Mon.CheckedChanged
        ' Skipped when the grid has no rows, because the DataSource would not be a DataView to
        ' filter.
        If grvDanhSachThi.DataRowCount = 0 Then Exit Sub
        If chkView_Mon.Checked Then
            Dim oDV As DataView = grvDanhSachThi.DataSource
            ' Shows only flagged students, grouped by subject instead of by student name; the
            ' number, bag and code columns stay hidden in this mode.
            oDV.RowFilter = "Phuc_khao=1"
            colSo_bao_danh.Visible = False
            colTui_so.Visible = False
            colSo_phach.Visible = False
            colHo_ten_Group.GroupIndex = -1
            colTen_mon.GroupIndex = 0
            grvDanhSachThi.ExpandAllGroups()
        Else
            Dim oDV As DataView = grvDanhSachThi.DataSource
            ' A filter that is always true brings back every row, and the grouping returns to
            ' student name.
            oDV.RowFilter = "1=1"
            colSo_bao_danh.Visible = False
            colTui_so.Visible = False
            colSo_phach.Visible = False
            colHo_ten_Group.GroupIndex = 0
            colTen_mon.GroupIndex = -1
            grvDanhSachThi.ExpandAllGroups()
        End If
    End Sub

    Private Sub cmdView_Thi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView_Thi.Click
        If grvDanhSachThi.DataRowCount = 0 Then Exit Sub

        Dim oDV As DataView = grvDanhSachThi.DataSource
        ' Same filter and subject grouping as chkView_Mon, but also shows the number, bag and code
        ' columns; the button is enabled only for the accounts checked in the Load handler.
        oDV.RowFilter = "Phuc_khao=1"
        colSo_bao_danh.Visible = True
        colTui_so.Visible = True
        colSo_phach.Visible = True
        colHo_ten_Group.GroupIndex = -1
        colTen_mon.GroupIndex = 0
        grvDanhSachThi.ExpandAllGroups()
    End Sub

    Private Sub cmdPrint_DS_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint_DS.Click
        Try
            If grvDanhSachThi.DataRowCount = 0 Then Exit Sub

            Dim dvData As DataView = GetFilteredDataView(grcDanhSachThi)

            ' Subject and header text come from the focused grid row, so a data row must be
            ' focused. For example, with ID_mon = 12 focused, the filter becomes "Phuc_khao=1 and
            ' ID_mon=12" and the report lists only that subject's flagged students.
            Dim iId_mon As Integer = grvDanhSachThi.GetFocusedDataRow()("ID_mon")
            dvData.RowFilter = "Phuc_khao=1 and ID_mon=" & iId_mon


            Dim sHead1 As String = ""
            Dim sHead2 As String = ""
            sHead1 = "DANH SÁCH SINH VIÊN ĐĂNG KÝ PHÚC KHẢO"
            sHead2 = "Môn: " & grvDanhSachThi.GetFocusedDataRow()("Ten_mon").ToString & " (" & grvDanhSachThi.GetFocusedDataRow()("Ky_hieu").ToString & ") Đợt:" & grvDanhSachThi.GetFocusedDataRow()("Dot_thi").ToString & " - Lần thi:" & grvDanhSachThi.GetFocusedDataRow()("Lan_thi").ToString

            ' The report form gets the filtered view along with both header lines and is disposed
            ' by the Using block once the dialog closes.
            Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_ToChucThi_DanhSach_PhucKhao", dvData, sHead1, sHead2, "", "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Thongbao("Có lỗi xảy ra: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
