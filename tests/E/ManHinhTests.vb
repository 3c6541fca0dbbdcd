Imports CalviNo
Imports ESSConnect
Imports NPOI.HSSF.UserModel

Namespace E
    ''' <summary>The graduation and certificate screens as the start opens them, on rows the tests add.</summary>
    <Collection("GiaoDien")>
    Public Class ManHinhTests
        ''' <summary>
        ''' xUnit builds the class once for each test, so each test's programme, class and students
        ''' are its own.
        ''' </summary>
        Private ReadOnly d As New DuLieuE

        ''' <summary>
        ''' Reads back one value that the screen under test wrote.
        ''' </summary>
        Private Function GiaTri(ByVal sql As String, ByVal ParamArray args() As Object) As Object
            Return Connect.Scalar(sql, args)
        End Function

        <Fact>
        Public Sub Nganh2_DotXet_SoHieu_SoVaoSo_Khoa()
            Dim sv As Integer = d.SinhVien("N2")
            ' Puts the student on the second-major list for the programme, with a round-1
            ' graduation row for 2023-2024.
            Connect.ExecuteSql("INSERT INTO STU_DanhSachNganh2 (ID_sv, ID_dt) VALUES (?, ?)", sv, d.ID_dt)
            d.TotNghiep(sv, "2023-2024", 3)
            Dim f As frmEDU_XetTotNghiep_Nganh2 = CType(d.MoManHinh("frmEDU_XetTotNghiep_Nganh2"), frmEDU_XetTotNghiep_Nganh2)
            ' The node's Tag joins ID_he, 60, ID_chuyen_nganh and ID_dt with '#'. Selecting that
            ' node loads the programme's graduates into the grid.
            DuLieuE.ChonNut(f.trvLop1.trvChuyenNganh, d.ID_he & "#60#" & d.ID_chuyen_nganh & "#" & d.ID_dt)
            Dim dv As DataView = CType(f.grcTotNghiep.DataSource, DataView)
            Assert.Equal(1, dv.Count)
            ' The tick goes on the underlying DataRow. SimpleButton2 then acts on ticked rows and
            ' raises the stored round from 1 to 2.
            dv(0).Row("Chon") = True
            f.SimpleButton2.PerformClick()
            Assert.Equal(2, CInt(GiaTri("SELECT Lan_thu FROM MARK_DanhSachTotNghiep WHERE ID_sv = ?", sv)))

            ' The view is fetched again after the click, and the next ticks go on the fresh one.
            dv = CType(f.grcTotNghiep.DataSource, DataView)
            dv(0).Row("Chon") = True
            ' Prefix A, 6 digits, starting at 15: the number is zero-padded to the given length
            ' after the prefix, giving A000015.
            f.txtTienTo_SoHieu.Text = "A" : f.txtDo_dai_So_hieu.Text = "6" : f.txtTu_so_so_hieu.Text = "15"
            f.btnLap_so_vb.PerformClick()
            ' The same rule gives the register number: VS, 5 digits, from 7 makes VS00007.
            f.txtTien_to_SoVaoSo.Text = "VS" : f.txtDo_dai_So_van_bang.Text = "5" : f.txtTu_So_SoVaoSo.Text = "7"
            f.btnSave_SoVaoSo.PerformClick()
            ' Ticking Lock in the grid and then clicking SimpleButton3 stores the lock in the
            ' database.
            dv(0).Row("Lock") = True
            f.SimpleButton3.PerformClick()
            ' Lock is in backticks because the SQL dialect treats it as a keyword.
            Dim r As DataRow = Connect.Query("SELECT So_hieu, So_vao_so, `Lock` FROM MARK_DanhSachTotNghiep WHERE ID_sv = ?", sv).Rows(0)
            Assert.Equal("A000015", r("So_hieu"))
            Assert.Equal("VS00007", r("So_vao_so"))
            Assert.True(CBool(r("Lock")))
            f.Close()
        End Sub

        <Fact>
        Public Sub Nganh2_DotXet_GiuDotChuongTrinhKhac()
            Dim sv As Integer = d.SinhVien("DK")
            ' A second DuLieuE is a second programme. Its graduation row for the same student must
            ' not move when the first programme's round changes.
            Dim d1 As New DuLieuE
            d1.TotNghiep(sv, "2022-2023", 3)
            Dim f As frmEDU_XetTotNghiep_Nganh2 = Nganh2_MotSinhVien(sv)
            ' SimpleButton2 raises only the ticked programme's round, so d's row goes from 1 to 2
            ' and d1's stays at 1.
            f.SimpleButton2.PerformClick()
            Assert.Equal(2, CInt(GiaTri("SELECT Lan_thu FROM MARK_DanhSachTotNghiep WHERE ID_sv = ? AND ID_dt = ?", sv, d.ID_dt)))
            Assert.Equal(1, CInt(GiaTri("SELECT Lan_thu FROM MARK_DanhSachTotNghiep WHERE ID_sv = ? AND ID_dt = ?", sv, d1.ID_dt)))

            ' d1's row is set to 2 so that both programmes sit at round 2 before SimpleButton1 is
            ' tried.
            Connect.ExecuteSql("UPDATE MARK_DanhSachTotNghiep SET Lan_thu = 2 WHERE ID_sv = ? AND ID_dt = ?", sv, d1.ID_dt)
            CType(f.grcTotNghiep.DataSource, DataView)(0).Row("Chon") = True
            ' SimpleButton1 takes d's round back from 2 to 1 and leaves d1's round at 2.
            f.SimpleButton1.PerformClick()
            Assert.Equal(1, CInt(GiaTri("SELECT Lan_thu FROM MARK_DanhSachTotNghiep WHERE ID_sv = ? AND ID_dt = ?", sv, d.ID_dt)))
            Assert.Equal(2, CInt(GiaTri("SELECT Lan_thu FROM MARK_DanhSachTotNghiep WHERE ID_sv = ? AND ID_dt = ?", sv, d1.ID_dt)))
            f.Close()
        End Sub

        <Fact>
        Public Sub MienHoc_Luu_Xuat_Khoa()
            Dim mon As Integer = d.Mon("QP1", 2)
            ' QP1 belongs to certificate 2 in this programme, so the screen shows a column for it
            ' once certificate 2 is chosen.
            Connect.ExecuteSql("INSERT INTO MARK_LoaiChungChiDanhSachMon_TC (ID_chung_chi, ID_dt, ID_mon) VALUES (2, ?, ?)", d.ID_dt, mon)
            Dim sv As Integer = d.SinhVien("MH")
            d.TotNghiep(sv, "2023-2024", 3)
            Dim f As frmEDU_DanhSachHocPhanMienChungChi = CType(d.MoManHinh("frmEDU_DanhSachHocPhanMienChungChi"), frmEDU_DanhSachHocPhanMienChungChi)
            ' On this screen the node Tag has no ID_dt: it is ID_he, 60 and ID_chuyen_nganh joined
            ' by '#'.
            DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
            f.cmbLoaiChungChi.SelectedValue = 2
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            Assert.Equal(1, dv.Count)
            ' Exemption columns are named "Mien_", then the certificate type, "_" and the subject
            ' ID; for certificate 2 and subject ID 57 that gives Mien_2_57.
            dv(0).Row("Mien_2_" & mon) = True
            dv(0).Row("Ghi_chu_xet") = "Có chứng chỉ"
            ' Saving writes a MARK_HocPhanMien row with Mien = 1 and the note.
            f.cmdSave.PerformClick()
            Assert.Equal("Có chứng chỉ", GiaTri("SELECT Ghi_chu_xet FROM MARK_HocPhanMien WHERE ID_sv = ? AND ID_mon = ? AND Mien = 1", sv, mon))

            ' After the save the grid is bound again, and the new view shows the stored exemption
            ' ticked.
            dv = CType(f.grvDanhSach.DataSource, DataView)
            Assert.True(CBool(dv(0)("Mien_2_" & mon)))
            dv(0).Row("Chon") = True
            ' Lock acts on ticked rows and sets Lock on the student's graduation row.
            f.cmdLock.PerformClick()
            Assert.True(CBool(GiaTri("SELECT `Lock` FROM MARK_DanhSachTotNghiep WHERE ID_sv = ?", sv)))
            f.cmdExport.PerformClick()
            ' The export lands in the temp folder as Export_*.xls, and the newest such file is
            ' taken as this click's.
            Dim tep As IO.FileInfo = New IO.DirectoryInfo(IO.Path.GetTempPath).GetFiles("Export_*.xls").OrderByDescending(Function(x) x.LastWriteTime).First
            Using fs As New IO.FileStream(tep.FullName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim sh = New HSSFWorkbook(fs).GetSheetAt(0)
                ' Passes if any row has a cell equal to the student's code.
                Assert.Contains(Enumerable.Range(0, sh.LastRowNum + 1), Function(i) sh.GetRow(i).Cells.Any(Function(c) c.ToString = d.Ma & "MH"))
            End Using
            f.Close()
        End Sub

        <Fact>
        Public Sub MienHoc_GhiChu_GiuLai()
            Dim mon1 As Integer = d.Mon("QP3", 2), mon2 As Integer = d.Mon("QP4", 2)
            Connect.ExecuteSql("INSERT INTO MARK_LoaiChungChiDanhSachMon_TC (ID_chung_chi, ID_dt, ID_mon) VALUES (2, ?, ?), (2, ?, ?)", d.ID_dt, mon1, d.ID_dt, mon2)
            Dim sv As Integer = d.SinhVien("GC")
            d.TotNghiep(sv, "2023-2024", 3)
            ' Notes exist only for mon1; mon2, the later subject, has no MARK_HocPhanMien row at
            ' all.
            Connect.ExecuteSql("INSERT INTO MARK_HocPhanMien (ID_sv, ID_dt, ID_mon, Mien, Ghi_chu, Ghi_chu_xet) VALUES (?, ?, ?, 1, 'Đã nộp', 'Có chứng chỉ')", sv, d.ID_dt, mon1)
            Dim f As frmEDU_DanhSachHocPhanMienChungChi = CType(d.MoManHinh("frmEDU_DanhSachHocPhanMienChungChi"), frmEDU_DanhSachHocPhanMienChungChi)
            DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
            f.cmbLoaiChungChi.SelectedValue = 2
            ' The exempt subject's notes stay although the next subject has none.
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            ' The student's single grid row carries both notes from that one exemption row.
            Assert.Equal("Đã nộp", dv(0)("Ghi_chu"))
            Assert.Equal("Có chứng chỉ", dv(0)("Ghi_chu_xet"))
            f.Close()
        End Sub

        <Fact>
        Public Sub VanBang_ThongKe_Them()
            Dim mon As Integer = d.Mon("TC1", 1)
            Connect.ExecuteSql("INSERT INTO MARK_LoaiChungChiDanhSachMon_TC (ID_chung_chi, ID_dt, ID_mon) VALUES (1, ?, ?)", d.ID_dt, mon)
            Dim svDat As Integer = d.SinhVien("VB1"), svTruot As Integer = d.SinhVien("VB2")
            ' With one 1-credit subject, 7 passes and 2 fails, so the summary lists only the
            ' passing student.
            d.Diem(svDat, mon, 7) : d.Diem(svTruot, mon, 2)
            Dim f As frmEDU_VanBangChungChi = CType(d.MoManHinh("frmEDU_VanBangChungChi"), frmEDU_VanBangChungChi)
            DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
            f.cmbLoaiChungChi.SelectedValue = 1
            f.cmbLan_xet1.Text = "1"
            ' cmdTongHop builds the list for the certificate and round chosen just above.
            f.cmdTongHop.PerformClick()
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            Assert.Equal(1, dv.Count)
            Assert.Equal(svDat, CInt(dv(0)("ID_sv")))
            dv(0).Row("Chon") = True
            ' cmdAdd moves ticked rows to the chosen grid and writes their certificate records.
            ' Lan_xet is stored as text, hence '1' in the query.
            f.cmdAdd.PerformClick()
            Dim dvChon As DataView = CType(f.grcDanhSachChon.DataSource, DataView)
            Assert.Equal(1, dvChon.Count)
            Assert.Equal(1, CInt(GiaTri("SELECT COUNT(*) FROM MARK_ChungChiTheoSinhVien_TC WHERE ID_sv = ? AND ID_chung_chi = 1 AND Lan_xet = '1'", svDat)))
            f.Close()
        End Sub

        <Fact>
        Public Sub NhapDangKyTotNghiep_TuExcel()
            Dim sv As Integer = d.SinhVien("NK")
            Dim tep As String = IO.Path.Combine(IO.Path.GetTempPath, d.Ma & ".xls")
            Dim wb As New HSSFWorkbook
            Dim sh = wb.CreateSheet("DangKy")
            sh.CreateRow(0).CreateCell(0).SetCellValue("Ma_sv")
            ' One code is the new student's and "KHONGCO" matches no student, so two rows load but
            ' only one can be saved.
            sh.CreateRow(1).CreateCell(0).SetCellValue(d.Ma & "NK")
            sh.CreateRow(2).CreateCell(0).SetCellValue("KHONGCO")
            Using fs As New IO.FileStream(tep, IO.FileMode.Create)
                wb.Write(fs)
            End Using
            Dim f As New lorlaVia_NhapDanhSachDangKyTotNghiep_NhapExcel
            f.Show()
            ' Set before the click, since the open dialog blocks cmdOpen until it is answered.
            DuLieuE.ChonTep(tep)
            f.cmdOpen.PerformClick()
            Assert.Equal(2, CType(f.grdViewDanhSach.DataSource, DataTable).Rows.Count)
            ' The code column is chosen by its header text.
            f.cmbCot_ma.Text = "Ma_sv"
            f.cmdSave.PerformClick()
            ' Tag holds 1 after the save: of the two loaded rows, only the real student's counts.
            Assert.Equal(1, CInt(f.Tag))
            ' The saved registration is marked as approved in CoVan_duyet.
            Assert.True(CBool(GiaTri("SELECT CoVan_duyet FROM MARK_XetTotNghiep_DangKy WHERE ID_sv = ?", sv)))
        End Sub
        <Fact>
        Public Sub NhapDangKy_ChuaChonCot_GiuManHinh()
            Dim f As New lorlaVia_NhapDanhSachDangKyTotNghiep_NhapExcel
            f.Show()
            ' A sheet with one data row under a Ma_sv header.
            DuLieuE.ChonTep(TepExcel("dk.xls", {"Ma_sv"}, New Object() {d.Ma & "NK"}))
            f.cmdOpen.PerformClick()
            ' Without a code column chosen, the screen asks for one and stays open.
            f.cmdSave.PerformClick()
            ' The form is not disposed, which shows the save stopped before closing it.
            Assert.False(f.IsDisposed)
            f.Close()
        End Sub
        Private Function TepExcel(ByVal ten As String, ByVal cot() As String, ByVal ParamArray dong()() As Object) As String
            ' The file goes in the temp folder, named d.Ma plus the given name, and overwrites any
            ' earlier file (FileMode.Create).
            Dim tep As String = IO.Path.Combine(IO.Path.GetTempPath, d.Ma & ten)
            ' A name ending in .xlsx gives an XSSF workbook; any other name gives an HSSF (.xls)
            ' one.
            Dim wb As NPOI.SS.UserModel.IWorkbook = If(ten.EndsWith(".xlsx"), CType(New NPOI.XSSF.UserModel.XSSFWorkbook, NPOI.SS.UserModel.IWorkbook), New HSSFWorkbook)
            Dim sh = wb.CreateSheet("Sheet1")
            Dim r0 = sh.CreateRow(0)
            ' Row 0 holds the headers, and each array in dong becomes the next row down.
            For c As Integer = 0 To cot.Length - 1
                r0.CreateCell(c).SetCellValue(cot(c))
            Next
            For i As Integer = 0 To dong.Length - 1
                Dim r = sh.CreateRow(i + 1)
                For c As Integer = 0 To dong(i).Length - 1
                    ' Every cell is written as text through CStr, so a date such as 05/03/2001
                    ' stays the typed string. Each row writes only as many cells as its array
                    ' holds.
                    r.CreateCell(c).SetCellValue(CStr(dong(i)(c)))
                Next
            Next
            Using fs As New IO.FileStream(tep, IO.FileMode.Create)
                wb.Write(fs)
            End Using
            Return tep
        End Function

        <Fact>
        Public Sub InBang_BangTinh_Font_Bang_ChungNhan()
            ' The first name is typed in TCVN3 (¸ = á, ¨ = ă).
            Dim tepBang As String = TepExcel("bang.xlsx", {"f_hotenvn", "f_hotenta", "f_phaita", "f_ngaysinh", "f_ngaysinhta"},
                                             New Object() {"Tr¸i V¨n An", "", "Mr", "05/03/2001", ""}, New Object() {"Tran Thi Binh", "", "Ms", "", ""})
            Dim tepGCN As String = TepExcel("gcn.xlsx", {"f_hotenvn", "f_sovaoso"}, New Object() {"Lê Văn Cường", "GCN01"})
            ' With ShowWindows off, printing opens no preview and LastDocumentText keeps the text
            ' of the last document. Finally turns it back on even when an assert fails.
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As New frmEDU_InBangChungChi
                f.Show()
                DuLieuE.ChonTep(tepBang)
                f.cmdOpen.PerformClick()
                Dim dv As DataView = CType(f.grvSinhVienTN.DataSource, DataView)
                Assert.Equal(2, dv.Count)
                ' The second row's English name was left blank and comes back filled with its
                ' Vietnamese name, "Tran Thi Binh".
                Assert.Equal("Tran Thi Binh", dv(1)("f_hotenta"))
                f.cmbFont.Text = "TCVN3"
                ' With TCVN3 chosen, cmdFontFile turns the first name into Unicode.
                f.cmdFontFile.PerformClick()
                Assert.Equal("Trái Văn An", dv(0)("f_hotenvn"))
                ' chkAll ticks every row for printing.
                f.chkAll.Checked = True
                ' Mono's grid keeps its current row in edit; leaving the grid for the toolbar ends that edit.
                f.BindingContext(dv).EndCurrentEdit()
                f.cmdPhoi_bang.SelectedIndex = 2
                ' Prints the ticked rows; the converted name must reach the document.
                f.cmdPrint.PerformClick()
                Assert.Contains("Trái Văn An", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                ' The certificate sheet after a diploma sheet: its own sheet list fills and its rows show.
                DuLieuE.ChonTep(tepGCN)
                ' cmdOpen1 opens the second file; its sheet list fills and its rows replace the
                ' grid's.
                f.cmdOpen1.PerformClick()
                Assert.True(f.cmbChonFile1.Items.Count > 0)
                Assert.Equal("GCN01", CType(f.grvSinhVienTN.DataSource, DataView)(0)("f_sovaoso"))
                ' Clearing "Chọn tất cả" unticks every row; ticking it again ticks them.
                f.chkAll.Checked = False
                Assert.False(CBool(CType(f.grvSinhVienTN.DataSource, DataView)(0)("f_chon")))
                f.chkAll.Checked = True
                ' The data source changed with the second file, so the edit is ended on the new
                ' one.
                f.BindingContext(f.grvSinhVienTN.DataSource).EndCurrentEdit()
                f.cmdPrint_GCN.PerformClick()
                Assert.Contains("Lê Văn Cường", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub
        <Fact>
        Public Sub InBang_GiuTenNgaySinhTiengAnh()
            ' Both English fields are filled here, unlike the first row of the previous test.
            Dim tep As String = TepExcel("bang3.xlsx", {"f_hotenvn", "f_hotenta", "f_phaita", "f_ngaysinh", "f_ngaysinhta"},
                                         New Object() {"Trần Văn Cường", "Tran Van Cuong", "Mr", "05/03/2001", "March 5, 2001"})
            Dim f As New frmEDU_InBangChungChi
            f.Show()
            DuLieuE.ChonTep(tep)
            f.cmdOpen.PerformClick()
            ' The English name and birth date typed in the sheet are kept.
            Dim r As DataRowView = CType(f.grvSinhVienTN.DataSource, DataView)(0)
            Assert.Equal("Tran Van Cuong", r("f_hotenta"))
            Assert.Equal("March 5, 2001", r("f_ngaysinhta"))
            f.Close()
        End Sub
        <Fact>
        Public Sub VanBang_ThongTin_SoVaoSo_Xuat()
            Dim sv As Integer = d.SinhVien("VB3")
            ' A certificate-1 record in round '1' for the student, so the student appears in the
            ' chosen grid once round 1 is selected.
            Connect.ExecuteSql("INSERT INTO MARK_ChungChiTheoSinhVien_TC (ID_sv, ID_dt, ID_chung_chi, Lan_xet, ID_xep_loai, TBCHT) VALUES (?, ?, 1, '1', 3, 7.5)", sv, d.ID_dt)
            Dim f As frmEDU_VanBangChungChi = CType(d.MoManHinh("frmEDU_VanBangChungChi"), frmEDU_VanBangChungChi)
            DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
            f.cmbLoaiChungChi.SelectedValue = 1
            f.cmbLan_xet1.Text = "1"
            CType(f.grcDanhSachChon.DataSource, DataView)(0).Row("Chon") = True
            f.txtHoi_dong_thi.Text = "Hội đồng GDTC"
            f.dtmTu_ngay.Checked = True : f.dtmTu_ngay.Value = #9/1/2023#
            f.dtmDen_ngay.Checked = True : f.dtmDen_ngay.Value = #12/1/2023#
            ' cmdUpdate_TT writes the council name and the dates to the ticked row; the row is
            ' ticked again below before the next action.
            f.cmdUpdate_TT.PerformClick()
            CType(f.grcDanhSachChon.DataSource, DataView)(0).Row("Chon") = True
            ' GD, 4 digits, from 9 gives GD0009; as on the graduation screen, the length counts
            ' only the digits after the prefix.
            f.txtTien_to_SoVaoSo.Text = "GD" : f.txtDo_dai_So_van_bang.Text = "4" : f.txtTu_So_SoVaoSo.Text = "9"
            f.btnSave_SoVaoSo.PerformClick()
            Dim r As DataRow = Connect.Query("SELECT Hoi_dong_thi, Tu_ngay, So_vao_so FROM MARK_ChungChiTheoSinhVien_TC WHERE ID_sv = ?", sv).Rows(0)
            Assert.Equal("Hội đồng GDTC", r("Hoi_dong_thi"))
            ' .Date drops any time part before comparing.
            Assert.Equal(#9/1/2023#, CDate(r("Tu_ngay")).Date)
            Assert.Equal("GD0009", r("So_vao_so"))
            ' Taken before the export so the newest Export_*.xls can be checked as this click's,
            ' with a one-second margin.
            Dim truoc As Date = Now
            f.cmdExport2.PerformClick()
            Dim tep As IO.FileInfo = New IO.DirectoryInfo(IO.Path.GetTempPath).GetFiles("Export_*.xls").OrderByDescending(Function(x) x.LastWriteTime).First
            Assert.True(tep.LastWriteTime >= truoc.AddSeconds(-1))
            Using fs As New IO.FileStream(tep.FullName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim sh = New HSSFWorkbook(fs).GetSheetAt(0)
                ' Each row's cells are joined with "|", and the first row mentioning d.Ma must
                ' carry the student's code.
                Assert.Contains(d.Ma & "VB3", Enumerable.Range(0, sh.LastRowNum + 1).Select(Function(i) String.Join("|", sh.GetRow(i).Cells.Select(Function(c) c.ToString))).ToArray.First(Function(x) x.Contains(d.Ma)))
            End Using
            f.Close()
        End Sub
        <Fact>
        Public Sub KhaoSat_Lop_Khoa_Xuat()
            ' Three and two years before the current year, so the test needs no fixed year.
            Dim Nam_hoc As String = (Today.Year - 3) & "-" & (Today.Year - 2)
            Dim sv As Integer = d.SinhVien("KS")
            Dim mon As Integer = d.Mon("KS1", 3)
            ' A registration term for round 1, term 2 of that year. The subject is offered in it
            ' with 3 credits, open to the test's ID_he, as class 1.
            Dim ky As Integer = Connect.Insert("INSERT INTO PLAN_HocKyDangKy_TC (Dot, Hoc_ky, Nam_hoc) VALUES (1, 2, ?)", Nam_hoc)
            Dim mtc As Integer = Connect.Insert("INSERT INTO PLAN_MonTinChi_TC (Ky_dang_ky, ID_mon, So_hoc_trinh) VALUES (?, ?, 3)", ky, mon)
            Connect.ExecuteSql("INSERT INTO PLAN_PhamViDangKy_TC (ID_mon_tc, ID_he) VALUES (?, ?)", mtc, d.ID_he)
            Dim ltc As Integer = Connect.Insert("INSERT INTO PLAN_LopTinChi_TC (ID_mon_tc, STT_lop) VALUES (?, 1)", mtc)
            ' Two answers, 4 and 5, give a class mean of (4 + 5) / 2 = 4.5 and a faculty answer
            ' count of 2.
            Connect.ExecuteSql("INSERT INTO PLAN_KetQuaDanhGia_TC (ID_sv, ID_lop_tc, Cau_hoi, Diem, Ngay_danh_gia) VALUES (?, ?, 1, 4, NOW()), (?, ?, 2, 5, NOW())", sv, ltc, sv, ltc)
            Dim f As lorlaVia_ThongKeKhaoSat = CType(d.MoManHinh("lorlaVia_ThongKeKhaoSat"), lorlaVia_ThongKeKhaoSat)
            f.cmbHoc_ky.Text = "2"
            f.cmbNam_hoc.Text = Nam_hoc
            f.cmbID_he.SelectedValue = d.ID_he
            f.cmbKy_dang_ky.SelectedValue = ky
            f.cmbLopTinChi.SelectedValue = ltc
            ' The class box shows the subject name with the class number.
            Assert.Equal("Môn KS1 (Lớp 1)", f.cmbLopTinChi.Text)
            f.cmdThongKeLop.PerformClick()
            Dim dt As DataTable = CType(f.DataGridView1.DataSource, DataTable)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(4.5, CDbl(dt.Rows(0)("Diem_trung_binh")))
            ' The second tab holds the faculty statistics.
            f.TabControl1.SelectedIndex = 1
            f.cmbKhoa.SelectedValue = d.ID_khoa
            f.cmbHocKyKhoa.SelectedValue = 2
            f.cmbNamKhoa.Text = Nam_hoc
            f.cmdThongKeKhoa.PerformClick()
            Assert.Equal(2, CInt(CType(f.DataGridView2.DataSource, DataTable).Rows(0)("So_cau_tra_loi")))
            ' The file goes to the root of drive D (under Mono, the folder "D:" in the current one).
            Dim tep As String = "D:" & IO.Path.DirectorySeparatorChar & "DanhSachSinhVienDanhGia_Khoa_" & f.cmbKhoa.Text & Today.Day & Today.Month & Today.Year & ".xls"
            ' The folder "D:" is created so the path can be written, and any old file is deleted
            ' so that Exists proves this export.
            IO.Directory.CreateDirectory("D:")
            IO.File.Delete(tep)
            f.cmdExportK.PerformClick()
            Assert.True(IO.File.Exists(tep))
            IO.File.Delete(tep)
            f.Close()
        End Sub
        ''' <summary>Opens the second-major screen on one graduate of the test's programme, ticked.</summary>
        Private Function Nganh2_MotSinhVien(ByVal sv As Integer) As frmEDU_XetTotNghiep_Nganh2
            Connect.ExecuteSql("INSERT INTO STU_DanhSachNganh2 (ID_sv, ID_dt) VALUES (?, ?)", sv, d.ID_dt)
            d.TotNghiep(sv, "2023-2024", 3)
            Dim f As frmEDU_XetTotNghiep_Nganh2 = CType(d.MoManHinh("frmEDU_XetTotNghiep_Nganh2"), frmEDU_XetTotNghiep_Nganh2)
            DuLieuE.ChonNut(f.trvLop1.trvChuyenNganh, d.ID_he & "#60#" & d.ID_chuyen_nganh & "#" & d.ID_dt)
            ' Only the first grid row is ticked; with the programme's node selected, that row is
            ' this student.
            CType(f.grcTotNghiep.DataSource, DataView)(0).Row("Chon") = True
            Return f
        End Function

        <Fact>
        Public Sub MienHoc_InBangDiemToanKhoa()
            ' QP2 is the certificate-2 subject; TA and TB carry the marks the reports use.
            Connect.ExecuteSql("INSERT INTO MARK_LoaiChungChiDanhSachMon_TC (ID_chung_chi, ID_dt, ID_mon) VALUES (2, ?, ?)", d.ID_dt, d.Mon("QP2", 1))
            Dim sv As Integer = d.SinhVien("BD")
            d.Diem(sv, d.Mon("TA", 3), 8.5)
            d.Diem(sv, d.Mon("TB", 2), 3, 6)
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As frmEDU_DanhSachHocPhanMienChungChi = CType(d.MoManHinh("frmEDU_DanhSachHocPhanMienChungChi"), frmEDU_DanhSachHocPhanMienChungChi)
                DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
                f.cmbLoaiChungChi.SelectedValue = 2
                ' Focusing the student's row sets whose transcript is printed.
                f.grvDanhSach.FocusedRowHandle = 0
                f.cmdPrint_BD_toankhoa.PerformClick()
                ' Best attempts: A (4) on 3 credits, C (2) on 2 credits.
                Dim van_ban As String = DevExpress.XtraReports.UI.XtraReport.LastDocumentText
                Assert.Contains("Môn TA", van_ban)
                Assert.Contains("Môn TB", van_ban)
                ' Best attempts on the 4-point scale: (4 × 3 + 2 × 2) / 5 = 16 / 5 = 3.2. ToString
                ' uses the current culture, as the report does, so the decimal separator matches.
                Assert.Contains("Điểm TBC học tập:  " & (3.2).ToString & "  Xếp loại:  Giỏi", van_ban)
                f.BarButtonItem1.PerformClick()
                van_ban = DevExpress.XtraReports.UI.XtraReport.LastDocumentText
                ' The same on the 10-point scale: (8.5 × 3 + 6 × 2) / 5 = 37.5 / 5 = 7.5.
                Assert.Contains((7.5).ToString, van_ban)
                ' TB was retaken, and its 2 credits out of the 5 marked ones give 40. QP2 has no
                ' mark and does not count.
                Assert.Contains("Tỷ lệ thi lại:  40", van_ban)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub

        <Fact>
        Public Sub Nganh2_BangDiem_Bang_BanSao_DanhSach_ThongKe()
            Dim sv As Integer = d.SinhVien("IN")
            d.Diem(sv, d.Mon("KT", 3), 8.5)
            d.Diem(sv, d.Mon("KU", 2), 6.5)
            Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 1, '2022-2023', 85)", sv)
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As frmEDU_XetTotNghiep_Nganh2 = Nganh2_MotSinhVien(sv)
                f.BarButtonItem3.PerformClick()
                Dim van_ban As String = DevExpress.XtraReports.UI.XtraReport.LastDocumentText
                Assert.Contains("Môn KT", van_ban)
                ' KT's 8.5 prints as letter A with 4 points, and KU's 6.5 as C+ with 2.5.
                Assert.Contains("| A | 4", van_ban)
                Assert.Contains("| C+ | " & (2.5).ToString, van_ban)
                ' The conduct score of 85 from STU_DiemRenLuyen prints with the rank Tốt.
                Assert.Contains("Điểm rèn luyện:  85  Xếp loại rèn luyện:  Tốt", van_ban)
                f.btnInBang_TN.PerformClick()
                Assert.Contains("Nguyễn IN", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                Assert.Contains("Hệ " & d.Ma, DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                ' Cleared so the next check can't pass on text left by an earlier report.
                DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
                f.cmdInBangTN_Sao.PerformClick()
                Assert.Contains("Nguyễn IN", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
                f.BarButtonItem4.PerformClick()
                Assert.Contains("Nguyễn IN", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.cmdTongHop_XetTN.PerformClick()
                Assert.Contains("CN " & d.Ma, DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub

        <Fact>
        Public Sub TongHop_BangDiemCaoHoc_DanhSach()
            Dim sv As Integer = d.SinhVien("CH")
            Dim mon As Integer = d.Mon("LV", 4)
            d.Diem(sv, mon, 8.6)
            ' Four and three years back, the year the screen is set to below.
            Dim Nam_hoc As String = (Today.Year - 4) & "-" & (Today.Year - 3)
            Connect.ExecuteSql("INSERT INTO MARK_DanhSachTotNghiep (ID_sv, ID_dt, Lan_thu, Nam_hoc, TBCHT, ID_xep_hang, XEP_hang) VALUES (?, ?, 1, ?, 8.6, 2, 'Giỏi')", sv, d.ID_dt, Nam_hoc)
            Connect.ExecuteSql("INSERT INTO MARK_ThongTinLuanVan (ID_sv, ID_dt, Ten_luan_van, Ngay_bao_ve, Diem_bao_ve) VALUES (?, ?, ?, '2024-06-15', 9)", sv, d.ID_dt, "Luận văn " & d.Ma)
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As lorlaVia_XetTotNghiep_TongHop = CType(d.MoManHinh("lorlaVia_XetTotNghiep_TongHop"), lorlaVia_XetTotNghiep_TongHop)
                f.cmbNam_hoc.Text = Nam_hoc
                f.cmbLan_thu.Text = "1"
                Dim dv As DataView = CType(f.grcTotNghiep.DataSource, DataView)
                For Each r As DataRowView In dv
                    ' The second = is a comparison, so Chon becomes True only on this student's
                    ' row and False on any other graduate of that year.
                    r.Row("Chon") = CInt(r("ID_SV")) = sv
                Next
                f.cmdPrint_BDCH_1Page.PerformClick()
                Assert.Contains("Luận văn " & d.Ma, DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                Assert.Contains("Môn LV", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.cmdPrint_THDSTN.PerformClick()
                Assert.Contains(d.Ma & "CH", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub

        <Fact>
        Public Sub ThongKePhanLoai_MotDotXet_TheoKhoa()
            Dim x1 As Integer = Connect.Insert("INSERT INTO MARK_XetTotNghiep_LanXet (ID_he, Lan_xet, Nam_xet_tot_nghiep, Mo_ta) VALUES (?, 1, '2023-2024', ?)", d.ID_he, d.Ma)
            Dim x2 As Integer = Connect.Insert("INSERT INTO MARK_XetTotNghiep_LanXet (ID_he, Lan_xet, Nam_xet_tot_nghiep, Mo_ta) VALUES (?, 2, '2023-2024', ?)", d.ID_he, d.Ma)
            ' Two students: T1 in round x1 with classification 2, and T2 in round x2 with
            ' classification 3.
            For Each p In {New With {.sv = d.SinhVien("T1"), .x = x1, .xl = 2}, New With {.sv = d.SinhVien("T2"), .x = x2, .xl = 3}}
                Connect.ExecuteSql("INSERT INTO MARK_DanhSachTotNghiep_TC (ID_sv, ID_dt, ID_xep_loai) VALUES (?, ?, ?)", p.sv, d.ID_dt, p.xl)
                Connect.ExecuteSql("INSERT INTO MARK_XetTotNghiep_PhamViSinhVien (ID_xet_tot_nghiep, ID_sv, ID_dt) VALUES (?, ?, ?)", p.x, p.sv, d.ID_dt)
            Next
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As lorlaVia_ThongKeBaoCaoTotNghiep = CType(d.MoManHinh("lorlaVia_ThongKeBaoCaoTotNghiep"), lorlaVia_ThongKeBaoCaoTotNghiep)
                For Each r As DataRowView In CType(f.grvDanhSach.DataSource, DataView)
                    ' Only round x1 is ticked for the report.
                    r.Row("Chon") = CInt(r("ID_xet_tot_nghiep")) = x1
                Next
                Dim so_truong As Integer = 0
                ' btnPrint opens a group chooser and blocks until it closes, so this timer is
                ' started first to drive it.
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim g As lorlaVia_LuaChonGroup = Application.OpenForms.OfType(Of lorlaVia_LuaChonGroup).FirstOrDefault
                                       ' The chooser is driven only once it is visible.
                                       If g Is Nothing OrElse Not g.Visible Then Exit Sub
                                       t.Stop()
                                       Dim dvTruong As DataView = CType(g.grvDanhSach.DataSource, DataView)
                                       so_truong = dvTruong.Count
                                       For Each r As DataRowView In dvTruong
                                           ' Only the Ten_khoa field is ticked, so the report
                                           ' groups by faculty.
                                           r.Row("Chon") = r("Ten_truong").ToString = "Ten_khoa"
                                       Next
                                       g.cmdAdd.PerformClick()
                                       g.btnLuu.PerformClick()
                                       g.Close()
                                   End Sub
                t.Start()
                f.btnPrint.PerformClick()
                ' The chooser offered 5 fields.
                Assert.Equal(5, so_truong)
                Dim van_ban As String = DevExpress.XtraReports.UI.XtraReport.LastDocumentText
                ' Splitting on both CRLF and LF makes either line ending work. The line for the
                ' test's faculty is the one naming d.Ma.
                Dim dong As String = van_ban.Split({vbCrLf, vbLf}, StringSplitOptions.None).First(Function(x) x.Contains("Khoa " & d.Ma))
                ' Only the first round's graduate is counted.
                Assert.Matches("(^|\D)1(\D|$)", dong)
                Assert.DoesNotMatch("(^|\D)2(\D|$)", dong)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub
        <Fact>
        Public Sub VanBang_InDanhSachCap_SinhVienMien()
            Dim mon As Integer = d.Mon("TC2", 1)
            Connect.ExecuteSql("INSERT INTO MARK_LoaiChungChiDanhSachMon_TC (ID_chung_chi, ID_dt, ID_mon) VALUES (1, ?, ?)", d.ID_dt, mon)
            Dim sv As Integer = d.SinhVien("VB5")
            ' The student is exempt from the certificate's only subject and has no mark.
            Connect.ExecuteSql("INSERT INTO MARK_HocPhanMien (ID_sv, ID_dt, ID_mon, Mien) VALUES (?, ?, ?, 1)", sv, d.ID_dt, mon)
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As frmEDU_VanBangChungChi = CType(d.MoManHinh("frmEDU_VanBangChungChi"), frmEDU_VanBangChungChi)
                DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
                f.cmbLoaiChungChi.SelectedValue = 1
                f.cmbLan_xet1.Text = "1"
                ' Cleared so a previous report cannot satisfy the check.
                DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
                ' An exempt student passes on the printed list as on the screen's.
                f.cmdPrint_DSCap.PerformClick()
                Assert.Contains(d.Ma & "VB5", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub

        <Fact>
        Public Sub VanBang_InDanhSach_InChungChi()
            Dim sv As Integer = d.SinhVien("VB4")
            ' A record in round '2' with register number TC0001.
            Connect.ExecuteSql("INSERT INTO MARK_ChungChiTheoSinhVien_TC (ID_sv, ID_dt, ID_chung_chi, Lan_xet, ID_xep_loai, TBCHT, Hoi_dong_thi, So_vao_so) VALUES (?, ?, 1, '2', 2, 8.1, 'HĐ thể chất', 'TC0001')", sv, d.ID_dt)
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            Try
                Dim f As frmEDU_VanBangChungChi = CType(d.MoManHinh("frmEDU_VanBangChungChi"), frmEDU_VanBangChungChi)
                DuLieuE.ChonNut(f.trvLop1.trvLop, d.ID_he & "#60#" & d.ID_chuyen_nganh)
                f.cmbLoaiChungChi.SelectedValue = 1
                ' Round 2 brings the record above into the chosen grid.
                f.cmbLan_xet1.Text = "2"
                f.cmdPrint2.PerformClick()
                Assert.Contains(d.Ma & "VB4", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                CType(f.grcDanhSachChon.DataSource, DataView)(0).Row("Chon") = True
                f.dtpNgayQD.Checked = True
                ' Prints the certificate for the ticked row; it must carry the student's name and
                ' register number.
                f.cmdPrint_ChungChi.PerformClick()
                Assert.Contains("Nguyễn VB4", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                Assert.Contains("TC0001", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
                f.Close()
            Finally
                DevExpress.XtraReports.UI.XtraReport.ShowWindows = True
            End Try
        End Sub
    End Class
End Namespace
