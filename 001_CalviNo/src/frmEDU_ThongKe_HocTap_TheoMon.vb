' Windows form for course-based study statistics. It lists courses in grcDanhSachHP, lets the user
' check classes in the trvLop tree, and turns the focused course, the checked classes and a typed
' minimum score into either a report window or an Excel sheet. Load fills two catalog tables and
' the course grid, and HienThi_ESSMonHoc rebinds that grid again after each add, edit or delete.
' Every course action first passes through CheckSelectedGridView, which writes the focused
' course's ID_mon into mID_mon for the calls that follow it. Each Excel export binds its query
' result to grdViewDiem, rebuilds the columns with FormatDataView_Main, and hands that grid to the
' exporter together with three title rows.
Imports ESS.Bussines
Imports ESS.Objects

Public Class frmEDU_ThongKe_HocTap_TheoMon
    '----------------------------------------------------------
    Private Loader As Boolean = False
    ''' <summary>
    ''' ID of the course last accepted by CheckSelectedGridView; 0 until the first check. It keeps
    ''' its old value when no row is focused, but every caller exits in that case.
    ''' </summary>
    Private mID_mon As Integer = 0
    ''' <summary>
    ''' Replaced by each call to HienThi_ESSMonHoc and before each statistics query; edit, add and
    ''' delete use whichever instance was stored last.
    ''' </summary>
    Private objMonHoc_bll As MonHoc_Bussines
    ''' <summary>
    ''' Catalog tables loaded once in Load as ID/name pairs; HienThi_ESSMonHoc binds them as the
    ''' data sources of lukTrinhDo and lukNhom_hp.
    ''' </summary>
    Dim dtHe, dtNhomHP As DataTable
    '----------------------------------------------------------
    Private Sub FormatDataView_Main()
        Try
            ' Clearing first stops repeated exports from stacking duplicate columns and drops any
            ' columns that binding generated, so the grid holds only the seven columns below, in
            ' this order.
            Me.grdViewDiem.Columns.Clear()

            '===== Khoa
            Dim colKhoa As New DataGridViewTextBoxColumn()
            With colKhoa
                .Name = "Ten_khoa"
                .DataPropertyName = "Ten_khoa"
                .HeaderText = "Khoa"
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' DBNull cells show as empty text; the same setting repeats on every column.
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colKhoa)

            '==== Khoá học
            Dim colKhoaHoc As New DataGridViewTextBoxColumn()
            With colKhoaHoc
                .Name = "Khoa_hoc"
                .DataPropertyName = "Khoa_hoc"
                .HeaderText = "Khóa học"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colKhoaHoc)

            '===== Tên lớp
            Dim colLop As New DataGridViewTextBoxColumn()
            With colLop
                .Name = "Ten_lop"
                .DataPropertyName = "Ten_lop"
                .HeaderText = "Lớp"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colLop)

            '===== SV_ID
            Dim colMaSV As New DataGridViewTextBoxColumn
            With colMaSV
                .Name = "Ma_sv"
                .DataPropertyName = "Ma_sv"
                .HeaderText = "Mã SV"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colMaSV)

            '===== Họ Tên
            Dim colHoTen As New DataGridViewTextBoxColumn()
            With colHoTen
                .Name = "Ho_ten"
                .DataPropertyName = "Ho_ten"
                .HeaderText = "Họ và tên"
                .Width = 200
                ' The name column is the only one aligned left; every other column is centred.
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colHoTen)

            '===== Ngày sinh
            Dim colNgaySinh As New DataGridViewTextBoxColumn()
            With colNgaySinh
                .Name = "Ngay_sinh"
                .DataPropertyName = "Ngay_sinh"
                .HeaderText = "Ngày sinh"
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colNgaySinh)

            '===== TBCMH
            Dim colTBCMH As New DataGridViewTextBoxColumn()
            With colTBCMH
                .Name = "TBCMH"
                .DataPropertyName = "TBCMH"
                ' The header text is "Z", while the field bound is TBCMH.
                .HeaderText = "Z"
                .Width = 70
                ' N1 shows one decimal place, so 7.26 displays as "7.3" and 8 as "8.0". Only the
                ' display changes; the bound value is left as it is.
                .DefaultCellStyle.Format = "N1"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewDiem.Columns.Add(colTBCMH)

        Catch ex As Exception
            ' On failure the grid keeps whatever columns were added before the exception, and the
            ' message shown is the exception text.
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Runs once when the form loads. The two catalog tables must be filled before
    ''' HienThi_ESSMonHoc, because that method binds them to the lookups. All exceptions are
    ''' swallowed here without a message.
    ''' </summary>
    Private Sub lorlaVia__Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Lay du lieu danh muc
            Dim dmbll As New DanhMuc_Bussines
            ' Each DanhMuc_Load call takes a table name, then its ID field, then its display
            ' field.
            dtHe = dmbll.DanhMuc_Load("STU_He", "ID_he", "Ten_he")
            dtNhomHP = dmbll.DanhMuc_Load("PLAN_MonHocNhomHocPhan", "ID_nhom_hp", "Ten_nhom")
            'Khởi tạo cây lớp
            trvLop.HienThi_ESSTreeView(-1)
            '----- Hiển thị
            HienThi_ESSMonHoc()
            '----------
            Loader = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Paints the whole client area with a two-colour gradient taken from gBgColor1 and gBgColor2.
    ''' </summary>
    Private Sub lorlaVia_MonHocList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' At an angle of 90 degrees the blend runs from top to bottom, with gBgColor1 at the top
        ' edge.
        Dim mybrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(mybrush, 0, 0, Me.Width, Me.Height)
        ' The brush holds a GDI+ resource and is created on every paint, so it is released each
        ' time.
        mybrush.Dispose()
    End Sub
    ''' <summary>
    ''' Creates a fresh business object, stores it for the edit, add and delete handlers, and
    ''' rebinds the course list and both lookups.
    ''' </summary>
    Private Sub HienThi_ESSMonHoc()
        '----------------------------------
        objMonHoc_bll = New MonHoc_Bussines
        ' The grid gets the DefaultView of a newly loaded table, so every refresh shows the
        ' current rows from the data source.
        Me.grcDanhSachHP.DataSource = objMonHoc_bll.DanhSachMonHoc().DefaultView
        Me.lukNhom_hp.DataSource = dtNhomHP
        Me.lukTrinhDo.DataSource = dtHe
        '---------------
    End Sub
    ''' <summary>
    ''' Returns True when the course grid has a focused row and, as a side effect, copies that row's
    ''' ID_mon into mID_mon. Callers read mID_mon only after this returns True.
    ''' </summary>
    Private Function CheckSelectedGridView() As Boolean
        Dim vRowView As DataRow = Me.grvDanhSachHP.GetFocusedDataRow
        If vRowView IsNot Nothing Then
            ' The value is converted to Integer on assignment; a failed conversion throws to the
            ' caller's Try block.
            mID_mon = vRowView("ID_mon")
            Return True
        Else
            ' With no focused row the user is told so here, and callers only need to exit.
            ThongBao("Bạn chưa chọn bản ghi nào !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Edits the focused course in lorlaVia_HocPhan. The dialog reopens until the code is accepted or
    ''' the user cancels.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any exception from the load, the dialog, the save or the refresh ends in the single
        ' failure message under Catch, and nothing is retried.
        Try
            Dim objMonHoc As New ESSMonHoc
            Dim vKyHieu As String = ""
            Dim frm As New lorlaVia_HocPhan
            Dim vHeDaoTao As String = ""
            '--------
            If CheckSelectedGridView() Then
                ' The full record is loaded so the dialog can start from the stored values.
                ' vKyHieu keeps the original code for the comparison after the dialog closes.
                objMonHoc = objMonHoc_bll.GetMonHoc(mID_mon)
                vKyHieu = objMonHoc.Ky_hieu
            Else
                Exit Sub
            End If
' Retry point. The same dialog instance is reused on each pass.
Lap:
            ' On the first pass this fills the dialog from the stored record. After a rejected
            ' code, objMonHoc holds what the user typed, so the dialog reopens with those edits,
            ' including the rejected code.
            frm.setValueToUI(objMonHoc)
            frm.ShowDialog()
            ' Thoat set means the user left the dialog without confirming, and nothing is saved.
            If Not frm.Thoat Then
                objMonHoc = frm.getValueFromUI()
                ' An unchanged code skips CheckExistKyHieu, so only a code the user actually
                ' changed is looked up.
                If objMonHoc.Ky_hieu = vKyHieu Then
                    objMonHoc_bll.CapNhat_ESSMonHoc(objMonHoc, mID_mon)
                    ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    HienThi_ESSMonHoc()
                    Exit Sub
                Else
                    'Kiếm tra ký hiệu trong hệ
                    If Not objMonHoc_bll.CheckExistKyHieu(objMonHoc.Ky_hieu, objMonHoc.ID_he) Then
                        objMonHoc_bll.CapNhat_ESSMonHoc(objMonHoc, mID_mon)
                        ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        HienThi_ESSMonHoc()
                        Exit Sub
                    Else
                        ThongBao("Mã Học phần trong hệ đã tồn tại !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        ' The loop ends only when the user cancels or a save succeeds.
                        GoTo Lap
                    End If
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ThongBao("Lỗ trong quá trình cập nhật !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the focused course after a Yes/No confirmation, then rebinds the course grid.
    ''' </summary>
    Private Sub cmdXoa_ESSClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Exceptions are swallowed without a message, so a failed delete leaves the grid as it
        ' was.
        Try
            If CheckSelectedGridView() Then
                If ThongBao("Bạn có muốn xóa không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    ' Uses the mID_mon that CheckSelectedGridView set at the start of this
                    ' handler.
                    objMonHoc_bll.Xoa_ESSMonHoc(mID_mon)
                    ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    HienThi_ESSMonHoc()
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closes the form; no state is saved here.
    ''' </summary>
    Private Sub cmdClose_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds a course through lorlaVia_HocPhan. The dialog is shown again until the code is unused
    ''' for the chosen ID_he or the user cancels.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim objMonHoc As New ESSMonHoc
            Dim frm As New lorlaVia_HocPhan
' Unlike the edit loop, setValueToUI is never called here, so each retry shows the same dialog
' instance without reloading values into it.
Lap:
            frm.ShowDialog()
            If Not frm.Thoat Then
                objMonHoc = frm.getValueFromUI()
                'Kiếm tra ký hiệu trong hệ
                If Not objMonHoc_bll.CheckExistKyHieu(objMonHoc.Ky_hieu, objMonHoc.ID_he) Then
                    objMonHoc_bll.ThemMoi_ESSMonHoc(objMonHoc)
                    ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    HienThi_ESSMonHoc()
                    Exit Sub
                Else
                    ThongBao("Ký hiệu mã Học phần cho hệ này đã được tạo rồi !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    ' A duplicate code sends the user back to the dialog instead of saving.
                    GoTo Lap
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ThongBao("Lỗ trong quá trình cập nhật !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the course list grid to Excel, unless its view has no data source.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Me.grvDanhSachHP.DataSource Is Nothing Then
                ThongBao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                ExportToExcel(Me.grcDanhSachHP)
            End If
        Catch ex As Exception
            ' Any export failure is shown as the raw exception text.
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    '================Event Print=================
    Private Sub cmdPrint_Diem_TOEIC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_Diem_TOEIC.ItemClick
        ' Opens the pass-statistics report for the focused course, using the minimum score typed
        ' in txtTuDiem_TOEIC.
        Try
            ' Checks run in a fixed order: checked classes, then a non-empty score, then a numeric
            ' score, then the focused course. Each failed check shows its own message and ends the
            ' handler.
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Me.txtTuDiem_TOEIC.Text.Trim = "" Then
                ThongBao("Bạn hãy nhập điểm đạt tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' IsNumeric runs on the trimmed text, so " 650 " passes here as "650", while "abc" is
            ' rejected with the numeric message.
            If IsNumeric(Me.txtTuDiem_TOEIC.Text.Trim) = False Then
                ThongBao("Bạn hãy nhập điểm đạt kiểu số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            '---------------------------------
            If CheckSelectedGridView() Then
                Dim vTitleRpt As String = "THỐNG KÊ TÌNH HÌNH SINH VIÊN ĐẠT CHUẨN ĐẦU RA"
                ' The course name is upper-cased into the subtitle, so "Tiếng Anh" becomes "HỌC
                ' PHẦN TIẾNG ANH".
                Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper

                '--------------
                objMonHoc_bll = New MonHoc_Bussines
                ' The score goes to the query as trimmed text, together with the course ID and the
                ' string of checked class IDs from the tree.
                Dim myDataView As DataView = objMonHoc_bll.ThongKe_MonChuan_DauRa_TOEIC(mID_mon, Me.txtTuDiem_TOEIC.Text.Trim, trvLop.Get_ID_lop_checked).DefaultView
                ' This variant passes an empty string where cmdPrint_Thi passes the training-level
                ' name. The Using block disposes the report window once its dialog closes.
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_ThongKeDiem_Mon_TheoLop", myDataView, vTitleRpt, vSubTitleRpt, "", "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception, whether from the query or the report, ends with the class-selection
            ' prompt.
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the handler above, but the score is read from txtTuDiem, the title differs, and
    ''' trvLop.Ten_he is passed to the report.
    ''' </summary>
    Private Sub cmdPrint_Thi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_Thi.ItemClick
        Try
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Me.txtTuDiem.Text.Trim = "" Then
                ThongBao("Bạn hãy nhập điểm đạt tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If IsNumeric(Me.txtTuDiem.Text.Trim) = False Then
                ThongBao("Bạn hãy nhập điểm đạt kiểu số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            '---------------------------------
            If CheckSelectedGridView() Then
                Dim vTitleRpt As String = "THỐNG KÊ TÌNH HÌNH SINH VIÊN ĐẠT/KHÔNG ĐẠT"
                Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper
                Dim vTenHe As String = trvLop.Ten_he
                '--------------
                objMonHoc_bll = New MonHoc_Bussines
                ' This is the same statistics method and report as the TOEIC print; only the score
                ' source and the titles differ.
                Dim myDataView As DataView = objMonHoc_bll.ThongKe_MonChuan_DauRa_TOEIC(mID_mon, Me.txtTuDiem.Text.Trim, trvLop.Get_ID_lop_checked).DefaultView
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_ThongKeDiem_Mon_TheoLop", myDataView, vTitleRpt, vSubTitleRpt, vTenHe, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    '======================================================
    Private Sub cmdExport_DS_Toeic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport_DS_Toeic.ItemClick
        ' Exports the students who reach the TOEIC threshold for the focused course and checked
        ' classes to Excel, after the same four checks as the print handlers.
        Try
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Me.txtTuDiem_TOEIC.Text.Trim = "" Then
                ThongBao("Bạn hãy nhập điểm đạt tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If IsNumeric(Me.txtTuDiem_TOEIC.Text.Trim) = False Then
                ThongBao("Bạn hãy nhập điểm đạt kiểu số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            '---------------------------------
            If CheckSelectedGridView() Then
                Dim vTitleRpt As String = "DANH SÁCH SINH VIÊN ĐẠT CHUẨN ĐẦU RA"
                Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper
                Dim vTenHe As String = trvLop.Ten_he
                '--------------
                objMonHoc_bll = New MonHoc_Bussines
                ' The query gets the trimmed score text, the course ID and the checked class IDs.
                Dim myDataView As DataView = objMonHoc_bll.DanhSachSihVien_DatMonChuan_DauRa_TOEIC(mID_mon, Me.txtTuDiem_TOEIC.Text.Trim, trvLop.Get_ID_lop_checked).DefaultView
                ' An empty result shows a message and leaves grdViewDiem untouched.
                If myDataView.Count > 0 Then
                    ' Binding comes before FormatDataView_Main, so the rebuilt columns attach to
                    ' this result.
                    Me.grdViewDiem.DataSource = myDataView
                    FormatDataView_Main()
                    Dim objExport As New ESSUtility.ExportCommon
                    Dim mCols As New ArrayList
                    '-----Thêm tiêu đề
                    Dim mCol1 As New ESSUtility.XlsCommon("A2", "F2", vTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol1)
                    Dim mCol2 As New ESSUtility.XlsCommon("A3", "F3", vSubTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol2)
                    Dim mCol3 As New ESSUtility.XlsCommon("A4", "F4", vTenHe, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol3)

                    ' The grid, not the DataView, is what the exporter receives, so the sheet
                    ' follows the columns built by FormatDataView_Main. The three title ranges end
                    ' at row 4, and 5 is the next row after them.
                    objExport.ExportFromDataGridViewToExcel(Me.grdViewDiem, mCols, 5, 1, "Arial", 10)
                Else
                    ThongBao("Không có sinh viên đạt chuẩn đầu ra theo lựa chọn của bạn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            Else
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same export as cmdExport_DS_Toeic, but it reads the score from txtTuDiem and uses its own
    ''' title.
    ''' </summary>
    Private Sub cmdExport_Dat_TheoHP_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport_Dat_TheoHP.ItemClick
        Try
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Me.txtTuDiem.Text.Trim = "" Then
                ThongBao("Bạn hãy nhập điểm đạt tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If IsNumeric(Me.txtTuDiem.Text.Trim) = False Then
                ThongBao("Bạn hãy nhập điểm đạt kiểu số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            '---------------------------------
            If CheckSelectedGridView() Then
                Dim vTitleRpt As String = "DANH SÁCH SINH VIÊN ĐẠT THEO HỌC PHẦN"
                Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper
                Dim vTenHe As String = trvLop.Ten_he
                '--------------
                objMonHoc_bll = New MonHoc_Bussines
                ' This calls the same query method as the TOEIC export, so the two differ only in
                ' score source and title.
                Dim myDataView As DataView = objMonHoc_bll.DanhSachSihVien_DatMonChuan_DauRa_TOEIC(mID_mon, Me.txtTuDiem.Text.Trim, trvLop.Get_ID_lop_checked).DefaultView
                If myDataView.Count > 0 Then
                    Me.grdViewDiem.DataSource = myDataView
                    FormatDataView_Main()
                    Dim objExport As New ESSUtility.ExportCommon
                    Dim mCols As New ArrayList
                    '-----Thêm tiêu đề
                    Dim mCol1 As New ESSUtility.XlsCommon("A2", "F2", vTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol1)
                    Dim mCol2 As New ESSUtility.XlsCommon("A3", "F3", vSubTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol2)
                    Dim mCol3 As New ESSUtility.XlsCommon("A4", "F4", vTenHe, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol3)
                    '-------------
                    objExport.ExportFromDataGridViewToExcel(Me.grdViewDiem, mCols, 5, 1, "Arial", 10)
                Else
                    ThongBao("Không có sinh viên đạt chuẩn đầu ra theo lựa chọn của bạn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            Else
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the students who do not reach the TOEIC threshold, using
    ''' DanhSachSihVien_KhongDatMonChuan_DauRa_TOEIC with the same validation and sheet layout.
    ''' </summary>
    Private Sub cmdExport_TOEIC_KDat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport_TOEIC_KDat.ItemClick
        Try
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Me.txtTuDiem_TOEIC.Text.Trim = "" Then
                ThongBao("Bạn hãy nhập điểm đạt tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If IsNumeric(Me.txtTuDiem_TOEIC.Text.Trim) = False Then
                ThongBao("Bạn hãy nhập điểm đạt kiểu số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            '---------------------------------
            If CheckSelectedGridView() Then
                Dim vTitleRpt As String = "DANH SÁCH SINH VIÊN KHÔNG ĐẠT CHUẨN ĐẦU RA"
                Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper
                Dim vTenHe As String = trvLop.Ten_he
                '--------------
                objMonHoc_bll = New MonHoc_Bussines
                ' The threshold is again the trimmed text of txtTuDiem_TOEIC.
                Dim myDataView As DataView = objMonHoc_bll.DanhSachSihVien_KhongDatMonChuan_DauRa_TOEIC(mID_mon, Me.txtTuDiem_TOEIC.Text.Trim, trvLop.Get_ID_lop_checked).DefaultView
                If myDataView.Count > 0 Then
                    Me.grdViewDiem.DataSource = myDataView
                    FormatDataView_Main()
                    Dim objExport As New ESSUtility.ExportCommon
                    Dim mCols As New ArrayList
                    '-----Thêm tiêu đề
                    Dim mCol1 As New ESSUtility.XlsCommon("A2", "F2", vTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol1)
                    Dim mCol2 As New ESSUtility.XlsCommon("A3", "F3", vSubTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol2)
                    Dim mCol3 As New ESSUtility.XlsCommon("A4", "F4", vTenHe, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol3)

                    objExport.ExportFromDataGridViewToExcel(Me.grdViewDiem, mCols, 5, 1, "Arial", 10)
                Else
                    ' The empty-result message names the not-reached case.
                    ThongBao("Không có sinh viên chưa đạt chuẩn đầu ra theo lựa chọn của bạn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            Else
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the students who have not taken the course. No score is read, so only the class
    ''' check and the course check apply.
    ''' </summary>
    Private Sub cmdExport_ChuaHoc_Toeic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport_ChuaHoc_Toeic.ItemClick
        Try
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            Else
                If CheckSelectedGridView() Then
                    Dim vTitleRpt As String = "DANH SÁCH SINH VIÊN CHƯA HỌC MÔN CHUẨN ĐẦU RA"
                    Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper
                    Dim vTenHe As String = trvLop.Ten_he
                    '--------------
                    objMonHoc_bll = New MonHoc_Bussines
                    ' 0R is a Double zero passed in place of a typed threshold.
                    Dim myDataView As DataView = objMonHoc_bll.DanhSachSihVien_ChuaHocMonChuan_DauRa_TOEIC(mID_mon, 0R, trvLop.Get_ID_lop_checked).DefaultView
                    If myDataView.Count > 0 Then
                        Me.grdViewDiem.DataSource = myDataView
                        FormatDataView_Main()
                        Dim objExport As New ESSUtility.ExportCommon
                        Dim mCols As New ArrayList
                        '-----Thêm tiêu đề
                        Dim mCol1 As New ESSUtility.XlsCommon("A2", "F2", vTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                        mCols.Add(mCol1)
                        Dim mCol2 As New ESSUtility.XlsCommon("A3", "F3", vSubTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                        mCols.Add(mCol2)
                        Dim mCol3 As New ESSUtility.XlsCommon("A4", "F4", vTenHe, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                        mCols.Add(mCol3)

                        objExport.ExportFromDataGridViewToExcel(Me.grdViewDiem, mCols, 5, 1, "Arial", 10)
                    Else
                        ThongBao("Không có sinh viên chưa học môn chuẩn đầu ra theo lựa chọn của bạn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        Exit Sub
                    End If
                Else
                    ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the students who have not yet reached the threshold, through
    ''' DanhSachSihVien_ChuaDatMonChuan_DauRa_TOEIC, with the same checks and layout as the other
    ''' TOEIC exports.
    ''' </summary>
    Private Sub cmdExport_ChuaDat_TOEIC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport_ChuaDat_TOEIC.ItemClick
        Try
            If trvLop.Get_ID_lop_checked = "" Then
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Me.txtTuDiem_TOEIC.Text.Trim = "" Then
                ThongBao("Bạn hãy nhập điểm đạt tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If IsNumeric(Me.txtTuDiem_TOEIC.Text.Trim) = False Then
                ThongBao("Bạn hãy nhập điểm đạt kiểu số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            '---------------------------------
            If CheckSelectedGridView() Then
                Dim vTitleRpt As String = "DANH SÁCH SINH VIÊN CHƯA ĐẠT CHUẨN ĐẦU RA"
                Dim vSubTitleRpt As String = "HỌC PHẦN " & Me.grvDanhSachHP.GetFocusedDataRow()("Ten_mon").ToString.ToUpper
                Dim vTenHe As String = trvLop.Ten_he
                '--------------
                objMonHoc_bll = New MonHoc_Bussines
                ' The score comes from txtTuDiem_TOEIC, trimmed, as in the other TOEIC handlers.
                Dim myDataView As DataView = objMonHoc_bll.DanhSachSihVien_ChuaDatMonChuan_DauRa_TOEIC(mID_mon, Me.txtTuDiem_TOEIC.Text.Trim, trvLop.Get_ID_lop_checked).DefaultView
                If myDataView.Count > 0 Then
                    Me.grdViewDiem.DataSource = myDataView
                    FormatDataView_Main()
                    Dim objExport As New ESSUtility.ExportCommon
                    Dim mCols As New ArrayList
                    '-----Thêm tiêu đề
                    Dim mCol1 As New ESSUtility.XlsCommon("A2", "F2", vTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol1)
                    Dim mCol2 As New ESSUtility.XlsCommon("A3", "F3", vSubTitleRpt, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol2)
                    Dim mCol3 As New ESSUtility.XlsCommon("A4", "F4", vTenHe, New Font("Times New Roman", 12, FontStyle.Regular), System.Drawing.Color.Black)
                    mCols.Add(mCol3)

                    ' The sheet has the same three title rows and the same column set as every
                    ' other export in this form.
                    objExport.ExportFromDataGridViewToExcel(Me.grdViewDiem, mCols, 5, 1, "Arial", 10)
                Else
                    ThongBao("Không có sinh viên chưa đạt chuẩn đầu ra theo lựa chọn của bạn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            Else
                ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ' As in the other handlers, any exception ends with the class-selection prompt.
            ThongBao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
