' Lists credit classes with their registration counts for a chosen term, school year and
' class-tree scope, filters them by status, and lets the user print, export, cancel, restore or
' move ticked classes. Load fills the term and year combos and the tree, then sets Loader so later
' tree, combo and option events take effect. Tree selection and term or year changes copy the
' tree's scope into the m-fields and reload the round combo through Fill_Dot. cmdThongKe_Click
' queries the business layer and binds a filtered, sorted DataView to the grid. The other buttons
' read that bound view's "Chon" column and act on the ticked rows.
Imports ESS.Bussines
Imports ESS.Objects
Imports TorvoLor

Public Class lorlaVia_ThongKeDangKyTinChi_
    ''' <summary>
    ''' Stays False until Load has finished. trvLop_Select, Fill_Dot and optLop_CheckedChanged check
    ''' it, so events raised while the combos and tree are being filled do not query or filter.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' The scope fields below are copied from trvLop and passed to the statistics query. mID_lops
    ''' holds the tree's class list as a string and starts as "0".
    ''' </summary>
    Dim mID_he As Integer = 0
    Dim mID_khoa As Integer = 0
    Dim mKhoa_hoc As Integer = 0
    Dim mID_chuyen_nganh As Integer = 0
    Dim mID_lops As String = "0"

    Private Sub lorlaVia_ThongKeDangKyTinChi__KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Delete is handed to HandleCombo_Delkey together with the whole form.
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    Private Sub lorlaVia_ThongKeDangKyTinChi__Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FillComboNamhoc(cmbNam_hoc)
        FillComboHocky(cmbHoc_ky)
        ' Only cmdHuy is passed here; the other three slots are Nothing.
        SetQuyenTruyCap(Nothing, cmdHuy, Nothing, Nothing)

        trvLop.HienThi_ESSTreeView(-1)
        ' Set last, so the tree and combo events raised above were ignored.
        Loader = True
    End Sub

    Private Sub lorlaVia_ThongKeDangKyTinChi__Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        ' Fills the form with a vertical gradient (90 degrees) from gBgColor1 to gBgColor2. The
        ' brush is created and disposed on every paint.
        Dim br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        br.Dispose()
    End Sub

    Private Sub trvLop_Select() Handles trvLop.TreeNodeSelected_
        Try
            If Loader = True Then
                ' Acts only once the tree has produced a class list; until then the previous scope
                ' is kept.
                If trvLop.ID_lop_list IsNot Nothing Then
                    mID_he = trvLop.ID_he
                    mID_khoa = trvLop.ID_khoa
                    mKhoa_hoc = trvLop.Khoa_hoc
                    mID_chuyen_nganh = trvLop.ID_chuyen_nganh
                    mID_lops = trvLop.ID_lop_list
                    ' Reloads the round combo, since its query depends on the new mID_he.
                    Fill_Dot()
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdThongKe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThongKe.Click
        Try
            If cmbHoc_ky.Text.Trim = "" Or cmbNam_hoc.Text.Trim = "" Then
                Thongbao("Hãy chọn học kỳ và năm học cần thống kê SV đăng ký theo lớp tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The scope is read from the tree again here, so the query uses the tree's current
            ' state even if no selection event stored it.
            mID_he = trvLop.ID_he
            mID_khoa = trvLop.ID_khoa
            mKhoa_hoc = trvLop.Khoa_hoc
            mID_chuyen_nganh = trvLop.ID_chuyen_nganh
            mID_lops = trvLop.ID_lop_list
            Dim v As DataView
            Dim obj As New LopTinChi_Bussines
            ' CInt on the term text requires the term combo to show a number.
            v = obj.HienThi_ESSLopSVDangKyTinChi(CInt(cmbHoc_ky.Text), cmbNam_hoc.Text, mID_he, mID_khoa, mKhoa_hoc, mID_chuyen_nganh, mID_lops).DefaultView

            Dim condition As String = ""
            ' The round combo's displayed text is appended as a Dot filter to every branch below;
            ' for example, text 2 gives " AND Dot=2".
            If cmbKy_dang_ky.Text <> "" Then condition = " AND Dot=" + cmbKy_dang_ky.Text

            ' A missing registration count counts as 0. For example, a class with So_sv_min 20 and
            ' a null So_sv_dang_ky matches the "thiếu" filter, not the "đủ" one. The final Else,
            ' reached with optLop, shows every class that is not cancelled.
            If optLopDu.Checked = True Then
                v.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)>=So_sv_min" + condition
            ElseIf optLopThieu.Checked = True Then
                v.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)<So_sv_min" + condition
            ElseIf optLopThieu.Checked = True Then
                v.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)<So_sv_min" + condition
            ElseIf optLopHuy.Checked = True Then
                v.RowFilter = "Huy_lop=1" + condition
            Else
                v.RowFilter = "1=1 And Huy_lop=0 " + condition
            End If
            ' Rows are ordered by subject name, then by class name.
            v.Sort = "Ten_mon, Ten_lop"
            grcDanhSach.DataSource = v
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' The view bound by cmdThongKe_Click is read back from the grid view, so the report
            ' holds only the rows passing the current filter, in the current sort. Nothing is
            ' printed when no row passes.
            Dim view As DataView = grvDanhSach.DataSource
            If view.Count > 0 Then
                Dim dt As DataTable = view.ToTable()

                Dim reportHeader As String = ""
                Dim subReportHeader As String = ""
                Dim footer As String = ""
                reportHeader = "THÔNG KÊ SỐ LƯỢNG SINH VIÊN ĐĂNG KÝ THEO LỚP TÍN CHỈ"
                ' The report title ends with the caption of the checked option; the Else covers
                ' optLopThieu.
                If optLop.Checked = True Then
                    reportHeader = (reportHeader + " - " + optLop.Text).ToUpper()
                ElseIf optLopDu.Checked = True Then
                    reportHeader = (reportHeader + " - " + optLopDu.Text).ToUpper()
                ElseIf optLopHuy.Checked = True Then
                    reportHeader = (reportHeader + " - " + optLopHuy.Text).ToUpper()
                Else
                    reportHeader = (reportHeader + " - " + optLopThieu.Text).ToUpper()
                End If
                ' Day and month are written without zero padding.
                subReportHeader = "ĐĂNG KÝ ĐẾN NGÀY " & Date.Now.Day.ToString() & "/" & Date.Now.Month.ToString() & "/" & Date.Now.Year.ToString()

                ' The header is loaded for the user's unit before Init. The column definitions
                ' that follow are keyed by field name, and STT has no data field.
                ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
                ReportModel.Init()

                ReportModel.HeaderTable.Add("STT", New CellReport("STT", 50, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ten_lop", New CellReport("Lớp HP", 200, "Ten_lop", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ten_mon", New CellReport("Tên học phần", 350, "Ten_mon", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("So_tin_chi", New CellReport("Số tín chỉ", 70, "So_tin_chi", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("So_sv_min", New CellReport("Số SV Min", 70, "So_sv_min", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("So_sv_max", New CellReport("Số SV Max", 70, "So_sv_max", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("So_sv_dang_ky", New CellReport("Số SV đăng ký", 90, "So_sv_dang_ky", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ma_cb", New CellReport("Mã GV", 60, "Ma_cb", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ho_ten", New CellReport("Tên giảng viên", 150, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
                ReportModel.HeaderTable.Add("Ly_do", New CellReport("Ghi chú", 50, "Ly_do", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))

                ' The margins are 45 on the left and 30 on the other sides.
                Dim report As New GarviLin_Report_Complex(System.Drawing.Printing.PaperKind.A4, True, New Printing.Margins(45, 30, 30, 30), 40, reportHeader, subReportHeader, footer, True, 10, True, 9, 9, "", "")
                report.DataSource = view

                ReportModel.PrintXtraReport(report, False)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHuy.Click
        Try

            ' Walks the visible rows of the filtered view. Each ticked row's class is cancelled
            ' with flag 1 and the reason typed in its Ly_do cell.
            Dim ob As New LopTinChi_Bussines(0)
            Dim v As DataView = grvDanhSach.DataSource
            For i As Integer = 0 To v.Count - 1
                If CBool(v(i)("Chon")) = True Then
                    ob.CapNhat_ESSHuyLop(CInt(v(i)("ID_lop_tc")), 1, v(i)("Ly_do").ToString)
                End If
            Next

            ' Re-runs the statistics so the grid is requeried and the changed classes move to the
            ' matching filter.
            cmdThongKe_Click(sender, e)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdKhoiPhuc_Huy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKhoiPhuc_Huy.Click
        Try
            Dim ob As New LopTinChi_Bussines(0)
            Dim v As DataView = grvDanhSach.DataSource
            For i As Integer = 0 To v.Count - 1
                If CBool(v(i)("Chon")) = True Then
                    ' Flag 0 with an empty reason restores each ticked class.
                    ob.CapNhat_ESSHuyLop(CInt(v(i)("ID_lop_tc")), 0, "")
                End If
            Next
            ' Refreshes the grid the same way as after cancelling.
            cmdThongKe_Click(sender, e)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Moves students out of the first ticked class only, because the loop leaves after handling
    ''' that one row.
    ''' </summary>
    Private Sub cmdChuyenLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChuyenLop.Click
        Dim obj As New LopTinChi_Bussines()
        Dim view As DataView = grvDanhSach.DataSource
        If view Is Nothing Then Exit Sub
        For i As Integer = 0 To view.Count - 1
            If CBool(view(i)("Chon")) = True Then
                Dim ID_mon_tc As Integer = CInt(view(i)("ID_mon_tc"))
                Dim ID_lop_tc_tu As Integer = CInt(view(i)("ID_lop_tc"))
                Dim So_sv_dang_ky As Integer = CInt(view(i)("So_sv_dang_ky"))

                ' TKB and ID_GiaoVien_tu start empty and unset. They are handed to
                ' TKB_Lop_tin_chi, then forwarded to the dialog and to Chuyen_Lop.
                Dim TKB As String = String.Empty, ID_GiaoVien_tu As Integer
                obj.TKB_Lop_tin_chi(ID_lop_tc_tu, TKB, ID_GiaoVien_tu)
                ' The zero-based combo positions become 1-based numbers; for example, the second
                ' round of the second term passes 2 and 2 along with the year text.
                Dim ky_dang_ky_tu As Integer = obj.Ky_dang_ky(cmbKy_dang_ky.SelectedIndex + 1, cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text)

                Dim frm As New lorlaVia_ThongKeDangKyTinChiChonLop(ky_dang_ky_tu, view, ID_mon_tc, ID_lop_tc_tu, So_sv_dang_ky, TKB, ID_GiaoVien_tu)
                frm.ShowDialog()
                ' The move runs only when the dialog reports Save, using the target class chosen
                ' there.
                If frm.Save Then
                    Dim ID_lop_tc_den As Integer = frm.ID_lop_tc_den
                    obj.Chuyen_Lop(ky_dang_ky_tu, ID_mon_tc, ID_lop_tc_tu, ID_lop_tc_den, TKB, ID_GiaoVien_tu)
                    Thongbao("Đã chuyển lớp sinh viên thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

                End If

                Exit For
            End If
        Next
    End Sub

    Private Sub cmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportExcel.Click
        ' The cursor is reset after the Try block, so it is restored even when the export fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSach.DataSource IsNot Nothing Then ExportToExcel(grcDanhSach)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Changing the term or the school year reloads the rounds that belong to it.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Fill_Dot()
    End Sub

    Private Sub Fill_Dot()
        Try
            If Loader Then
                Dim ob As New DanhMuc_Bussines
                Dim dt As New DataTable
                Dim sSQL As String
                ' With a term and year chosen, the query lists the distinct rounds of that system,
                ' term and year by joining the round, subject and scope tables. Single quotes in
                ' the year text are doubled. Otherwise every round is listed, captioned with its
                ' round number, term and year.
                If mID_he.ToString.Trim <> "" And cmbHoc_ky.Text.Trim <> "" And cmbNam_hoc.Text.Trim <> "" Then
                    sSQL = "SELECT DISTINCT a.Ky_dang_ky, Dot FROM PLAN_HocKyDangKy_TC a INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky " & _
                            "INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc" & _
                            " WHERE ID_he=" & mID_he & " AND Hoc_ky=" & CInt(cmbHoc_ky.Text.Trim) & " AND Nam_hoc='" & cmbNam_hoc.Text.Trim.Replace("'", "''") & "'"
                Else
                    sSQL = "SELECT Ky_dang_ky, N'Đợt '+convert(nvarchar,Dot)+N' (Học kỳ '+ convert(nvarchar,Hoc_ky)+N' năm học ' +Nam_hoc+')' FROM PLAN_HocKyDangKy_TC"
                End If
                dt = ob.DanhMuc_Load(sSQL)
                FillCombo(cmbKy_dang_ky, dt)

                Dim iKy_dang_ky As Integer = 0
                ' Writes back the value selected after the refill; an empty combo gets 0.
                If cmbKy_dang_ky.Text.Trim <> "" Then iKy_dang_ky = cmbKy_dang_ky.SelectedValue
                cmbKy_dang_ky.SelectedValue = iKy_dang_ky
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub optLop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLop.CheckedChanged, optLopDu.CheckedChanged, optLopThieu.CheckedChanged, optLopHuy.CheckedChanged
        ' Re-filters the already bound view with the same rules as cmdThongKe_Click, without a new
        ' query. It does nothing during Load, before the first query, or when the query returned
        ' no rows.
        If Loader = False Then Exit Sub
        If grvDanhSach.DataSource Is Nothing Then Exit Sub
        Dim view As DataView = grvDanhSach.DataSource
        If view.Table.Rows.Count = 0 Then Exit Sub
        ' The old filter is cleared before the new one is built.
        view.RowFilter = ""
        Dim condition As String = ""
        If cmbKy_dang_ky.Text <> "" Then condition = " AND Dot=" + cmbKy_dang_ky.Text

        If optLopDu.Checked = True Then
            view.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)>=So_sv_min" + condition
        ElseIf optLopThieu.Checked = True Then
            view.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)<So_sv_min" + condition
        ElseIf optLopThieu.Checked = True Then
            view.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)<So_sv_min" + condition
        ElseIf optLopHuy.Checked = True Then
            view.RowFilter = "Huy_lop=1" + condition
        Else
            view.RowFilter = "1=1 And Huy_lop=0 " + condition
        End If
        view.Sort = "Ten_mon, Ten_lop"
        grcDanhSach.DataSource = view
    End Sub

End Class
