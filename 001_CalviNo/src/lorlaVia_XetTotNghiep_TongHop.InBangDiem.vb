' Builds per-student mark sheets for the rows ticked in the graduation grid and opens them
' together in one report viewer. Each print button walks the grid's DataView. For every checked
' row it loads that student's mark table, adds header, student, conduct-score and thesis columns,
' fills them on every mark row, and queues a detached snapshot of the result. The snapshots, their
' titles and six caption slots build up in eight parallel ArrayLists, which are handed together to
' a modal viewer. The two handlers run the same steps and differ only in the report name they
' open. Both also overwrite the form's mID_dt field as they loop.
Imports ESS.Bussines
Imports TorvoLor
Partial Public Class lorlaVia_XetTotNghiep_TongHop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid view whose DataSource both print handlers read as a DataView. Its rows must carry
    ''' ID_dt, Chon, ID_he, ID_SV and every student field copied below, such as Ma_sv, XEP_hang and
    ''' Nam_sinh. If one is missing, the row indexer throws and the Catch reports the error.
    ''' </summary>
    Friend WithEvents grvTotNghiep As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' The handlers read selection from the data row field named Chon, not through this column
    ''' object.
    ''' </summary>
    Friend WithEvents Chon As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' So_QD reaches the printed table by copying the row field directly from the DataView, not
    ''' through this column.
    ''' </summary>
    Friend WithEvents So_QD As DevExpress.XtraGrid.Columns.GridColumn

#Region "Print"

    ''' <summary>
    ''' Prints the ticked students with the "rpt_HVBC_MARK_BangDiemSinhVien_TotNghiep_CaoHoc_New"
    ''' layout, one queued data view per selected student.
    ''' </summary>
    Private Sub cmdPrint_BDCH_1Page_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BDCH_1Page.ItemClick
        ' The Try wraps the whole loop, so a failure on any one student aborts the entire print.
        ' No report opens, and only the exception message is shown.
        Try
            Dim cls As New BaoCao
            ' Implicit conversion of the grid's DataSource. If the grid is bound to anything other
            ' than a DataView, this throws and control goes straight to the Catch.
            Dim dtsource As DataView = grvTotNghiep.DataSource

            ' Created anew for each selected student, because its constructor takes that student's
            ' ID_he, ID_SV and ID_dt.
            Dim objMarkBussiness As Diem_Bussines

            ' Eight parallel lists. Each selected student appends exactly one entry to every list,
            ' so position n in all of them describes the same student's page.
            Dim l_arrListSource As New ArrayList
            Dim l_arrListTitle As New ArrayList
            Dim l_arrListCaption1 As New ArrayList
            Dim l_arrListCaption2 As New ArrayList
            Dim l_arrListCaption3 As New ArrayList
            Dim l_arrListCaption4 As New ArrayList
            Dim l_arrListCaption5 As New ArrayList
            Dim l_arrListCaption6 As New ArrayList

            Dim objBussiness1 As New DanhMuc_Bussines
            ' Built once per click from the logged-in user's ID_dv and UserID. Its first header
            ' entry is copied onto every printed row of every student.
            Dim objTieuDe As New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
            Dim objDiemXemLaiBoMon As DiemRenLuyen_Bussines

            ' Indexing the DataView follows its current sort and filter, so the grid's visible
            ' order becomes the order of pages in the report.
            For k As Integer = 0 To dtsource.Count - 1
                ' mID_dt is assigned for every row, selected or not, before the check. After the
                ' loop it holds the ID_dt of the last row in the view. Inside the branch it is the
                ' current student's value, used by the constructor and the thesis query.
                mID_dt = dtsource(k)("ID_dt")
                ' DBNull or Nothing becomes "" and is skipped before the Boolean test, so an unset
                ' flag counts as not selected. For example, True prints the row, while False or
                ' DBNull skips it.
                If dtsource(k)("Chon").ToString <> "" AndAlso dtsource(k)("Chon") Then
                    objMarkBussiness = New Diem_Bussines(dtsource(k)("ID_he"), gobjUser.ID_dv, dtsource(k)("ID_SV"), mID_dt, 0, "")
                    ' This table is the base of the student's page. Its row count decides how many
                    ' rows the fill loop below writes, and an empty result still queues an empty
                    ' page.
                    Dim dtSource_temp As DataTable = objMarkBussiness.BangDiemSinhVienToanKhoa_TotNghiep_SDH(dtsource(k)("ID_SV"), 0, "", True)

                    ' Conduct summary source, built per student; its result is scanned below for
                    ' the row whose ID_SV matches.
                    objDiemXemLaiBoMon = New DiemRenLuyen_Bussines(dtsource(k)("ID_SV"), True)
                    Dim dtbl_TongHop As DataTable = objDiemXemLaiBoMon.TongHop_DiemRenLuyenKhoa()

                    ' Columns.Add with only a name creates String columns, so TT is the only typed
                    ' column here. Adding a name the returned mark table already has throws
                    ' DuplicateNameException, so none of these names may already exist in it.
                    dtSource_temp.Columns.Add("TT", GetType(Integer))
                    dtSource_temp.Columns.Add("Tieu_de_ten_bo")
                    dtSource_temp.Columns.Add("Tieu_de_Ten_truong")
                    dtSource_temp.Columns.Add("Tieu_de_chuc_danh1")
                    dtSource_temp.Columns.Add("Tieu_de_chuc_danh3")
                    dtSource_temp.Columns.Add("Tieu_de_chuc_danh4")
                    dtSource_temp.Columns.Add("Tieu_de_nguoi_ky1")
                    dtSource_temp.Columns.Add("Tieu_de_nguoi_ky3")
                    dtSource_temp.Columns.Add("Tieu_de_nguoi_ky4")

                    ' Student columns are copied as text from the grid row, including
                    ' ID_chuyen_nganh and ID_he.
                    dtSource_temp.Columns.Add("Ma_sv")
                    dtSource_temp.Columns.Add("Ho_ten")
                    dtSource_temp.Columns.Add("Ngay_sinh")
                    dtSource_temp.Columns.Add("Ten_he")
                    dtSource_temp.Columns.Add("ID_he")
                    dtSource_temp.Columns.Add("Ten_khoa")
                    dtSource_temp.Columns.Add("Khoa_hoc")
                    dtSource_temp.Columns.Add("Ten_nganh")
                    dtSource_temp.Columns.Add("ID_chuyen_nganh")
                    dtSource_temp.Columns.Add("Chuyen_nganh")
                    dtSource_temp.Columns.Add("Ten_tinh")
                    dtSource_temp.Columns.Add("Ten_lop")
                    dtSource_temp.Columns.Add("Nien_khoa")
                    dtSource_temp.Columns.Add("So_QD")
                    dtSource_temp.Columns.Add("So_hieu")
                    dtSource_temp.Columns.Add("TBCHT")
                    dtSource_temp.Columns.Add("TBCHT10")
                    dtSource_temp.Columns.Add("XEP_LOAI")
                    dtSource_temp.Columns.Add("TBC_RL")
                    dtSource_temp.Columns.Add("Xep_loai_RL")
                    dtSource_temp.Columns.Add("Nam_daotao")

                    ' Thesis columns come from the single Mark_ThongTinLuanVan row queried below,
                    ' or are set to empty strings when there is none.
                    dtSource_temp.Columns.Add("Ten_luan_van")
                    dtSource_temp.Columns.Add("Ngay_bao_ve")
                    dtSource_temp.Columns.Add("Diem_bao_ve")
                    dtSource_temp.Columns.Add("Chu_tich_hoi_dong")
                    dtSource_temp.Columns.Add("Thu_ky_hoi_dong")
                    dtSource_temp.Columns.Add("Phan_bien1")
                    dtSource_temp.Columns.Add("Phan_bien2")
                    dtSource_temp.Columns.Add("Uy_vien")

                    ' Extra date fields are trimmed text from the grid row.
                    dtSource_temp.Columns.Add("Ngay_nhap_hoc")
                    dtSource_temp.Columns.Add("Nam_sinh")

                    ' Defaults kept when no summary row matches the student: total 0 and an empty
                    ' grade.
                    Dim l_TongDiemRL As Integer = 0
                    Dim l_xepLoaiRL As String = ""
                    ' Scans every row with no early exit, so the last match wins. Example: rows
                    ' with ID_SV 5, 7, 5 and totals 70, 80, 90 give student 5 a total of 90 and
                    ' the third row's Xep_loai.
                    For ik As Integer = 0 To dtbl_TongHop.Rows.Count - 1
                        If dtbl_TongHop.Rows(ik)("ID_SV") = dtsource(k)("ID_SV") Then
                            ' The target is an Integer, so a fractional Tong_diem is rounded by VB
                            ' conversion. For example, 82.5 becomes 82 and 83.5 becomes 84.
                            l_TongDiemRL = dtbl_TongHop.Rows(ik)("Tong_diem")
                            l_xepLoaiRL = dtbl_TongHop.Rows(ik)("Xep_loai")
                        End If
                    Next


                    ' Both ids pass through CInt and are concatenated as integer text. For
                    ' example, ID_SV 1234 and ID_dt 5 give "WHERE ID_sv=1234 AND ID_dt=5". TOP (1)
                    ' returns at most one row, and style 103 formats the defence date as
                    ' dd/mm/yyyy.
                    Dim dtRenLuyen As DataTable = objBussiness1.DanhMuc_Load("SELECT TOP (1) ID_luan_van, Ten_luan_van,  Convert(varchar(20), Ngay_bao_ve, 103) Ngay_bao_ve, Diem_bao_ve, " & _
                                                                       "Chu_tich_hoi_dong, Thu_ky_hoi_dong, Phan_bien1, Phan_bien2, Uy_vien, ID_sv, ID_dt FROM Mark_ThongTinLuanVan " & _
                                                                       "WHERE ID_sv=" & CInt(dtsource(k)("ID_SV")).ToString & " AND ID_dt=" & CInt(mID_dt).ToString)
                    ' Every mark row receives the same header, student, conduct and thesis values,
                    ' so any row of the page can feed the report's header and footer fields.
                    For i As Integer = 0 To dtSource_temp.Rows.Count - 1
                        ' Reads index 0 of ESSBaoCaoTieuDe on each row, so only the first header
                        ' entry is ever used.
                        dtSource_temp.Rows(i)("Tieu_de_ten_bo") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                        dtSource_temp.Rows(i)("Tieu_de_Ten_truong") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                        dtSource_temp.Rows(i)("Tieu_de_chuc_danh1") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh1
                        dtSource_temp.Rows(i)("Tieu_de_chuc_danh3") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh3
                        dtSource_temp.Rows(i)("Tieu_de_chuc_danh4") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh4
                        dtSource_temp.Rows(i)("Tieu_de_nguoi_ky1") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky1
                        dtSource_temp.Rows(i)("Tieu_de_nguoi_ky3") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky3
                        dtSource_temp.Rows(i)("Tieu_de_nguoi_ky4") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky4

                        ' Running number in table order: the first row gets 1, the third gets 3.
                        dtSource_temp.Rows(i)("TT") = i + 1
                        dtSource_temp.Rows(i)("Ma_sv") = dtsource(k)("Ma_sv").ToString
                        dtSource_temp.Rows(i)("Ho_ten") = dtsource(k)("Ho_ten").ToString()
                        dtSource_temp.Rows(i)("Ngay_sinh") = dtsource(k)("Ngay_sinh").ToString.Trim
                        dtSource_temp.Rows(i)("Ten_he") = dtsource(k)("Ten_he").ToString()
                        dtSource_temp.Rows(i)("Ten_khoa") = dtsource(k)("Ten_khoa").ToString()
                        dtSource_temp.Rows(i)("Khoa_hoc") = dtsource(k)("Khoa_hoc").ToString()
                        dtSource_temp.Rows(i)("Ten_nganh") = dtsource(k)("Ten_nganh").ToString
                        dtSource_temp.Rows(i)("ID_chuyen_nganh") = dtsource(k)("ID_chuyen_nganh").ToString
                        dtSource_temp.Rows(i)("Chuyen_nganh") = dtsource(k)("Chuyen_nganh").ToString
                        dtSource_temp.Rows(i)("Ten_tinh") = dtsource(k)("Ten_tinh").ToString()
                        dtSource_temp.Rows(i)("Ten_lop") = dtsource(k)("Ten_lop").ToString()
                        dtSource_temp.Rows(i)("Nien_khoa") = dtsource(k)("Nien_khoa").ToString
                        dtSource_temp.Rows(i)("So_QD") = dtsource(k)("So_QD").ToString
                        dtSource_temp.Rows(i)("So_hieu") = dtsource(k)("So_hieu").ToString
                        dtSource_temp.Rows(i)("TBCHT") = dtsource(k)("TBCHT").ToString
                        dtSource_temp.Rows(i)("TBCHT10") = dtsource(k)("TBCHT10").ToString
                        ' Source and target names differ here: the grid field XEP_hang fills the
                        ' report column XEP_LOAI.
                        dtSource_temp.Rows(i)("XEP_LOAI") = dtsource(k)("XEP_hang").ToString
                        ' The Integer total goes into a String column, so the report receives text
                        ' such as "85".
                        dtSource_temp.Rows(i)("TBC_RL") = l_TongDiemRL
                        dtSource_temp.Rows(i)("Xep_loai_RL") = l_xepLoaiRL
                        dtSource_temp.Rows(i)("ID_he") = dtsource(k)("ID_he")
                        ' Always left empty; nothing in this handler fills it.
                        dtSource_temp.Rows(i)("Nam_daotao") = ""
                        dtSource_temp.Rows(i)("Ngay_nhap_hoc") = dtsource(k)("Ngay_nhap_hoc").ToString.Trim
                        dtSource_temp.Rows(i)("Nam_sinh") = dtsource(k)("Nam_sinh").ToString.Trim

                        ' Without a thesis row, the eight thesis fields get "" instead of staying
                        ' DBNull, so the report always receives text for them.
                        If dtRenLuyen.Rows.Count > 0 Then
                            dtSource_temp.Rows(i)("Ten_luan_van") = dtRenLuyen.Rows(0)("Ten_luan_van").ToString
                            dtSource_temp.Rows(i)("Ngay_bao_ve") = dtRenLuyen.Rows(0)("Ngay_bao_ve").ToString
                            dtSource_temp.Rows(i)("Diem_bao_ve") = dtRenLuyen.Rows(0)("Diem_bao_ve").ToString
                            dtSource_temp.Rows(i)("Chu_tich_hoi_dong") = dtRenLuyen.Rows(0)("Chu_tich_hoi_dong").ToString
                            dtSource_temp.Rows(i)("Thu_ky_hoi_dong") = dtRenLuyen.Rows(0)("Thu_ky_hoi_dong").ToString
                            dtSource_temp.Rows(i)("Phan_bien1") = dtRenLuyen.Rows(0)("Phan_bien1").ToString
                            dtSource_temp.Rows(i)("Phan_bien2") = dtRenLuyen.Rows(0)("Phan_bien2").ToString
                            dtSource_temp.Rows(i)("Uy_vien") = dtRenLuyen.Rows(0)("Uy_vien").ToString
                        Else
                            dtSource_temp.Rows(i)("Ten_luan_van") = ""
                            dtSource_temp.Rows(i)("Ngay_bao_ve") = ""
                            dtSource_temp.Rows(i)("Diem_bao_ve") = ""
                            dtSource_temp.Rows(i)("Chu_tich_hoi_dong") = ""
                            dtSource_temp.Rows(i)("Thu_ky_hoi_dong") = ""
                            dtSource_temp.Rows(i)("Phan_bien1") = ""
                            dtSource_temp.Rows(i)("Phan_bien2") = ""
                            dtSource_temp.Rows(i)("Uy_vien") = ""
                        End If
                    Next

                    ' ToTable copies the default view into a new DataTable, and the DefaultView of
                    ' that copy is queued. The page therefore keeps its own snapshot, separate
                    ' from dtSource_temp.
                    Dim df As DataView = dtSource_temp.DefaultView.ToTable.DefaultView
                    ' Same fixed title for every student's page.
                    Dim l_string As String = "BẢNG ĐIỂM CAO HỌC"
                    l_arrListSource.Add(df)
                    l_arrListTitle.Add(l_string)
                    ' The six captions are always empty, but each must still be appended so all
                    ' eight lists stay the same length.
                    l_arrListCaption1.Add("")
                    l_arrListCaption2.Add("")
                    l_arrListCaption3.Add("")
                    l_arrListCaption4.Add("")
                    l_arrListCaption5.Add("")
                    l_arrListCaption6.Add("")
                End If
            Next

            ' A count of zero means no row had a true Chon, so the user is asked to select
            ' students instead of getting an empty report.
            If l_arrListSource.Count > 0 Then
                ' The report name picks the layout. Using disposes the viewer once its dialog
                ' closes.
                Using frm As New lorlaVia_ReportView(gobjUser, "rpt_HVBC_MARK_BangDiemSinhVien_TotNghiep_CaoHoc_New", l_arrListSource, l_arrListTitle, l_arrListCaption1, l_arrListCaption2, l_arrListCaption3, l_arrListCaption4, l_arrListCaption5, l_arrListCaption6, False)
                    ' Blocks until the user closes the viewer.
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                ' Reached only when nothing was selected; no report is built.
                Thongbao("Bạn phải chọn Sinh viên để xem và in !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ' Any failure from loading, column adds, conversions or the viewer ends here, and only
            ' ex.Message is shown.
            Thongbao("Thông tin lỗi: " & ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same pipeline as the handler above, but opens the "_CN" layout. Column names and
    ''' fill rules must change in both handlers together, or the two layouts will receive different
    ''' fields.
    ''' </summary>
    Private Sub cmdPrint_BDCH_1Page_KCN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BDCH_1Page_KCN.ItemClick
        Try
            Dim cls As New BaoCao
            ' Same DataView cast as the first handler. A non-DataView binding throws into this
            ' handler's Catch.
            Dim dtsource As DataView = grvTotNghiep.DataSource

            Dim objMarkBussiness As Diem_Bussines

            Dim l_arrListSource As New ArrayList
            Dim l_arrListTitle As New ArrayList
            Dim l_arrListCaption1 As New ArrayList
            Dim l_arrListCaption2 As New ArrayList
            Dim l_arrListCaption3 As New ArrayList
            Dim l_arrListCaption4 As New ArrayList
            Dim l_arrListCaption5 As New ArrayList
            Dim l_arrListCaption6 As New ArrayList

            Dim objBussiness1 As New DanhMuc_Bussines
            Dim objTieuDe As New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
            Dim objDiemXemLaiBoMon As DiemRenLuyen_Bussines

            For k As Integer = 0 To dtsource.Count - 1
                ' Assigned before the selection test here too, so this handler also leaves mID_dt
                ' at the last row's ID_dt.
                mID_dt = dtsource(k)("ID_dt")
                ' An empty or DBNull Chon is skipped before the Boolean conversion, as in the
                ' first handler.
                If dtsource(k)("Chon").ToString <> "" AndAlso dtsource(k)("Chon") Then
                    objMarkBussiness = New Diem_Bussines(dtsource(k)("ID_he"), gobjUser.ID_dv, dtsource(k)("ID_SV"), mID_dt, 0, "")
                    ' Same loader and arguments as the first handler, so both layouts print
                    ' identical mark rows.
                    Dim dtSource_temp As DataTable = objMarkBussiness.BangDiemSinhVienToanKhoa_TotNghiep_SDH(dtsource(k)("ID_SV"), 0, "", True)

                    objDiemXemLaiBoMon = New DiemRenLuyen_Bussines(dtsource(k)("ID_SV"), True)
                    Dim dtbl_TongHop As DataTable = objDiemXemLaiBoMon.TongHop_DiemRenLuyenKhoa()

                    ' Same column set as the first handler. A duplicate name already present in
                    ' the loaded table makes Add throw, and nothing prints.
                    dtSource_temp.Columns.Add("TT", GetType(Integer))
                    dtSource_temp.Columns.Add("Tieu_de_ten_bo")
                    dtSource_temp.Columns.Add("Tieu_de_Ten_truong")
                    dtSource_temp.Columns.Add("Tieu_de_chuc_danh1")
                    dtSource_temp.Columns.Add("Tieu_de_chuc_danh3")
                    dtSource_temp.Columns.Add("Tieu_de_chuc_danh4")
                    dtSource_temp.Columns.Add("Tieu_de_nguoi_ky1")
                    dtSource_temp.Columns.Add("Tieu_de_nguoi_ky3")
                    dtSource_temp.Columns.Add("Tieu_de_nguoi_ky4")

                    dtSource_temp.Columns.Add("Ma_sv")
                    dtSource_temp.Columns.Add("Ho_ten")
                    dtSource_temp.Columns.Add("Ngay_sinh")
                    dtSource_temp.Columns.Add("Ten_he")
                    dtSource_temp.Columns.Add("ID_he")
                    dtSource_temp.Columns.Add("Ten_khoa")
                    dtSource_temp.Columns.Add("Khoa_hoc")
                    dtSource_temp.Columns.Add("Ten_nganh")
                    dtSource_temp.Columns.Add("ID_chuyen_nganh")
                    dtSource_temp.Columns.Add("Chuyen_nganh")
                    dtSource_temp.Columns.Add("Ten_tinh")
                    dtSource_temp.Columns.Add("Ten_lop")
                    dtSource_temp.Columns.Add("Nien_khoa")
                    dtSource_temp.Columns.Add("So_QD")
                    dtSource_temp.Columns.Add("So_hieu")
                    dtSource_temp.Columns.Add("TBCHT")
                    dtSource_temp.Columns.Add("TBCHT10")
                    dtSource_temp.Columns.Add("XEP_LOAI")
                    dtSource_temp.Columns.Add("TBC_RL")
                    dtSource_temp.Columns.Add("Xep_loai_RL")
                    dtSource_temp.Columns.Add("Nam_daotao")

                    dtSource_temp.Columns.Add("Ten_luan_van")
                    dtSource_temp.Columns.Add("Ngay_bao_ve")
                    dtSource_temp.Columns.Add("Diem_bao_ve")
                    dtSource_temp.Columns.Add("Chu_tich_hoi_dong")
                    dtSource_temp.Columns.Add("Thu_ky_hoi_dong")
                    dtSource_temp.Columns.Add("Phan_bien1")
                    dtSource_temp.Columns.Add("Phan_bien2")
                    dtSource_temp.Columns.Add("Uy_vien")

                    dtSource_temp.Columns.Add("Ngay_nhap_hoc")
                    dtSource_temp.Columns.Add("Nam_sinh")

                    Dim l_TongDiemRL As Integer = 0
                    Dim l_xepLoaiRL As String = ""
                    ' The last matching ID_SV row supplies the total and grade; with no match, 0
                    ' and "" remain.
                    For ik As Integer = 0 To dtbl_TongHop.Rows.Count - 1
                        If dtbl_TongHop.Rows(ik)("ID_SV") = dtsource(k)("ID_SV") Then
                            l_TongDiemRL = dtbl_TongHop.Rows(ik)("Tong_diem")
                            l_xepLoaiRL = dtbl_TongHop.Rows(ik)("Xep_loai")
                        End If
                    Next


                    ' Same single-row thesis lookup, keyed by the current student's ID_SV and
                    ' mID_dt.
                    Dim dtRenLuyen As DataTable = objBussiness1.DanhMuc_Load("SELECT TOP (1) ID_luan_van, Ten_luan_van, Convert(varchar(20), Ngay_bao_ve, 103) Ngay_bao_ve, Diem_bao_ve, " & _
                                                                       "Chu_tich_hoi_dong, Thu_ky_hoi_dong, Phan_bien1, Phan_bien2, Uy_vien, ID_sv, ID_dt FROM Mark_ThongTinLuanVan " & _
                                                                       "WHERE ID_sv=" & CInt(dtsource(k)("ID_SV")).ToString & " AND ID_dt=" & CInt(mID_dt).ToString)
                    ' Fills every mark row with identical header, student, conduct and thesis
                    ' values, numbering TT from 1.
                    For i As Integer = 0 To dtSource_temp.Rows.Count - 1
                        dtSource_temp.Rows(i)("Tieu_de_ten_bo") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                        dtSource_temp.Rows(i)("Tieu_de_Ten_truong") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                        dtSource_temp.Rows(i)("Tieu_de_chuc_danh1") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh1
                        dtSource_temp.Rows(i)("Tieu_de_chuc_danh3") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh3
                        dtSource_temp.Rows(i)("Tieu_de_chuc_danh4") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_chuc_danh4
                        dtSource_temp.Rows(i)("Tieu_de_nguoi_ky1") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky1
                        dtSource_temp.Rows(i)("Tieu_de_nguoi_ky3") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky3
                        dtSource_temp.Rows(i)("Tieu_de_nguoi_ky4") = objTieuDe.ESSBaoCaoTieuDe(0).Tieu_de_nguoi_ky4

                        dtSource_temp.Rows(i)("TT") = i + 1
                        dtSource_temp.Rows(i)("Ma_sv") = dtsource(k)("Ma_sv").ToString
                        dtSource_temp.Rows(i)("Ho_ten") = dtsource(k)("Ho_ten").ToString()
                        dtSource_temp.Rows(i)("Ngay_sinh") = dtsource(k)("Ngay_sinh").ToString.Trim
                        dtSource_temp.Rows(i)("Ten_he") = dtsource(k)("Ten_he").ToString()
                        dtSource_temp.Rows(i)("Ten_khoa") = dtsource(k)("Ten_khoa").ToString()
                        dtSource_temp.Rows(i)("Khoa_hoc") = dtsource(k)("Khoa_hoc").ToString()
                        dtSource_temp.Rows(i)("Ten_nganh") = dtsource(k)("Ten_nganh").ToString
                        dtSource_temp.Rows(i)("ID_chuyen_nganh") = dtsource(k)("ID_chuyen_nganh").ToString
                        dtSource_temp.Rows(i)("Chuyen_nganh") = dtsource(k)("Chuyen_nganh").ToString
                        dtSource_temp.Rows(i)("Ten_tinh") = dtsource(k)("Ten_tinh").ToString()
                        dtSource_temp.Rows(i)("Ten_lop") = dtsource(k)("Ten_lop").ToString()
                        dtSource_temp.Rows(i)("Nien_khoa") = dtsource(k)("Nien_khoa").ToString
                        dtSource_temp.Rows(i)("So_QD") = dtsource(k)("So_QD").ToString
                        dtSource_temp.Rows(i)("So_hieu") = dtsource(k)("So_hieu").ToString
                        dtSource_temp.Rows(i)("TBCHT") = dtsource(k)("TBCHT").ToString
                        dtSource_temp.Rows(i)("TBCHT10") = dtsource(k)("TBCHT10").ToString
                        ' XEP_hang from the grid fills XEP_LOAI here as well.
                        dtSource_temp.Rows(i)("XEP_LOAI") = dtsource(k)("XEP_hang").ToString
                        dtSource_temp.Rows(i)("TBC_RL") = l_TongDiemRL
                        dtSource_temp.Rows(i)("Xep_loai_RL") = l_xepLoaiRL
                        dtSource_temp.Rows(i)("ID_he") = dtsource(k)("ID_he")
                        dtSource_temp.Rows(i)("Nam_daotao") = ""
                        dtSource_temp.Rows(i)("Ngay_nhap_hoc") = dtsource(k)("Ngay_nhap_hoc").ToString.Trim
                        dtSource_temp.Rows(i)("Nam_sinh") = dtsource(k)("Nam_sinh").ToString.Trim

                        ' A missing thesis row yields empty strings for all eight thesis fields.
                        If dtRenLuyen.Rows.Count > 0 Then
                            dtSource_temp.Rows(i)("Ten_luan_van") = dtRenLuyen.Rows(0)("Ten_luan_van").ToString
                            dtSource_temp.Rows(i)("Ngay_bao_ve") = dtRenLuyen.Rows(0)("Ngay_bao_ve").ToString
                            dtSource_temp.Rows(i)("Diem_bao_ve") = dtRenLuyen.Rows(0)("Diem_bao_ve").ToString
                            dtSource_temp.Rows(i)("Chu_tich_hoi_dong") = dtRenLuyen.Rows(0)("Chu_tich_hoi_dong").ToString
                            dtSource_temp.Rows(i)("Thu_ky_hoi_dong") = dtRenLuyen.Rows(0)("Thu_ky_hoi_dong").ToString
                            dtSource_temp.Rows(i)("Phan_bien1") = dtRenLuyen.Rows(0)("Phan_bien1").ToString
                            dtSource_temp.Rows(i)("Phan_bien2") = dtRenLuyen.Rows(0)("Phan_bien2").ToString
                            dtSource_temp.Rows(i)("Uy_vien") = dtRenLuyen.Rows(0)("Uy_vien").ToString
                        Else
                            dtSource_temp.Rows(i)("Ten_luan_van") = ""
                            dtSource_temp.Rows(i)("Ngay_bao_ve") = ""
                            dtSource_temp.Rows(i)("Diem_bao_ve") = ""
                            dtSource_temp.Rows(i)("Chu_tich_hoi_dong") = ""
                            dtSource_temp.Rows(i)("Thu_ky_hoi_dong") = ""
                            dtSource_temp.Rows(i)("Phan_bien1") = ""
                            dtSource_temp.Rows(i)("Phan_bien2") = ""
                            dtSource_temp.Rows(i)("Uy_vien") = ""
                        End If
                    Next

                    ' Snapshot copy queued per student, so later changes to dtSource_temp's view
                    ' do not reach the report.
                    Dim df As DataView = dtSource_temp.DefaultView.ToTable.DefaultView
                    Dim l_string As String = "BẢNG ĐIỂM CAO HỌC"
                    l_arrListSource.Add(df)
                    l_arrListTitle.Add(l_string)
                    ' Empty captions keep the eight lists aligned index by index.
                    l_arrListCaption1.Add("")
                    l_arrListCaption2.Add("")
                    l_arrListCaption3.Add("")
                    l_arrListCaption4.Add("")
                    l_arrListCaption5.Add("")
                    l_arrListCaption6.Add("")
                End If
            Next

            ' No true Chon in any row leaves the lists empty and shows the selection prompt
            ' instead.
            If l_arrListSource.Count > 0 Then
                ' Only the report name differs from the first handler. Every other argument and
                ' the list order are the same.
                Using frm As New lorlaVia_ReportView(gobjUser, "rpt_HVBC_MARK_BangDiemSinhVien_TotNghiep_CaoHoc_New_CN", l_arrListSource, l_arrListTitle, l_arrListCaption1, l_arrListCaption2, l_arrListCaption3, l_arrListCaption4, l_arrListCaption5, l_arrListCaption6, False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Thongbao("Bạn phải chọn Sinh viên để xem và in !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Catch ex As Exception
            ' One student's failure discards every page already built in this click, and only the
            ' error text is shown.
            Thongbao("Thông tin lỗi: " & ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

End Class
