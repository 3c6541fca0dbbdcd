' Builds and previews printed reports from the graduation grid's rows, through three toolbar click
' handlers and a key handler. Two handlers walk the grid's DataView and act only on rows whose
' "Chon" flag is set. For each such row they load that student's mark table and add report columns
' to it. They fill those columns with the first report-header record, fields from the grid row, a
' training-score total looked up by ID_SV, and thesis details read by a one-row SQL query. Each
' finished table goes into a set of parallel ArrayLists, and one report dialog then shows them
' all. The third handler prints the whole grid view as a summary list, with headings built from
' the year and round combos.
Partial Public Class lorlaVia_XetTotNghiep_TongHop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Round selector, read only as text: a non-empty value adds a round label to the summary
    ''' report's left heading.
    ''' </summary>
    Friend WithEvents cmbLan_thu As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Year selector, read only as text: its first four characters must parse as a number, because
    ''' the summary heading adds one to them.
    ''' </summary>
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Ngành As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Builds a transcript table for each selected grid row, titled "BẢNG ĐIỂM CAO HỌC", and
    ''' previews them together in one report dialog. The major field combines major and
    ''' specialization. Any exception, such as a grid source that is not a DataView or a cast
    ''' failure on a row value, is caught and shown as a message.
    ''' </summary>
    Private Sub cmdPrint_BDCH_1Page_CL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BDCH_1Page_CL.ItemClick
        Try
            Dim dtSource As System.Data.DataView
            Dim objBaoCao As New ESS.Bussines.BaoCao
            ' The grid's source is used as a DataView, so rows are read by index and column name.
            ' Its current order decides the order of the transcripts in the report.
            dtSource = grvTotNghiep.DataSource
            Dim mDiemObj As ESS.Bussines.Diem_Bussines
            ' These eight lists are parallel: each selected student adds exactly one entry to each
            ' of them, so index i in every list refers to the same student's report section.
            Dim arrDataSource As New ArrayList
            Dim arrListTitleName As New ArrayList
            Dim arrParamName1 As New ArrayList
            Dim arrParamValue1 As New ArrayList
            Dim arrParamName2 As New ArrayList
            Dim arrParamValue2 As New ArrayList
            Dim arrParamName3 As New ArrayList
            Dim arrParamValue3 As New ArrayList
            Dim Luan_vanObj As New ESS.Bussines.DanhMuc_Bussines
            Dim card As DataTable
            ' Built once per click from the user's unit and user ID. Only its first record (index
            ' 0) is read, and every row of every student gets the same heading and signer values.
            Dim ReportHeader As New ESS.Bussines.BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
            Dim mRenLuyenObj As ESS.Bussines.DiemRenLuyen_Bussines
            ' Visits every row of the view, selected or not; only selected rows produce output.
            For intCount = 0 To dtSource.Count - 1
                ' mID_dt is written for every row, selected or not, so after the loop it holds the
                ' last row's ID_dt. For a selected row it is the value passed to the mark object
                ' and the thesis query.
                mID_dt = dtSource(intCount)("ID_dt")
                ' A DBNull flag gives "" from ToString, and AndAlso then stops before the Boolean
                ' test, so rows with an empty flag are skipped rather than failing the conversion.
                If dtSource(intCount)("Chon").ToString <> "" AndAlso dtSource(intCount)("Chon") Then
                    ' The mark object is created per student from the row's ID_he, the user's
                    ' unit, ID_SV and mID_dt. The table it returns becomes the report data, one
                    ' row per mark line.
                    mDiemObj = New ESS.Bussines.Diem_Bussines(dtSource(intCount)("ID_he"), gobjUser.ID_dv, dtSource(intCount)("ID_SV"), mID_dt, 0, "")
                    Dim dtResource As DataTable = mDiemObj.BangDiemSinhVienToanKhoa_TotNghiep_SDH(dtSource(intCount)("ID_SV"), 0, "", True)
                    ' The training-score summary is loaded per student as well, and the loop below
                    ' searches its rows for this student's ID_SV.
                    mRenLuyenObj = New ESS.Bussines.DiemRenLuyen_Bussines(dtSource(intCount)("ID_SV"), True)
                    Dim dt_table As DataTable = mRenLuyenObj.TongHop_DiemRenLuyenKhoa()
                    ' Only TT is typed Int32; every other added column has the default String
                    ' type, so numbers put into them are stored as text. If the returned table
                    ' already had one of these names, Add throws and the Catch shows the error.
                    dtResource.Columns.Add("TT", GetType(Int32))
                    dtResource.Columns.Add("Tieu_de_ten_bo")
                    dtResource.Columns.Add("Tieu_de_Ten_truong")
                    dtResource.Columns.Add("Tieu_de_chuc_danh1")
                    dtResource.Columns.Add("Tieu_de_chuc_danh3")
                    dtResource.Columns.Add("Tieu_de_chuc_danh4")
                    dtResource.Columns.Add("Tieu_de_nguoi_ky1")
                    dtResource.Columns.Add("Tieu_de_nguoi_ky3")
                    dtResource.Columns.Add("Tieu_de_nguoi_ky4")
                    dtResource.Columns.Add("Ma_sv")
                    dtResource.Columns.Add("Ho_ten")
                    dtResource.Columns.Add("Ngay_sinh")
                    dtResource.Columns.Add("Ten_he")
                    dtResource.Columns.Add("ID_he")
                    dtResource.Columns.Add("Ten_khoa")
                    dtResource.Columns.Add("Khoa_hoc")
                    dtResource.Columns.Add("Ten_nganh")
                    dtResource.Columns.Add("Chuyen_nganh")
                    dtResource.Columns.Add("Ten_tinh")
                    dtResource.Columns.Add("Ten_lop")
                    dtResource.Columns.Add("Nien_khoa")
                    dtResource.Columns.Add("So_QD")
                    dtResource.Columns.Add("So_hieu")
                    dtResource.Columns.Add("TBCHT")
                    dtResource.Columns.Add("TBCHT10")
                    dtResource.Columns.Add("XEP_LOAI")
                    dtResource.Columns.Add("TBC_RL")
                    dtResource.Columns.Add("Xep_loai_RL")
                    dtResource.Columns.Add("Nam_daotao")
                    dtResource.Columns.Add("Ten_luan_van")
                    dtResource.Columns.Add("Ngay_bao_ve")
                    dtResource.Columns.Add("Diem_bao_ve")
                    dtResource.Columns.Add("Chu_tich_hoi_dong")
                    dtResource.Columns.Add("Thu_ky_hoi_dong")
                    dtResource.Columns.Add("Phan_bien1")
                    dtResource.Columns.Add("Phan_bien2")
                    dtResource.Columns.Add("Uy_vien")
                    dtResource.Columns.Add("Nam_sinh")
                    ' The defaults stand when no summary row matches the student: the report then
                    ' shows 0 and an empty classification.
                    Dim TongDiemRen As Integer = 0
                    Dim Xep_loai_RL As String = ""
                    ' All rows are scanned without stopping, so if several rows share the ID_SV
                    ' the last one wins. Tong_diem is converted to Integer, so a fractional total
                    ' is rounded to a whole number.
                    For rl_index = 0 To dt_table.Rows.Count - 1
                        If dt_table.Rows(rl_index)("ID_SV") = dtSource(intCount)("ID_SV") Then
                            TongDiemRen = dt_table.Rows(rl_index)("Tong_diem")
                            Xep_loai_RL = dt_table.Rows(rl_index)("Xep_loai")
                        End If
                    Next
                    ' TOP (1) limits the result to at most one thesis row for this student and
                    ' ID_dt pair. Style 103 formats the defense date as dd/mm/yyyy text. Both IDs
                    ' go through CInt, so only whole-number text enters the SQL.
                    card = Luan_vanObj.DanhMuc_Load("SELECT TOP (1) ID_luan_van, Ten_luan_van, " _
                                + " Convert(varchar(20), Ngay_bao_ve, 103) Ngay_bao_ve, Diem_bao_ve, " _
                                + "Chu_tich_hoi_dong, " _
                                + "Thu_ky_hoi_dong, " _
                                + "Phan_bien1, " _
                                + "Phan_bien2, " _
                                + "Uy_vien, ID_sv, ID_dt " _
                                + "FROM Mark_ThongTinLuanVan WHERE ID_sv=" _
                                + CInt(dtSource(intCount)("ID_SV")).ToString & " AND ID_dt=" & CInt(mID_dt).ToString)
                    ' Every mark row gets the same student-level values, because the report reads
                    ' them from its data rows rather than from separate parameters.
                    For RowCount = 0 To dtResource.Rows.Count - 1
                        dtResource.Rows(RowCount)("Tieu_de_ten_bo") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                        dtResource.Rows(RowCount)("Tieu_de_Ten_truong") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                        dtResource.Rows(RowCount)("Tieu_de_chuc_danh1") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh1
                        dtResource.Rows(RowCount)("Tieu_de_chuc_danh3") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh3
                        dtResource.Rows(RowCount)("Tieu_de_chuc_danh4") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh4
                        dtResource.Rows(RowCount)("Tieu_de_nguoi_ky1") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky1
                        dtResource.Rows(RowCount)("Tieu_de_nguoi_ky3") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky3
                        dtResource.Rows(RowCount)("Tieu_de_nguoi_ky4") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky4
                        ' TT is a 1-based running number within one student's table: rows 0, 1 and
                        ' 2 get 1, 2 and 3.
                        dtResource.Rows(RowCount)("TT") = RowCount + 1
                        dtResource.Rows(RowCount)("Ma_sv") = dtSource(intCount)("Ma_sv").ToString
                        dtResource.Rows(RowCount)("Ho_ten") = dtSource(intCount)("Ho_ten").ToString
                        ' Trim removes the padding around the birth date text before it is
                        ' printed.
                        dtResource.Rows(RowCount)("Ngay_sinh") = dtSource(intCount)("Ngay_sinh").ToString.Trim
                        dtResource.Rows(RowCount)("Ten_he") = dtSource(intCount)("Ten_he").ToString
                        dtResource.Rows(RowCount)("Ten_khoa") = dtSource(intCount)("Ten_khoa").ToString
                        dtResource.Rows(RowCount)("Khoa_hoc") = dtSource(intCount)("Khoa_hoc").ToString
                        ' Major and specialization are merged into one line. Major "A" with
                        ' specialization "B" gives "Ngành: A, Chuyên ngành: B". Chuyen_nganh is
                        ' still copied separately below.
                        dtResource.Rows(RowCount)("Ten_nganh") = "Ngành: " & dtSource(intCount)("Ten_nganh").ToString & ", Chuyên ngành: " & dtSource(intCount)("Chuyen_nganh").ToString
                        dtResource.Rows(RowCount)("Chuyen_nganh") = dtSource(intCount)("Chuyen_nganh").ToString
                        dtResource.Rows(RowCount)("Ten_tinh") = dtSource(intCount)("Ten_tinh").ToString
                        dtResource.Rows(RowCount)("Ten_lop") = dtSource(intCount)("Ten_lop").ToString
                        dtResource.Rows(RowCount)("Nien_khoa") = dtSource(intCount)("Nien_khoa").ToString
                        dtResource.Rows(RowCount)("So_QD") = dtSource(intCount)("So_QD").ToString
                        dtResource.Rows(RowCount)("So_hieu") = dtSource(intCount)("So_hieu").ToString
                        dtResource.Rows(RowCount)("TBCHT") = dtSource(intCount)("TBCHT").ToString
                        dtResource.Rows(RowCount)("TBCHT10") = dtSource(intCount)("TBCHT10").ToString
                        ' The report's XEP_LOAI column takes the grid's XEP_hang value.
                        dtResource.Rows(RowCount)("XEP_LOAI") = dtSource(intCount)("XEP_hang").ToString
                        ' The Integer total is stored in a String column, so 85 becomes the text
                        ' "85".
                        dtResource.Rows(RowCount)("TBC_RL") = TongDiemRen
                        dtResource.Rows(RowCount)("Xep_loai_RL") = Xep_loai_RL
                        dtResource.Rows(RowCount)("ID_he") = dtSource(intCount)("ID_he")
                        ' Always left empty for this report.
                        dtResource.Rows(RowCount)("Nam_daotao") = ""
                        dtResource.Rows(RowCount)("Nam_sinh") = dtSource(intCount)("Nam_sinh").ToString.Trim

                        'luan van
                        If card.Rows.Count > 0 Then
                            dtResource.Rows(RowCount)("Ten_luan_van") = card.Rows(0)("Ten_luan_van").ToString
                            dtResource.Rows(RowCount)("Ngay_bao_ve") = card.Rows(0)("Ngay_bao_ve").ToString
                            dtResource.Rows(RowCount)("Diem_bao_ve") = card.Rows(0)("Diem_bao_ve").ToString
                            dtResource.Rows(RowCount)("Chu_tich_hoi_dong") = card.Rows(0)("Chu_tich_hoi_dong").ToString
                            dtResource.Rows(RowCount)("Thu_ky_hoi_dong") = card.Rows(0)("Thu_ky_hoi_dong").ToString
                            dtResource.Rows(RowCount)("Phan_bien1") = card.Rows(0)("Phan_bien1").ToString
                            dtResource.Rows(RowCount)("Phan_bien2") = card.Rows(0)("Phan_bien2").ToString
                            dtResource.Rows(RowCount)("Uy_vien") = card.Rows(0)("Uy_vien").ToString
                        Else
                            dtResource.Rows(RowCount)("Ten_luan_van") = ""
                            dtResource.Rows(RowCount)("Ngay_bao_ve") = ""
                            dtResource.Rows(RowCount)("Diem_bao_ve") = ""
                            dtResource.Rows(RowCount)("Chu_tich_hoi_dong") = ""
                            dtResource.Rows(RowCount)("Thu_ky_hoi_dong") = ""
                            dtResource.Rows(RowCount)("Phan_bien1") = ""
                            dtResource.Rows(RowCount)("Phan_bien2") = ""
                            dtResource.Rows(RowCount)("Uy_vien") = ""
                        End If
                    Next

                    ' ToTable copies the default view into a new table, and that copy's view is
                    ' stored. Each list entry therefore holds its own snapshot and does not share
                    ' rows with the working table.
                    Dim tableView As DataView = dtResource.DefaultView.ToTable.DefaultView
                    Dim strTitle As String = "BẢNG ĐIỂM CAO HỌC"
                    ' The title and the three name/value parameter pairs are added as empty
                    ' placeholders in step with the data source, which keeps all eight lists the
                    ' same length.
                    arrDataSource.Add(tableView)
                    arrListTitleName.Add(strTitle)
                    arrParamName1.Add("")
                    arrParamValue1.Add("")
                    arrParamName2.Add("")
                    arrParamValue2.Add("")
                    arrParamName3.Add("")
                    arrParamValue3.Add("")
                End If
            Next
            ' The dialog opens once, with every selected student's table. Using disposes it when
            ' ShowDialog returns.
            If arrDataSource.Count > 0 Then
                Using obj As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_ELNONO_MARK_BangDiemSinhVien_TotNghiep_CaoHoc_CapLai", arrDataSource, arrListTitleName, arrParamName1, arrParamValue1, arrParamName2, arrParamValue2, arrParamName3, arrParamValue3, False)
                    obj.ShowDialog(False, Nothing)
                End Using
            Else
                ' Reached when no row had its flag set, so nothing was collected to print.
                mdlMsg.Thongbao("Bạn phải chọn Sinh viên để xem và in !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return
            End If
        Catch ex As Exception
            ' The exception text is shown without a prefix here, unlike the sibling handler.
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the handler above, with three differences: the major field holds only "Ngành:
    ''' " plus the major, the title is "BẢNG ĐIỂM TỐT NGHIỆP", and the error message carries a
    ''' prefix. Any change to the shared steps has to be made in both handlers.
    ''' </summary>
    Private Sub cmdPrint_BDCH_1Page_KCN_CL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BDCH_1Page_KCN_CL.ItemClick
        Try
            Dim dtSource As System.Data.DataView
            Dim objBaoCao As New ESS.Bussines.BaoCao
            dtSource = grvTotNghiep.DataSource
            Dim mDiemObj As ESS.Bussines.Diem_Bussines
            Dim arrDataSource As New ArrayList
            Dim arrListTitleName As New ArrayList
            Dim arrParamName1 As New ArrayList
            Dim arrParamValue1 As New ArrayList
            Dim arrParamName2 As New ArrayList
            Dim arrParamValue2 As New ArrayList
            Dim arrParamName3 As New ArrayList
            Dim arrParamValue3 As New ArrayList
            Dim Luan_vanObj As New ESS.Bussines.DanhMuc_Bussines
            Dim card As DataTable
            Dim ReportHeader As New ESS.Bussines.BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
            Dim mRenLuyenObj As ESS.Bussines.DiemRenLuyen_Bussines
            ' Same selection rule: a row is used only when its "Chon" value is non-empty and true.
            For intCount = 0 To dtSource.Count - 1
                mID_dt = dtSource(intCount)("ID_dt")
                If dtSource(intCount)("Chon").ToString <> "" AndAlso dtSource(intCount)("Chon") Then
                    mDiemObj = New ESS.Bussines.Diem_Bussines(dtSource(intCount)("ID_he"), gobjUser.ID_dv, dtSource(intCount)("ID_SV"), mID_dt, 0, "")
                    Dim dtResource As DataTable = mDiemObj.BangDiemSinhVienToanKhoa_TotNghiep_SDH(dtSource(intCount)("ID_SV"), 0, "", True)
                    mRenLuyenObj = New ESS.Bussines.DiemRenLuyen_Bussines(dtSource(intCount)("ID_SV"), True)
                    Dim dt_table As DataTable = mRenLuyenObj.TongHop_DiemRenLuyenKhoa()
                    dtResource.Columns.Add("TT", GetType(Int32))
                    dtResource.Columns.Add("Tieu_de_ten_bo")
                    dtResource.Columns.Add("Tieu_de_Ten_truong")
                    dtResource.Columns.Add("Tieu_de_chuc_danh1")
                    dtResource.Columns.Add("Tieu_de_chuc_danh3")
                    dtResource.Columns.Add("Tieu_de_chuc_danh4")
                    dtResource.Columns.Add("Tieu_de_nguoi_ky1")
                    dtResource.Columns.Add("Tieu_de_nguoi_ky3")
                    dtResource.Columns.Add("Tieu_de_nguoi_ky4")
                    dtResource.Columns.Add("Ma_sv")
                    dtResource.Columns.Add("Ho_ten")
                    dtResource.Columns.Add("Ngay_sinh")
                    dtResource.Columns.Add("Ten_he")
                    dtResource.Columns.Add("ID_he")
                    dtResource.Columns.Add("Ten_khoa")
                    dtResource.Columns.Add("Khoa_hoc")
                    dtResource.Columns.Add("Ten_nganh")
                    dtResource.Columns.Add("Chuyen_nganh")
                    dtResource.Columns.Add("Ten_tinh")
                    dtResource.Columns.Add("Ten_lop")
                    dtResource.Columns.Add("Nien_khoa")
                    dtResource.Columns.Add("So_QD")
                    dtResource.Columns.Add("So_hieu")
                    dtResource.Columns.Add("TBCHT")
                    dtResource.Columns.Add("TBCHT10")
                    dtResource.Columns.Add("XEP_LOAI")
                    dtResource.Columns.Add("TBC_RL")
                    dtResource.Columns.Add("Xep_loai_RL")
                    dtResource.Columns.Add("Nam_daotao")
                    dtResource.Columns.Add("Ten_luan_van")
                    dtResource.Columns.Add("Ngay_bao_ve")
                    dtResource.Columns.Add("Diem_bao_ve")
                    dtResource.Columns.Add("Chu_tich_hoi_dong")
                    dtResource.Columns.Add("Thu_ky_hoi_dong")
                    dtResource.Columns.Add("Phan_bien1")
                    dtResource.Columns.Add("Phan_bien2")
                    dtResource.Columns.Add("Uy_vien")
                    dtResource.Columns.Add("Nam_sinh")
                    Dim TongDiemRen As Integer = 0
                    Dim Xep_loai_RL As String = ""
                    ' Last match wins. With no match, the totals stay 0 and "".
                    For rl_index = 0 To dt_table.Rows.Count - 1
                        If dt_table.Rows(rl_index)("ID_SV") = dtSource(intCount)("ID_SV") Then
                            TongDiemRen = dt_table.Rows(rl_index)("Tong_diem")
                            Xep_loai_RL = dt_table.Rows(rl_index)("Xep_loai")
                        End If
                    Next
                    ' At most one thesis row per student and ID_dt, with the date as dd/mm/yyyy
                    ' text.
                    card = Luan_vanObj.DanhMuc_Load("SELECT TOP (1) ID_luan_van, Ten_luan_van, " _
                                + "Convert(varchar(20), Ngay_bao_ve, 103) Ngay_bao_ve, Diem_bao_ve, " _
                                + "Chu_tich_hoi_dong, " _
                                + "Thu_ky_hoi_dong, " _
                                + "Phan_bien1, " _
                                + "Phan_bien2, " _
                                + "Uy_vien, ID_sv, ID_dt " _
                                + "FROM Mark_ThongTinLuanVan WHERE ID_sv=" _
                                + CInt(dtSource(intCount)("ID_SV")).ToString & " AND ID_dt=" & CInt(mID_dt).ToString)
                    For RowCount = 0 To dtResource.Rows.Count - 1
                        dtResource.Rows(RowCount)("Tieu_de_ten_bo") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                        dtResource.Rows(RowCount)("Tieu_de_Ten_truong") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                        dtResource.Rows(RowCount)("Tieu_de_chuc_danh1") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh1
                        dtResource.Rows(RowCount)("Tieu_de_chuc_danh3") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh3
                        dtResource.Rows(RowCount)("Tieu_de_chuc_danh4") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh4
                        dtResource.Rows(RowCount)("Tieu_de_nguoi_ky1") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky1
                        dtResource.Rows(RowCount)("Tieu_de_nguoi_ky3") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky3
                        dtResource.Rows(RowCount)("Tieu_de_nguoi_ky4") = ReportHeader.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky4
                        dtResource.Rows(RowCount)("TT") = RowCount + 1
                        dtResource.Rows(RowCount)("Ma_sv") = dtSource(intCount)("Ma_sv").ToString
                        dtResource.Rows(RowCount)("Ho_ten") = dtSource(intCount)("Ho_ten").ToString
                        dtResource.Rows(RowCount)("Ngay_sinh") = dtSource(intCount)("Ngay_sinh").ToString.Trim
                        dtResource.Rows(RowCount)("Ten_he") = dtSource(intCount)("Ten_he").ToString
                        dtResource.Rows(RowCount)("Ten_khoa") = dtSource(intCount)("Ten_khoa").ToString
                        dtResource.Rows(RowCount)("Khoa_hoc") = dtSource(intCount)("Khoa_hoc").ToString
                        ' Unlike the sibling handler, the specialization is left out of this line.
                        ' It is still available in Chuyen_nganh.
                        dtResource.Rows(RowCount)("Ten_nganh") = "Ngành: " & dtSource(intCount)("Ten_nganh").ToString
                        dtResource.Rows(RowCount)("Chuyen_nganh") = dtSource(intCount)("Chuyen_nganh").ToString
                        dtResource.Rows(RowCount)("Ten_tinh") = dtSource(intCount)("Ten_tinh").ToString
                        dtResource.Rows(RowCount)("Ten_lop") = dtSource(intCount)("Ten_lop").ToString
                        dtResource.Rows(RowCount)("Nien_khoa") = dtSource(intCount)("Nien_khoa").ToString
                        dtResource.Rows(RowCount)("So_QD") = dtSource(intCount)("So_QD").ToString
                        dtResource.Rows(RowCount)("So_hieu") = dtSource(intCount)("So_hieu").ToString
                        dtResource.Rows(RowCount)("TBCHT") = dtSource(intCount)("TBCHT").ToString
                        dtResource.Rows(RowCount)("TBCHT10") = dtSource(intCount)("TBCHT10").ToString
                        dtResource.Rows(RowCount)("XEP_LOAI") = dtSource(intCount)("XEP_hang").ToString
                        dtResource.Rows(RowCount)("TBC_RL") = TongDiemRen
                        dtResource.Rows(RowCount)("Xep_loai_RL") = Xep_loai_RL
                        dtResource.Rows(RowCount)("ID_he") = dtSource(intCount)("ID_he")
                        dtResource.Rows(RowCount)("Nam_daotao") = ""
                        dtResource.Rows(RowCount)("Nam_sinh") = dtSource(intCount)("Nam_sinh").ToString.Trim

                        'luan van
                        If card.Rows.Count > 0 Then
                            dtResource.Rows(RowCount)("Ten_luan_van") = card.Rows(0)("Ten_luan_van").ToString
                            dtResource.Rows(RowCount)("Ngay_bao_ve") = card.Rows(0)("Ngay_bao_ve").ToString
                            dtResource.Rows(RowCount)("Diem_bao_ve") = card.Rows(0)("Diem_bao_ve").ToString
                            dtResource.Rows(RowCount)("Chu_tich_hoi_dong") = card.Rows(0)("Chu_tich_hoi_dong").ToString
                            dtResource.Rows(RowCount)("Thu_ky_hoi_dong") = card.Rows(0)("Thu_ky_hoi_dong").ToString
                            dtResource.Rows(RowCount)("Phan_bien1") = card.Rows(0)("Phan_bien1").ToString
                            dtResource.Rows(RowCount)("Phan_bien2") = card.Rows(0)("Phan_bien2").ToString
                            dtResource.Rows(RowCount)("Uy_vien") = card.Rows(0)("Uy_vien").ToString
                        Else
                            dtResource.Rows(RowCount)("Ten_luan_van") = ""
                            dtResource.Rows(RowCount)("Ngay_bao_ve") = ""
                            dtResource.Rows(RowCount)("Diem_bao_ve") = ""
                            dtResource.Rows(RowCount)("Chu_tich_hoi_dong") = ""
                            dtResource.Rows(RowCount)("Thu_ky_hoi_dong") = ""
                            dtResource.Rows(RowCount)("Phan_bien1") = ""
                            dtResource.Rows(RowCount)("Phan_bien2") = ""
                            dtResource.Rows(RowCount)("Uy_vien") = ""
                        End If
                    Next

                    ' Each student's data is a separate table copy, so the later students' tables
                    ' do not change earlier entries.
                    Dim tableView As DataView = dtResource.DefaultView.ToTable.DefaultView
                    ' Only this title string tells the two outputs apart: both handlers pass the
                    ' same report template name below.
                    Dim strTitle As String = "BẢNG ĐIỂM TỐT NGHIỆP"
                    arrDataSource.Add(tableView)
                    arrListTitleName.Add(strTitle)
                    arrParamName1.Add("")
                    arrParamValue1.Add("")
                    arrParamName2.Add("")
                    arrParamValue2.Add("")
                    arrParamName3.Add("")
                    arrParamValue3.Add("")
                End If
            Next
            If arrDataSource.Count > 0 Then
                ' Uses the same report template as the sibling handler, with one section per
                ' selected student.
                Using obj As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_ELNONO_MARK_BangDiemSinhVien_TotNghiep_CaoHoc_CapLai", arrDataSource, arrListTitleName, arrParamName1, arrParamValue1, arrParamName2, arrParamValue2, arrParamName3, arrParamValue3, False)
                    obj.ShowDialog(False, Nothing)
                End Using
            Else
                mdlMsg.Thongbao("Bạn phải chọn Sinh viên để xem và in !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return
            End If
        Catch ex As Exception
            ' Errors are prefixed with "Thông tin lỗi: ".
            mdlMsg.Thongbao("Thông tin lỗi: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints every row of the grid view as one summary report, ignoring the "Chon" flag. The
    ''' headings come from the year and round combos.
    ''' </summary>
    Private Sub cmdPrint_THDSTN_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_THDSTN.ItemClick
        Try
            ' Returns without a message when the grid has no source or its view is empty, so the
            ' cursor is never changed in those cases.
            If grvTotNghiep.DataSource Is Nothing Then Exit Sub
            Dim dtSource As DataView = grvTotNghiep.DataSource
            If dtSource.Count = 0 Then
                Exit Sub
            End If
            ' The wait cursor is set here and reset on both the normal path and in the Catch, so a
            ' failure does not leave it spinning.
            Me.Cursor = Cursors.WaitCursor
            Dim header_txt, header_left, header_right As String
            header_txt = ""
            header_left = ""
            header_right = ""
            ' Called before the heading strings are built and before the report is created.
            GetReportHeader()
            If cmbNam_hoc.Text <> "" Then
                ' The first four characters of the year text are added to 1 as a number, and the
                ' result is the year in the heading. Text starting "1234" gives 1235. Text shorter
                ' than four characters makes Substring throw, and non-numeric text fails the
                ' conversion; both are caught below.
                header_txt = "TỔNG HỢP DANH SÁCH SINH VIÊN ĐÃ TỐT NGHIỆP " + CInt(cmbNam_hoc.Text.Substring(0, 4) + 1).ToString()
                ' The round label appears only when the round combo has text. Otherwise the left
                ' heading is empty.
                header_left = IIf(cmbLan_thu.Text <> "", "ĐỢT XÉT " & cmbLan_thu.Text, "")
                ' The decision reference keeps blank gaps for the number, day and month. It fills
                ' in the year only when a year is chosen.
                header_right = "(Kèm theo Quyết định số        /QĐ-TVD ngày      tháng      năm " + CInt(cmbNam_hoc.Text.Substring(0, 4) + 1).ToString() + " của Giám đốc Trường Ví Dụ)"
            Else
                ' Without a year, the title has no year and the decision line leaves the year gap
                ' blank too.
                header_txt = "TỔNG HỢP DANH SÁCH SINH VIÊN ĐÃ TỐT NGHIỆP "
                header_left = IIf(cmbLan_thu.Text <> "", "ĐỢT XÉT " & cmbLan_thu.Text, "")
                header_right = "(Kèm theo Quyết định số        /QĐ-TVD ngày      tháng      năm       của Giám đốc Trường Ví Dụ)"
            End If
            If dtSource.Count > 0 Then
                Dim dt_return As DataTable = dtSource.Table.Copy()
                ' The grid's DataView itself is passed with the three heading strings as the first
                ' values. The remaining slots are empty strings.
                Using obj As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_ELNONO_MARK_TongHopDanhSachSinhVien_TotNghiep", dtSource, header_txt, header_left, header_right, "", "", "", "", False)
                    obj.ShowDialog(False, Nothing)
                End Using
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao("Thông tin lỗi: " + ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Only the Delete key is acted on: it passes this form to the common helper. All other keys go
    ''' through unchanged.
    ''' </summary>
    Private Sub lorlaVia_XetTotNghiep_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then mdlCommon.HandleCombo_Delkey(Me)
    End Sub

End Class
