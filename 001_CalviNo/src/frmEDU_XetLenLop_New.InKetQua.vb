' Print, export and save handlers for a form that reviews students' results by class. Most print
' handlers parse the semester from cmbHoc_ky and take the year from cmbNam_hoc. They build title
' strings from trvLop, then get a DataView, either from a DanhSachXetLenLop_Bussines query over
' the ticked class IDs or from the grid's current data source. Each filters that view and passes
' it to TorvoLor.lorlaVia_ReportView, which is shown modally inside a Using block. Four handlers
' copy the grid's rows into a new table and add text columns derived from Lan_canh_bao or
' Lan_canh_bao_hd. The save handlers write a level per chosen row through
' Diem_Bussines.CapNhat_XetLenLop_HoiDong and then call Load_KetQuaXet; most handlers report
' exceptions through Thongbao.
Imports System.Windows.Forms
Imports ESS.Bussines
Imports DevExpress.XtraReports.UI

Partial Public Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the list for the ticked classes. The title is built from Ten_he in upper case and
    ''' Khoa_hoc, and the subtitle from the current month and year. The query result is narrowed to
    ''' rows whose Muc_canh_cao2 is an empty string.
    ''' </summary>
    Private Sub cmdPrint_DSHocTiep_2Lan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSHocTiep_2Lan.ItemClick
        Try
            ' Assigning the text to an Integer throws when the semester box is empty or
            ' non-numeric. The handler then shows the error message without printing.
            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            ' Khoa_hoc goes through CStr, so a cohort of 45 reads "KHÓA 45"; ToUpper on Ten_he
            ' throws if it is Nothing, and the catch shows that message.
            Dim mstrTitle As String = "DANH SÁCH SINH VIÊN " + trvLop.Ten_he.ToUpper + " KHÓA " + CStr(trvLop.Khoa_hoc) + " ĐƯỢC HỌC TIẾP"

            Dim mstrSubTitle As String = "(Kèm theo Quyết định số: ........../QĐ-LANTATOR, ngày     tháng " + DateTime.Now.Month.ToString + " năm " + DateTime.Now.Year.ToString + " của Hiệu trưởng)"

            ' The form field clsDSXetLenLop is replaced here on every run; cmdSave_KQHD_Click
            ' later uses whichever instance this field holds.
            clsDSXetLenLop = New DanhSachXetLenLop_Bussines

            Dim mstrID_lop_list As String = trvLop.ID_lop_list_checked
            ' An empty list means no class is ticked, so the handler warns and returns before any
            ' query runs.
            If mstrID_lop_list.Length = 0 Then
                Call Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The semester and year are passed as the raw combo text, not as the parsed
            ' mintHoc_ky, so the parse above only serves as a check that throws on bad input.
            Dim mdvData As DataView = clsDSXetLenLop.TongHop_CanhBao_HocTiep(mstrID_lop_list, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView
            ' In a DataView filter, a DBNull value does not equal '', so rows where Muc_canh_cao2
            ' is null are dropped along with those holding text.
            mdvData.RowFilter = "Muc_canh_cao2=''"
            ' Using disposes the viewer as soon as the modal ShowDialog returns.
            Using rpt As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_DanhSachCanhBao_HocTiep_2Lan", mdvData, mstrTitle, mstrSubTitle, "", "", "", "", "", False)
                rpt.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the warning list for the ticked classes. Semester 1 and year text T give the title
    ''' "... HỌC KỲ 1  NĂM HỌC T", and the subtitle stays empty.
    ''' </summary>
    Private Sub cmdPrint_THDS_CanhBao_Ky_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_THDS_CanhBao_Ky.ItemClick
        Try
            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            Dim mstrTitle As String = "DANH SÁCH SINH VIÊN BỊ CẢNH BÁO KQHT HỌC KỲ " + CStr(mintHoc_ky) + "  NĂM HỌC " + mstrNam_hoc

            Dim mstrSubTitle As String = ""

            clsDSXetLenLop = New DanhSachXetLenLop_Bussines

            Dim mstrID_lop_list As String = trvLop.ID_lop_list_checked
            If mstrID_lop_list.Length = 0 Then
                Call Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim mdvData As DataView = clsDSXetLenLop.TongHop_CanhBao_3Muc(mstrID_lop_list, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView
            ' Keeps only rows whose Ly_do_ky_xet is an empty string; as above, null values do not
            ' match.
            mdvData.RowFilter = "Ly_do_ky_xet=''"
            Using rpt As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_DanhSachCanhBao_TheoKhoa_2Lan", mdvData, mstrTitle, mstrSubTitle, "", "", "", "", "", False)
                rpt.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints classification statistics for the ticked classes, with a subtitle scoped by the tree
    ''' selection and a decree line passed as the third text.
    ''' </summary>
    Private Sub cmdPrint_TKPL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_TKPL.ItemClick
        Try
            ' An empty year returns silently, before the semester parse can throw and show a
            ' message.
            If cmbNam_hoc.Text = "" Then Exit Sub
            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            Dim mstrTitle As String = "THỐNG KÊ PHÂN LOẠI KẾT QUẢ XÉT TIẾN ĐỘ HỌC KỲ " + cmbHoc_ky.Text + " NĂM HỌC " + cmbNam_hoc.Text
            Dim mstrSubTitle As String = ""
            ' The scope is chosen most specific first: a selected class, then a cohort, then the
            ' system alone. For example, ID_Lop = 0 and Khoa_hoc = 45 give "HỆ <Ten_he> KHÓA 45".
            If trvLop.ID_Lop > 0 Then
                mstrSubTitle = "LỚP " + trvLop.Ten_lop.ToUpper + " - NGÀNH " + trvLop.Chuyen_nganh.ToUpper
            ElseIf trvLop.Khoa_hoc > 0 Then
                mstrSubTitle = "HỆ " + trvLop.Ten_he.ToUpper + " KHÓA " + CStr(trvLop.Khoa_hoc)
            Else
                mstrSubTitle = "HỆ " + trvLop.Ten_he.ToUpper
            End If
            Dim mstrDate As String = "(Ban hành kèm theo Quyết định số:..........QĐ/ĐHQN-QLĐT, ngày     tháng " + DateTime.Now.Month.ToString + " năm " + DateTime.Now.Year.ToString + ")"
            clsDSXetLenLop = New DanhSachXetLenLop_Bussines

            Dim mstrID_lop_list As String = trvLop.ID_lop_list_checked
            If mstrID_lop_list.Length = 0 Then
                Call Thongbao("Bạn hãy tích chọn các lớp để in danh sách tổng hợp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim mdvData As DataView = clsDSXetLenLop.TongHop_CanhBao_ThongKePhanLoai(mstrID_lop_list, 0, 0, 0, cmbHoc_ky.Text, cmbNam_hoc.Text, 1, 1).DefaultView
            ' Sorts ascending by system, then cohort, then class name, so the report receives rows
            ' already grouped in that order.
            mdvData.Sort = "Ten_he,Khoa_hoc,Ten_lop"

            Dim mobjDM As DanhMuc_Bussines = New DanhMuc_Bussines
            Dim mdtPL As New DataTable
            mdtPL = mdvData.ToTable

            Using rpt As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptMark_ThongKeXetLenLop_TheoKhoaHoc_Lop", mdvData, mstrTitle, mstrSubTitle, mstrDate, "", "", "", "", False)
                rpt.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the criteria form modally; control returns here once it closes.
    ''' </summary>
    Private Sub cmdTieu_chi_Click(sender As Object, e As System.EventArgs) Handles cmdTieu_chi.Click
        Dim f As New frmEdu_TieuChiXetLenLop
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints the review table for students with Lan_canh_bao = 0, using the rows currently bound
    ''' to grvDanhSach_CB1.
    ''' </summary>
    Private Sub cmdPrint_BXKQ_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BXKQ.ItemClick
        Try
            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            Dim mstrTitle As String = "BẢNG XÉT KẾT QUẢ HỌC TẬP CỦA SINH VIÊN"
            Dim mstrSubTitle As String = trvLop.Tieu_de_chung
            Dim mstrDate As String = "Học kỳ " + mintHoc_ky.ToString + " năm học " + cmbNam_hoc.Text
            ' DirectCast yields Nothing when the grid has no data source, and the check below then
            ' returns; a data source of another type throws and reaches the catch.
            Dim mdvData As DataView = DirectCast(grvDanhSach_CB1.DataSource, DataView)
            If trvLop.ID_Lop > 0 Then
                ' Every branch overwrites the Tieu_de_chung value set above, so the subtitle
                ' always comes from the tree's class, cohort or system.
                mstrSubTitle = "Lớp " + trvLop.Ten_lop.ToUpper + " - Ngành " + trvLop.Chuyen_nganh + " - Khóa " + CStr(trvLop.Khoa_hoc) + " Hệ " + trvLop.Ten_he

            ElseIf trvLop.Khoa_hoc > 0 Then
                mstrSubTitle = "Hệ " + trvLop.Ten_he + " - Khóa " + CStr(trvLop.Khoa_hoc)
            Else
                mstrSubTitle = "Hệ " + trvLop.Ten_he
            End If
            If mdvData Is Nothing Then Exit Sub

            Dim mdt As DataTable
            ' ToTable copies the view's visible rows into a new table, so the columns added below
            ' and the row filter never touch the grid's own table.
            mdt = mdvData.ToTable

            ' The filter applies only to this table's DefaultView, which is what the report
            ' receives. The loop below still labels every row of the table.
            mdt.DefaultView.RowFilter = "Lan_canh_bao =0"
            mdt.Columns.Add("Ket_qua_hoc_tap", GetType(String))
            mdt.Columns.Add("So_lan_canh_bao", GetType(String))

            ' The level maps to a label and a count text: 0 gives "Bình thường" with an empty
            ' count, 1 gives "Cảnh báo L1" with "1/0", and 2 gives "Cảnh báo L2" with "2/1".
            ' Anything else, such as 3 or 5, gives "Thôi học" with "2/2".
            For i As Integer = 0 To mdt.Rows.Count - 1
                Select Case mdt.Rows(i)("Lan_canh_bao")
                    Case 0
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Bình thường"
                        mdt.Rows(i)("So_lan_canh_bao") = ""
                    Case 1
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L1"
                        mdt.Rows(i)("So_lan_canh_bao") = "1/0"
                    Case 2
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L2"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/1"
                    Case Else
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Thôi học"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/2"
                End Select
            Next

            ' Passing mdt.DefaultView rather than mdt keeps the Lan_canh_bao = 0 filter in effect
            ' for the report.
            Using rpt As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_DHQN_MARK_DanhSachXetKetQuaHocTap", mdt.DefaultView, mstrTitle, mstrSubTitle, mstrDate, "", "", "", "", False)
                rpt.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the board version of the review table for students whose Lan_canh_bao is 1 or 2,
    ''' showing both the computed and the board result.
    ''' </summary>
    Private Sub cmdPrint_BXKQ_CB_HD_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BXKQ_CB_HD.ItemClick
        Try
            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            Dim mstrTitle As String = "BẢNG XÉT KẾT QUẢ HỌC TẬP CỦA SINH VIÊN"
            Dim mstrSubTitle As String = trvLop.Tieu_de_chung
            Dim mstrDate As String = "Học kỳ " + mintHoc_ky.ToString + " năm học " + cmbNam_hoc.Text
            Dim mdvData As DataView = DirectCast(grvDanhSach_CB1.DataSource, DataView)
            If trvLop.ID_Lop > 0 Then
                mstrSubTitle = "Lớp " + trvLop.Ten_lop.ToUpper + " - Ngành " + trvLop.Chuyen_nganh + " - Khóa " + CStr(trvLop.Khoa_hoc) + " Hệ " + trvLop.Ten_he

            ElseIf trvLop.Khoa_hoc > 0 Then
                mstrSubTitle = "Hệ " + trvLop.Ten_he + " - Khóa " + CStr(trvLop.Khoa_hoc)
            Else
                mstrSubTitle = "Hệ " + trvLop.Ten_he
            End If
            If mdvData Is Nothing Then Exit Sub

            Dim mdt As DataTable
            mdt = mdvData.ToTable

            ' Rows are chosen by Lan_canh_bao from 1 to 2. Ket_qua_hoc_tap is labeled from
            ' Lan_canh_bao, and Ket_qua_hoc_tap_hd from the board's level Lan_canh_bao_hd.
            mdt.DefaultView.RowFilter = "Lan_canh_bao>=1 and Lan_canh_bao<=2"
            mdt.Columns.Add("Ket_qua_hoc_tap", GetType(String))
            mdt.Columns.Add("Ket_qua_hoc_tap_hd", GetType(String))
            mdt.Columns.Add("So_lan_canh_bao", GetType(String))

            For i As Integer = 0 To mdt.Rows.Count - 1
                ' The mapping is the same as in cmdPrint_BXKQ_ItemClick, but it is keyed on
                ' Lan_canh_bao_hd. Ket_qua_hoc_tap is then set from Lan_canh_bao.
                Select Case mdt.Rows(i)("Lan_canh_bao_hd")
                    Case 0
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Bình thường"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Bình thường"
                        mdt.Rows(i)("So_lan_canh_bao") = ""
                    Case 1
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L1"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Cảnh báo L1"
                        mdt.Rows(i)("So_lan_canh_bao") = "1/0"
                    Case 2
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L2"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Cảnh báo L2"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/1"
                    Case Else
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Thôi học"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Thôi học"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/2"
                End Select
                mdt.Rows(i)("Ket_qua_hoc_tap") = Ket_qua_text(mdt.Rows(i)("Lan_canh_bao"))
            Next

            ' Uses the same report layout as cmdPrint_BXKQ_TH_HD_ItemClick; only the row filter
            ' differs between the two.
            Using rpt As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_DHQN_MARK_DanhSachXetKetQuaHocTap_HoiDong", mdt.DefaultView, mstrTitle, mstrSubTitle, mstrDate, "", "", "", "", False)
                rpt.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the board version for students with Lan_canh_bao of 3 or more. Ket_qua_text labels
    ''' all of these rows "Thôi học", while the _hd columns may differ.
    ''' </summary>
    Private Sub cmdPrint_BXKQ_TH_HD_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BXKQ_TH_HD.ItemClick
        Try
            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            Dim mstrTitle As String = "BẢNG XÉT KẾT QUẢ HỌC TẬP CỦA SINH VIÊN"
            Dim mstrSubTitle As String = trvLop.Tieu_de_chung
            Dim mstrDate As String = "Học kỳ " + mintHoc_ky.ToString + " năm học " + cmbNam_hoc.Text
            Dim mdvData As DataView = DirectCast(grvDanhSach_CB1.DataSource, DataView)
            If trvLop.ID_Lop > 0 Then
                mstrSubTitle = "Lớp " + trvLop.Ten_lop.ToUpper + " - Ngành " + trvLop.Chuyen_nganh + " - Khóa " + CStr(trvLop.Khoa_hoc) + " Hệ " + trvLop.Ten_he

            ElseIf trvLop.Khoa_hoc > 0 Then
                mstrSubTitle = "Hệ " + trvLop.Ten_he + " - Khóa " + CStr(trvLop.Khoa_hoc)
            Else
                mstrSubTitle = "Hệ " + trvLop.Ten_he
            End If
            If mdvData Is Nothing Then Exit Sub

            Dim mdt As DataTable
            mdt = mdvData.ToTable

            mdt.DefaultView.RowFilter = "Lan_canh_bao>=3"
            mdt.Columns.Add("Ket_qua_hoc_tap", GetType(String))
            mdt.Columns.Add("Ket_qua_hoc_tap_hd", GetType(String))
            mdt.Columns.Add("So_lan_canh_bao", GetType(String))

            For i As Integer = 0 To mdt.Rows.Count - 1
                ' So_lan_canh_bao follows Lan_canh_bao_hd, not Lan_canh_bao. For example,
                ' Lan_canh_bao = 3 and Lan_canh_bao_hd = 2 give "Thôi học", "Cảnh báo L2" and
                ' "2/1".
                Select Case mdt.Rows(i)("Lan_canh_bao_hd")
                    Case 0
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Bình thường"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Bình thường"
                        mdt.Rows(i)("So_lan_canh_bao") = ""
                    Case 1
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L1"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Cảnh báo L1"
                        mdt.Rows(i)("So_lan_canh_bao") = "1/0"
                    Case 2
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L2"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Cảnh báo L2"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/1"
                    Case Else
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Thôi học"
                        mdt.Rows(i)("Ket_qua_hoc_tap_hd") = "Thôi học"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/2"
                End Select
                ' Ket_qua_text returns "Thôi học" for any value other than 0, 1 or 2, which covers
                ' every row left by the >=3 filter.
                mdt.Rows(i)("Ket_qua_hoc_tap") = Ket_qua_text(mdt.Rows(i)("Lan_canh_bao"))
            Next

            Using rpt As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_DHQN_MARK_DanhSachXetKetQuaHocTap_HoiDong", mdt.DefaultView, mstrTitle, mstrSubTitle, mstrDate, "", "", "", "", False)
                rpt.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Saves each chosen row's computed Lan_canh_bao as the board result, with one business call
    ''' per row and no dialog step.
    ''' </summary>
    Private Sub cmdKQHD_Click(sender As Object, e As System.EventArgs) Handles cmdKQHD.Click
        Try
            ' The guard checks grvDanhSach_CB1, while the rows are read from grcDanhSach_Lan1
            ' through GetFilteredDataView.
            If grvDanhSach_CB1.DataSource Is Nothing Then Exit Sub

            Dim clsDiem As New Diem_Bussines
            Dim mdvDS As DataView = GetFilteredDataView(grcDanhSach_Lan1)
            Dim mblnLuuKQ_HD As Boolean = False
            For i As Integer = 0 To mdvDS.Count - 1
                If mdvDS(i)("Chon") Then
                    ' Rows are written one at a time, so if a later call throws, the rows already
                    ' sent stay written and the catch reports the error without reloading.
                    clsDiem.CapNhat_XetLenLop_HoiDong(mdvDS(i)("ID_sv"), mdvDS(i)("Hoc_ky"), mdvDS(i)("Nam_hoc"), mdvDS(i)("Lan_canh_bao"))
                    mblnLuuKQ_HD = True
                End If
            Next
            ' The reload and the success message happen only when at least one row had Chon set.
            If mblnLuuKQ_HD Then
                Call Thongbao("Cập nhật KQ xét của hội đồng thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Call Load_KetQuaXet()
            End If

        Catch ex As Exception
            Call Thongbao("Lỗi xuất hiện: " + ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Chon on each row of the filtered view to the check box state, then rebinds the grid to
    ''' that view so the change is shown.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAll.CheckedChanged
        If grvDanhSach_CB1.DataSource Is Nothing Then Exit Sub
        Dim mdvDS As DataView = GetFilteredDataView(grcDanhSach_Lan1)

        For i As Integer = 0 To mdvDS.Count - 1
            mdvDS(i)("Chon") = chkAll.Checked
        Next
        grcDanhSach_Lan1.DataSource = mdvDS
    End Sub

    ''' <summary>
    ''' Saves each chosen row's Lan_canh_bao_hd after the user confirms a decision in
    ''' lorlaVia_QuyetDinhThoiHoc.
    ''' </summary>
    Private Sub cmdSave_KQHD_Click(sender As Object, e As System.EventArgs) Handles cmdSave_KQHD.Click
        Try
            If grvDanhSach_CB1.DataSource Is Nothing Then Exit Sub

            Dim clsDiem As New Diem_Bussines
            Dim mblnLuuKQ_HD As Boolean = False
            Dim lmdv As DataView
            lmdv = GetFilteredDataView(grcDanhSach_Lan1)
            If Not lmdv Is Nothing Then
                ' Setting RowFilter replaces whatever filter this view already carried, leaving
                ' only rows with Chon = 1.
                lmdv.RowFilter = "Chon=1"
                If lmdv.Count = 0 Then
                    Call Thongbao("Bạn hãy chọn sinh viên để cập nhật quyết định hội đồng.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
                Dim ldt As DataTable
                ' Danh_sach_sinh_vien_chon receives a copy of the chosen rows, so the dialog works
                ' on data apart from the grid's view.
                ldt = clsDSXetLenLop.Danh_sach_sinh_vien_chon(lmdv.ToTable.DefaultView)
                Dim frm As New lorlaVia_QuyetDinhThoiHoc
                ' The decision-type combo on the dialog is filled before ShowDialog, so the list
                ' is ready when it opens.
                Call FillLoai_QD(frm.cmbLoaiQD)
                frm.ShowDialog(ldt, mdtDanhSachSinhVien)

                ' The dialog signals acceptance by setting Tag to "1"; any other value, including
                ' an unset Tag, skips saving.
                If frm.Tag = "1" Then
                    For i As Integer = 0 To lmdv.Count - 1
                        ' DBNull.ToString returns an empty string, so rows with no board level are
                        ' skipped along with those holding an empty value.
                        If lmdv(i)("Chon") And lmdv(i)("Lan_canh_bao_hd").ToString <> "" Then
                            clsDiem.CapNhat_XetLenLop_HoiDong(lmdv(i)("ID_sv"), lmdv(i)("Hoc_ky"), lmdv(i)("Nam_hoc"), lmdv(i)("Lan_canh_bao_hd"))
                            mblnLuuKQ_HD = True
                        End If
                    Next
                    If mblnLuuKQ_HD Then Call Load_KetQuaXet()
                End If


            End If

        Catch ex As Exception
            Call Thongbao("Lỗi xuất hiện: " + ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the grid's columns as they stand, with a title of three lines joined by vbCrLf: the
    ''' fixed heading, the class, cohort or system scope, and the semester and year.
    ''' </summary>
    Private Sub cmdPrint_DimynicColumns_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DimynicColumns.ItemClick
        Try

            Dim mintHoc_ky As Integer = cmbHoc_ky.Text
            Dim mstrNam_hoc As String = cmbNam_hoc.Text
            Dim mstrTitle As String = "BẢNG XÉT KẾT QUẢ HỌC TẬP CỦA SINH VIÊN"
            Dim mstrSubTitle As String = trvLop.Tieu_de_chung
            Dim mstrDate As String = "Học kỳ " + mintHoc_ky.ToString + " năm học " + cmbNam_hoc.Text
            Dim mdvData As DataView = GetFilteredDataView(grcDanhSach_Lan1)
            If trvLop.ID_Lop > 0 Then
                mstrTitle = mstrTitle & vbCrLf & " Lớp " + trvLop.Ten_lop.ToUpper + " - Ngành " + trvLop.Chuyen_nganh + " - Khóa " + CStr(trvLop.Khoa_hoc) + " Hệ " + trvLop.Ten_he
            ElseIf trvLop.Khoa_hoc > 0 Then
                mstrTitle = mstrTitle & vbCrLf & "Hệ " + trvLop.Ten_he + " - Khóa " + CStr(trvLop.Khoa_hoc)
            Else
                mstrTitle = mstrTitle & vbCrLf & trvLop.Ten_he
            End If
            mstrTitle = mstrTitle & vbCrLf & mstrDate
            ' The title is assembled before this check, so a missing data source exits only after
            ' all the string work is done.
            If mdvData Is Nothing Then Exit Sub

            Dim mdt As DataTable
            mdt = mdvData.ToTable
            mdt.Columns.Add("Ket_qua_hoc_tap", GetType(String))
            mdt.Columns.Add("So_lan_canh_bao", GetType(String))

            For i As Integer = 0 To mdt.Rows.Count - 1
                Select Case mdt.Rows(i)("Lan_canh_bao")
                    Case 0
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Bình thường"
                        mdt.Rows(i)("So_lan_canh_bao") = ""
                    Case 1
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L1"
                        mdt.Rows(i)("So_lan_canh_bao") = "1/0"
                    Case 2
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Cảnh báo L2"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/1"
                    Case Else
                        mdt.Rows(i)("Ket_qua_hoc_tap") = "Thôi học"
                        mdt.Rows(i)("So_lan_canh_bao") = "2/2"
                End Select
            Next

            ' rpt_DynamicReport is built from the grid control itself, not from mdt, so the
            ' report's columns follow the grid layout.
            Dim rpt As New rpt_DynamicReport(grcDanhSach_Lan1, mstrTitle)
            ' Turning off RequestParameters keeps the report from prompting for parameter values
            ' before the preview.
            rpt.RequestParameters = False
            rpt.ShowPreview()
            ' Sends the document straight to the printer after the preview opens; the True
            ' argument is passed to the PrintDirect command.
            rpt.PrintingSystem.ExecCommand(DevExpress.XtraPrinting.PrintingSystemCommand.PrintDirect, New Object() {True})

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a level into its result label with the same mapping as the Select Case blocks above.
    ''' For example, 1 gives "Cảnh báo L1", and 4 or any value other than 0, 1 and 2 gives "Thôi
    ''' học".
    ''' </summary>
    Private Function Ket_qua_text(ByVal objLan_canh_bao As Object) As String
        Select Case objLan_canh_bao
            Case 0
                Return "Bình thường"
            Case 1
                Return "Cảnh báo L1"
            Case 2
                Return "Cảnh báo L2"
            Case Else
                Return "Thôi học"
        End Select
    End Function

    ''' <summary>
    ''' Exports the grid only when it has a data source; otherwise it tells the user there is no
    ''' data yet.
    ''' </summary>
    Private Sub cmdExportDS_Click(sender As Object, e As System.EventArgs) Handles cmdExportDS.Click
        If Not grcDanhSach_Lan1.DataSource Is Nothing Then
            ExportToExcel(grcDanhSach_Lan1)
        Else
            Call Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

End Class
