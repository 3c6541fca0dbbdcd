' Builds printed reports, an Excel export and summary screens of student academic-warning lists
' for the classes checked in trvLop and the semester and year chosen in cmbHoc_ky and cmbNam_hoc.
' Most handlers follow the same path: read the two combos, check that at least one class is
' ticked, call a DanhSachXetLenLop_Bussines method for a table, take its DefaultView, optionally
' narrow it with a RowFilter, and pass it to a report viewer or an XtraReport. The export path
' instead binds the view to grvExportGrid, rebuilds its columns with FormatDataView and then
' exports the grid. Several handlers replace the shared clsDSXetLenLop field with a new instance
' on each call, so no state carries over between clicks. Every handler except the content dialog
' catches errors and shows ex.Message through Thongbao.
Imports Epoint
Imports ESS.ModCheck
Imports ESS.Config
Imports ESS.ModCommon
Imports ESS.Database
Imports ESS.Bussines
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TorvoLor
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid whose filtered view optAll reads through GetFilteredDataView when ticking or unticking
    ''' rows.
    ''' </summary>
    Private WithEvents grcDanhSach_Lan1 As DevExpress.XtraGrid.GridControl

    ''' <summary>
    ''' Replaces the export grid's columns with a fixed set. Each column binds by DataPropertyName
    ''' to the view field of the same name, is read-only and shows an empty string for null values.
    ''' The order of the Add calls sets the left-to-right column order.
    ''' </summary>
    Private Sub FormatDataView()
        Try
            ' Clearing first means repeated exports start from an empty column set and do not
            ' stack duplicate columns.
            grvExportGrid.Columns.Clear()
            Dim col_Ma_sv As New DataGridViewTextBoxColumn()
            With col_Ma_sv
                .Name = "Ma_sv"
                .DataPropertyName = "Ma_sv"
                .HeaderText = "Mã SV"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Ma_sv)

            Dim col_Ho_dem As New DataGridViewTextBoxColumn()
            With col_Ho_dem
                .Name = "Ho_dem"
                .DataPropertyName = "Ho_dem"
                .HeaderText = "Họ đệm"
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Ho_dem)

            Dim col_Ten As New DataGridViewTextBoxColumn()
            With col_Ten
                .Name = "Ten"
                .DataPropertyName = "Ten"
                .HeaderText = "Tên"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Ten)

            Dim col_Ngay_sinh As New DataGridViewTextBoxColumn()
            With col_Ngay_sinh
                .Name = "Ngay_sinh"
                .DataPropertyName = "Ngay_sinh"
                .HeaderText = "Ngày sinh"
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Ngay_sinh)

            Dim col_Ten_he As New DataGridViewTextBoxColumn()
            With col_Ten_he
                .Name = "Ten_he"
                .DataPropertyName = "Ten_he"
                .HeaderText = "Hệ"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Ten_he)

            Dim col_Khoa As New DataGridViewTextBoxColumn()
            With col_Khoa
                ' The column name and DataPropertyName are Ten_khoa, not the variable's name, so
                ' any code that looks up this column by name must use Ten_khoa.
                .Name = "Ten_khoa"
                .DataPropertyName = "Ten_khoa"
                .HeaderText = "Khoa"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Khoa)

            Dim col_Khoa_hoc As New DataGridViewTextBoxColumn()
            With col_Khoa_hoc
                .Name = "Khoa_hoc"
                .DataPropertyName = "Khoa_hoc"
                .HeaderText = "Khóa"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Khoa_hoc)

            Dim col_Lop As New DataGridViewTextBoxColumn()
            With col_Lop
                .Name = "Ten_lop"
                .DataPropertyName = "Ten_lop"
                .HeaderText = "Lớp"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Lop)

            Dim col_Hoc_ky As New DataGridViewTextBoxColumn()
            With col_Hoc_ky
                .Name = "Hoc_ky"
                .DataPropertyName = "Hoc_ky"
                .HeaderText = "Học kỳ"
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Hoc_ky)

            Dim col_Nam_hoc As New DataGridViewTextBoxColumn()
            With col_Nam_hoc
                .Name = "Nam_hoc"
                .DataPropertyName = "Nam_hoc"
                .HeaderText = "Năm học"
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Nam_hoc)

            ' Three separate warning-level columns follow, one for each level field in the view
            ' (Muc_canh_cao1 to Muc_canh_cao3).
            Dim col_Muc_canh_cao1 As New DataGridViewTextBoxColumn()
            With col_Muc_canh_cao1
                .Name = "Muc_canh_cao1"
                .DataPropertyName = "Muc_canh_cao1"
                .HeaderText = "Mức cảnh cáo 1"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Muc_canh_cao1)

            Dim col_Muc_canh_cao2 As New DataGridViewTextBoxColumn()
            With col_Muc_canh_cao2
                .Name = "Muc_canh_cao2"
                .DataPropertyName = "Muc_canh_cao2"
                .HeaderText = "Mức cảnh cáo 2"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Muc_canh_cao2)

            Dim col_Muc_canh_cao3 As New DataGridViewTextBoxColumn()
            With col_Muc_canh_cao3
                .Name = "Muc_canh_cao3"
                .DataPropertyName = "Muc_canh_cao3"
                .HeaderText = "Mức cảnh cáo 3"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Muc_canh_cao3)

            Dim col_So_TCTL As New DataGridViewTextBoxColumn()
            With col_So_TCTL
                .Name = "So_TCTL"
                .DataPropertyName = "So_TCTL"
                .HeaderText = "Số TC tích lũy"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_So_TCTL)


            Dim col_TBCTL As New DataGridViewTextBoxColumn()
            With col_TBCTL
                .Name = "TBCTL"
                .DataPropertyName = "TBCTL"
                .HeaderText = "TBCTL"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_TBCTL)

            Dim col_So_TCHT As New DataGridViewTextBoxColumn()
            With col_So_TCHT
                .Name = "So_TCHT"
                .DataPropertyName = "So_TCHT"
                .HeaderText = "Số TC học tập"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_So_TCHT)

            Dim col_TBCHT As New DataGridViewTextBoxColumn()
            With col_TBCHT
                ' Bound to TBCHT_Ky, the average for the semester under review. The next column,
                ' TBCHT_Ky_Truoc, holds the previous semester's average.
                .Name = "TBCHT_Ky"
                .DataPropertyName = "TBCHT_Ky"
                .HeaderText = "TBCHT Kỳ xét"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_TBCHT)

            Dim col_TBC_Truoc As New DataGridViewTextBoxColumn()
            With col_TBC_Truoc
                .Name = "TBCHT_Ky_Truoc"
                .DataPropertyName = "TBCHT_Ky_Truoc"
                .HeaderText = "TBCHT Kỳ trước"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_TBC_Truoc)

            Dim col_Ly_do As New DataGridViewTextBoxColumn()
            With col_Ly_do
                ' Ly_do_ky_xet is the same field that cmdPrint_DS_CanhBao_KyXet filters on, so an
                ' export shows both the rows that handler keeps and the rows it drops.
                .Name = "Ly_do_ky_xet"
                .DataPropertyName = "Ly_do_ky_xet"
                .HeaderText = "Lý do"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grvExportGrid.Columns.Add(col_Ly_do)

        Catch ex As Exception
            ' On an error, the columns added before the failure stay in the grid and the export
            ' continues with them.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the Chon field of each row in the filtered view to the checkbox state. Rows hidden by
    ''' the filter keep their value, and nothing happens when the view is Nothing.
    ''' </summary>
    Private Sub optAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        Dim i As Integer
        Dim objDtv As DataView
        objDtv = GetFilteredDataView(grcDanhSach_Lan1)
        If Not objDtv Is Nothing Then
            ' The loop bound is the view's Count, so only rows that pass the current filter are
            ' touched. With 3 visible rows out of 10, only 3 change.
            For i = 0 To objDtv.Count - 1
                objDtv.Item(i).Item("Chon") = optAll.Checked
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only the Delete key reaches HandleCombo_Delkey, and the whole form is passed to it. All
    ''' other keys are ignored here.
    ''' </summary>
    Private Sub frmEDU_XetLenLop_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Opens the warning-content dialog modally. Any exception is discarded without a message.
    ''' </summary>
    Private Sub cmdNoiDung_CB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNoiDung_CB.Click
        Try
            Dim objfrm As New frmEDU_NoiDung_CanhBao
            objfrm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub


#Region " In danh sách xét lên năm thứ  "
    ''' <summary>
    ''' The selection check only decides whether printing happens at all. The report receives the
    ''' grid's entire DataView, not just the selected rows.
    ''' </summary>
    Private Sub btnPrint_CanhBao1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint_CanhBao1.ItemClick
        Try
            If grvDanhSach_CB1.GetSelectedRows.Length = 0 Then Exit Sub
            ' The DataSource must be a DataView. Any other type makes this assignment throw, and
            ' the Catch shows the error to the user.
            Dim dvSinhVien As DataView = grvDanhSach_CB1.DataSource
            Dim rpt As New rptMark_DanhSachCanhBao1(dvSinhVien)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same grid and selection check as btnPrint_CanhBao1 but hands the view to the second
    ''' report class.
    ''' </summary>
    Private Sub btnPrint_CanhBao2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint_CanhBao2.ItemClick
        Try
            If grvDanhSach_CB1.GetSelectedRows.Length = 0 Then Exit Sub
            Dim dvSinhVien As DataView = grvDanhSach_CB1.DataSource
            Dim rpt As New rptMark_DanhSachCanhBao2(dvSinhVien)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdPrint_TH_CanhBao_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_TH_CanhBao.ItemClick
        Try
            ' The semester text must be a whole number. Empty or non-numeric text throws here, and
            ' the Catch shows the error without a report. For semester 1 the title reads "...
            ' HỌC KỲ 1  NĂM HỌC " followed by the year text, with two spaces before NĂM.
            Dim _Hoc_ky As Integer = cmbHoc_ky.Text
            ' The year is kept as raw text and placed into the title unchanged.
            Dim _Nam_hoc As String = cmbNam_hoc.Text
            Dim _Tieu_de_1 As String = "THỐNG KÊ DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KQHT HỌC KỲ " & _Hoc_ky & "  NĂM HỌC " & _Nam_hoc
            Dim _Tieu_de_2 As String = ""

            ' A new business object replaces the shared field on each click.
            clsDSXetLenLop = New DanhSachXetLenLop_Bussines
            'Lấy danh sách lớp đã được tích chọn
            Dim strIDlop_ As String
            ' An empty string means no class is ticked. This check runs only after the semester
            ' conversion above, so bad semester text fails before the class check.
            strIDlop_ = trvLop.ID_lop_list_checked

            ' Returns with a prompt before any data is fetched when no class is ticked.
            If strIDlop_.Length = 0 Then
                Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            ' The raw combo texts are passed, not _Hoc_ky. This exact argument list is shared by
            ' the summary, per-semester, export and _2Lan handlers, so they all work from the same
            ' rows.
            Dim dvXetLenLop As DataView = clsDSXetLenLop.TongHop_CanhBao_3Muc(strIDlop_, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView

            ' Using disposes the viewer once its modal dialog closes. The string key picks the
            ' report layout, and the remaining empty strings and False are passed unchanged.
            Using frm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_DanhSachCanhBao_TheoKhoa", dvXetLenLop, _Tieu_de_1, _Tieu_de_2, "", "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

    Private Sub cmdPrint_TongHop_Click(sender As Object, e As EventArgs) Handles cmdPrint_TongHop.Click
        Try
            Dim frm As New frmEDU_InTongHop
            ' cmbHoc_ky must hold a whole number. Otherwise CInt throws, and the Catch shows the
            ' error without opening the summary.
            frm.ShowDialog(CInt(cmbHoc_ky.Text), CStr(cmbNam_hoc.Text))
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#Region " In danh sách xét Cảnh báo theo Kỳ xét"

    ''' <summary>
    ''' Fetches the same rows as cmdPrint_TH_CanhBao but keeps only those whose reason field is
    ''' empty, and uses a title without the THỐNG KÊ prefix.
    ''' </summary>
    Private Sub cmdPrint_DS_CanhBao_KyXet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DS_CanhBao_KyXet.ItemClick
        Try
            ' Conversion happens first, so a non-numeric semester shows an error even when no
            ' class is ticked.
            Dim _Hoc_ky As Integer = cmbHoc_ky.Text
            Dim _Nam_hoc As String = cmbNam_hoc.Text
            Dim _Tieu_de_1 As String = "DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KQHT HỌC KỲ " & _Hoc_ky & "  NĂM HỌC " & _Nam_hoc
            Dim _Tieu_de_2 As String = ""

            clsDSXetLenLop = New DanhSachXetLenLop_Bussines
            'Lấy danh sách lớp đã được tích chọn
            Dim strIDlop_ As String
            strIDlop_ = trvLop.ID_lop_list_checked

            If strIDlop_.Length = 0 Then
                Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim dvXetLenLop As DataView = clsDSXetLenLop.TongHop_CanhBao_3Muc(strIDlop_, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView
            ' Keeps rows whose Ly_do_ky_xet equals an empty string. A row with a non-empty reason
            ' is dropped, and a row with DBNull is also dropped, because a null comparison in a
            ' RowFilter does not evaluate to true.
            dvXetLenLop.RowFilter = "Ly_do_ky_xet=''"
            Using frm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_DanhSachCanhBao_TheoKhoa", dvXetLenLop, _Tieu_de_1, _Tieu_de_2, "", "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

#Region " Export danh ..."
    ''' <summary>
    ''' Sets the wait cursor before the Try. Every exit, including the early Exit Sub calls, runs
    ''' the Finally block, which restores the default cursor.
    ''' </summary>
    Private Sub cmdExport_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport_All.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _Hoc_ky As Integer = cmbHoc_ky.Text
            Dim _Nam_hoc As String = cmbNam_hoc.Text
            Dim _Tieu_de_1 As String = "THỐNG KÊ DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KQHT HỌC KỲ " & _Hoc_ky & "  NĂM HỌC " & _Nam_hoc
            Dim _Tieu_de_2 As String = ""

            clsDSXetLenLop = New DanhSachXetLenLop_Bussines
            'Lấy danh sách lớp đã được tích chọn
            Dim strIDlop_ As String
            ' Class selection is read the same way as in the print handlers, so the export covers
            ' the same classes as the reports.
            strIDlop_ = trvLop.ID_lop_list_checked

            If strIDlop_.Length = 0 Then
                Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim dvXetLenLop As DataView = clsDSXetLenLop.TongHop_CanhBao_3Muc(strIDlop_, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView

            ' The view must be bound before FormatDataView runs, so the rebuilt columns attach to
            ' its fields by DataPropertyName.
            Me.grvExportGrid.DataSource = dvXetLenLop
            FormatDataView()

            ' An empty result shows a prompt instead of producing an empty workbook.
            If grvExportGrid.Rows.Count > 0 Then
                Dim objExport As New ESSUtility.ExportCommon
                Dim strTile As String = ""

                ' Exports what the grid holds after FormatDataView, so the column set and order
                ' are those defined there. The numbers and font arguments are passed as given.
                objExport.ExportFromDataGridViewToExcel(grvExportGrid, Nothing, 1, 1, "Arial", 10)
            Else
                Thongbao("Không có nội dung Export! Bạn hãy tổng hợp lại", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ' Export errors are shown to the user rather than swallowed.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " In các loại thống kê ..."
    ''' <summary>
    ''' Uses Get_ID_lop_checked rather than ID_lop_list_checked and reads it twice, once for the
    ''' check and once for the query.
    ''' </summary>
    Private Sub cmdPrint_TKKyXet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_TKKyXet.ItemClick
        Try
            If trvLop.Get_ID_lop_checked <> "" Then
                ' The title uses the combo texts directly with no integer conversion. An empty
                ' semester therefore leaves a blank after HỌC KỲ instead of raising an error.
                Dim strTieude1 As String = "THỐNG KÊ DANH SÁCH XÉT CẢNH BÁO KẾT QUẢ HỌC TẬP HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text
                Dim strTieude2 As String = ""

                Dim clsXetLenLop As New DanhSachXetLenLop_Bussines
                ' Passes semester, year and class list in that order, which differs from the
                ' argument order of the 3-level calls.
                Dim dvXetLenLop As DataView = clsXetLenLop.TongHop_LanCanhBao_Lop_Ky_xet(cmbHoc_ky.Text, cmbNam_hoc.Text, trvLop.Get_ID_lop_checked).DefaultView
                Dim rpt As New rptTongHopKetQuaCanhBao_TheoLop(dvXetLenLop, strTieude1, strTieude2)
                PrintXtraReport(rpt, False)
            Else
                Thongbao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Requires both combo texts to be non-empty. If either is empty, the handler returns without
    ''' any message.
    ''' </summary>
    Private Sub cmdPrint_THCB_TheoKhoa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_THCB_TheoKhoa.ItemClick
        Try
            If cmbHoc_ky.Text <> "" And cmbNam_hoc.Text <> "" Then
                If trvLop.Get_ID_lop_checked <> "" Then
                    Dim strHeader As String = "THỐNG KÊ KẾT QUẢ XÉT CẢNH BÁO KẾT QUẢ HỌC TẬP TOÀN TRƯỜNG"
                    ' Reads the semester from SelectedValue, not Text. With no selected value,
                    ' ToString throws and the Catch shows the error.
                    Dim strFooter As String = "HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
                    Dim clsXetLenLop As New DanhSachXetLenLop_Bussines

                    ' The semester goes to the business call as the SelectedValue object, the same
                    ' value used in the footer, rather than as the combo text.
                    Dim dvCanhBao As DataView = clsXetLenLop.TongHop_LanCanhBao_Khoa_New(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, trvLop.Get_ID_lop_checked).DefaultView
                    Dim rpt As New rptTongHopKetQuaCanhBao_Khoa(dvCanhBao, strHeader, strFooter)
                    PrintXtraReport(rpt, False)
                Else
                    Thongbao("Bạn hãy chọn các lớp cần in báo cáo thống kê!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a list of students allowed to continue, with a decision line in the subtitle, from
    ''' the continuing-study query instead of the 3-level one.
    ''' </summary>
    Private Sub cmdPrint_HocTiep_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_HocTiep.ItemClick
        Try
            Dim _Hoc_ky As Integer = cmbHoc_ky.Text
            Dim _Nam_hoc As String = cmbNam_hoc.Text

            ' The title takes the level text (Ten_he) and the course (Khoa_hoc) from trvLop. If
            ' Ten_he is Nothing, ToUpper throws and the Catch shows the error.
            Dim _Tieu_de_1 As String = "DANH SÁCH SINH VIÊN " & trvLop.Ten_he.ToUpper() & " KHÓA " & CStr(trvLop.Khoa_hoc) & " ĐƯỢC HỌC TIẾP"
            ' The day is left as blank spaces for hand filling. Month and year come from the
            ' system clock, with the month in unpadded form such as 3.
            Dim _Tieu_de_2 As String = "(Kèm theo Quyết định số: ........../QĐ-LANTATOR, ngày     tháng " & Date.Now.Month.ToString & " năm " & Date.Now.Year.ToString & " của Hiệu trưởng)"

            clsDSXetLenLop = New DanhSachXetLenLop_Bussines
            'Lấy danh sách lớp đã được tích chọn
            Dim strIDlop_ As String
            strIDlop_ = trvLop.ID_lop_list_checked

            If strIDlop_.Length = 0 Then
                Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Same argument list as the 3-level calls, but a different business method.
            Dim dvXetLenLop As DataView = clsDSXetLenLop.TongHop_CanhBao_HocTiep(strIDlop_, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView
            ' Keeps rows whose Muc_canh_cao3 equals an empty string. Rows holding any third-level
            ' value, or DBNull, are left out of the list.
            dvXetLenLop.RowFilter = "Muc_canh_cao3=''"
            Using frm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_DanhSachCanhBao_HocTiep", dvXetLenLop, _Tieu_de_1, _Tieu_de_2, "", "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the same unfiltered rows as cmdPrint_TH_CanhBao and differs only in the report key
    ''' ending _2Lan.
    ''' </summary>
    Private Sub cmdTH_DSCB_2Lan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTH_DSCB_2Lan.ItemClick
        Try
            Dim _Hoc_ky As Integer = cmbHoc_ky.Text
            Dim _Nam_hoc As String = cmbNam_hoc.Text
            Dim _Tieu_de_1 As String = "THỐNG KÊ DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KQHT HỌC KỲ " & _Hoc_ky & "  NĂM HỌC " & _Nam_hoc
            Dim _Tieu_de_2 As String = ""

            clsDSXetLenLop = New DanhSachXetLenLop_Bussines
            'Lấy danh sách lớp đã được tích chọn
            Dim strIDlop_ As String
            strIDlop_ = trvLop.ID_lop_list_checked

            If strIDlop_.Length = 0 Then
                Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim dvXetLenLop As DataView = clsDSXetLenLop.TongHop_CanhBao_3Muc(strIDlop_, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView
            ' The Using block disposes the viewer after the modal dialog closes, as in the other
            ' viewer handlers.
            Using frm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_DanhSachCanhBao_TheoKhoa_2Lan", dvXetLenLop, _Tieu_de_1, _Tieu_de_2, "", "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


#End Region
End Class
