Imports CalviNo
Imports ESSConnect
Imports CalviNo.Tests.B

Namespace D
    ''' <summary>
    ''' The scholarship screens as the start opens them: a fund of a term with one
    ''' allocation for the tests' class, amounts per grade, and four students whose marks and
    ''' conduct give the grades 1 (excellent), 2, 3 and none.
    ''' </summary>
    <Collection("GiaoDien")>
    Public Class XetHocBongTests
        ''' <summary>
        ''' xUnit creates a new instance for each test, so every test gets its own DuLieuThi data,
        ''' for the year eight years back.
        ''' </summary>
        Private ReadOnly d As New DuLieuThi((Today.Year - 8) & "-" & (Today.Year - 7))
        ''' <summary>
        ''' There are four slots, 0 to 3, one per student S0 to S3, in the same order as the rows of
        ''' diem.
        ''' </summary>
        Private ReadOnly sv(3) As Integer
        Private ReadOnly ID_quy, ID_hb, ID_phan_bo As Integer

        Public Sub New()
            Dim mon1 As Integer = d.Mon("H1", 3), mon2 As Integer = d.Mon("H2", 2)
            ' Rows are S0 to S3. The columns are the marks of the two subjects, then the conduct
            ' score.
            Dim diem(,) As Double = {{9.5, 9.0, 95}, {8.6, 8.0, 85}, {7.2, 7.5, 70}, {3.0, 8.0, 90}}
            For i As Integer = 0 To 3
                ' The assertions find these students by code as d.Ma followed by S0 to S3.
                sv(i) = d.SinhVien("S" & i)
                For m As Integer = 0 To 1
                    ' The ID of this row becomes the ID_diem of the exam result inserted next.
                    ' Both rows use term 1 of the tests' year.
                    Dim id As Integer = Connect.Insert("INSERT INTO MARK_Diem_TC (ID_sv, ID_mon, ID_dt, Hoc_ky, Nam_hoc) VALUES (?, ?, ?, 1, ?)", sv(i), If(m = 0, mon1, mon2), d.ID_dt, d.Nam_hoc)
                    Connect.ExecuteSql("INSERT INTO MARK_DiemThi_TC (ID_diem, Hoc_ky_thi, Nam_hoc_thi, Lan_thi, TBCMH) VALUES (?, 1, ?, 1, ?)", id, d.Nam_hoc, diem(i, m))
                Next
                Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 1, ?, ?)", sv(i), d.Nam_hoc, diem(i, 2))
            Next
            ID_quy = Connect.Insert("INSERT INTO ACC_LoaiQuy (Loai_quy) VALUES (?)", "Quỹ " & d.Ma)
            ' The fund uses term 1 of the tests' year, the same term and year that MoXetHocBong
            ' selects.
            ID_hb = Connect.Insert("INSERT INTO STU_QuyHocBong (ID_quy, Hoc_ky, Nam_hoc, ID_he, Ten_quy, So_tien) VALUES (?, 1, ?, 0, ?, 100000000)", ID_quy, d.Nam_hoc, "Quỹ " & d.Ma)
            ' The tests change So_tien and So_xuat on this allocation to make either the money or
            ' the number of awards the limit.
            ID_phan_bo = Connect.Insert("INSERT INTO STU_QuyHocBongPhanBo (ID_hb, Ten_phan_bo, So_tien, So_xuat) VALUES (?, ?, 9000000, 2)", ID_hb, "Lớp " & d.Ma)
            ' This link to the tests' class is what puts S0 to S3 into the review of the
            ' allocation.
            Connect.ExecuteSql("INSERT INTO STU_QuyHocBongPhanBoLop (ID_phan_bo, ID_lop) VALUES (?, ?)", ID_phan_bo, d.ID_lop)
            For g As Integer = 1 To 3
                ' Grade g pays 1,200,000 − g × 200,000 at 100 percent: 1,000,000 for grade 1,
                ' 800,000 for grade 2 and 600,000 for grade 3. Only term 1 is seeded.
                Connect.ExecuteSql("INSERT INTO STU_PhanLoaiHocBong (ID_he, Hoc_ky, Nam_hoc, ID_xep_loai_hb, HB_HT, Phan_tram_HB) VALUES (?, 1, ?, ?, ?, 100)", d.ID_he, d.Nam_hoc, g, 1200000 - g * 200000)
            Next
        End Sub

        Private Function CotSo(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
            ' args is passed on as the parameter array, so the ? markers are filled in order.
            Return CInt(Connect.Scalar(sql, args))
        End Function

        ''' <summary>Opens the review screen on the tests' fund, programme, faculty and allocation.</summary>
        Private Function MoXetHocBong() As frmEDU_XetHocBong
            Dim main As New lorlaVia_Main
            main.Show()
            Dim f = CType(main.MoManHinh("frmEDU_XetHocBong"), frmEDU_XetHocBong)
            f.cmbHoc_ky.SelectedIndex = 0
            ' The year is chosen by its full text, not by SelectedValue as the year combos on
            ' other screens are.
            f.cmbNam_hoc.Text = d.Nam_hoc
            f.cmbID_quy.SelectedValue = ID_quy
            f.cmbID_he.SelectedValue = d.ID_he
            f.cmbID_khoa.SelectedValue = d.ID_khoa
            f.cmbID_phan_bo.SelectedIndex = -1
            ' Passing through -1 makes the move to item 0 a real change, so SelectedIndexChanged
            ' fires even if item 0 was already selected.
            f.cmbID_phan_bo.SelectedIndex = 0
            Return f
        End Function

        Private Function XetXong() As frmEDU_XetHocBong
            Dim f = MoXetHocBong()
            ' cmdProcess reviews what MoXetHocBong selected. The tests then read the result from
            ' ACC_DanhSachHocBong and from the grid.
            f.cmdProcess.PerformClick()
            Return f
        End Function

        Private Function Cot(ByVal f As frmEDU_XetHocBong, ByVal ten As String) As List(Of String)
            ' This reads whatever DataView the grid is bound to at the time of the call, so the
            ' list option chosen decides the rows. ToString turns DBNull into an empty string.
            Return CType(f.grdView.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) r(ten).ToString).ToList
        End Function

        <Fact>
        Public Sub QuyVaPhanBo()
            Dim f = MoXetHocBong()
            ' The fund has only the constructor's allocation, so the list holds one item. Its
            ' So_xuat of 2 shows up in txtTong_soxuat.
            Assert.Equal(1, f.cmbID_phan_bo.Items.Count)
            Assert.Equal("2", f.txtTong_soxuat.Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub XetHocBong_CapTienVaDanhSach()
            Dim f = XetXong()
            ' All four students get a row for the allocation, awarded or not.
            Assert.Equal(4, CotSo("SELECT COUNT(*) FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ?", ID_phan_bo))
            ' Two awards: the excellent and the very good student; both are paid.
            Assert.Equal(2, CotSo("SELECT COUNT(*) FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ? AND HB_HT > 0 AND Duoc_nhan_hb = 1", ID_phan_bo))
            ' The default list shows only the two who are paid, S0 then S1.
            Assert.Equal({d.Ma & "S0", d.Ma & "S1"}, Cot(f, "Ma_sv"))
            f.opt_DuDK.Checked = True
            ' opt_DuDK lists the three graded students. The fourth, S3, is the one optChua_xet
            ' shows.
            Assert.Equal(3, f.grdView.RowCount)
            f.optChua_xet.Checked = True
            Assert.Equal({d.Ma & "S3"}, Cot(f, "Ma_sv"))
            f.Close()
        End Sub

        <Fact>
        Public Sub XetTheoTien_HetTien()
            ' With 9 awards allowed, the 5,000,000 becomes the limit.
            Connect.ExecuteSql("UPDATE STU_QuyHocBongPhanBo SET So_tien = 5000000, So_xuat = 9 WHERE ID_phan_bo = ?", ID_phan_bo)
            Dim f = XetXong()
            ' 5 months of 1,000,000 use the whole allocation, so only the excellent student is paid.
            Assert.Equal({d.Ma & "S0"}, Cot(f, "Ma_sv"))
            f.Close()
        End Sub

        <Fact>
        Public Sub BoSung_PhanTienConDu()
            Connect.ExecuteSql("UPDATE STU_QuyHocBongPhanBo SET So_tien = 6000000, So_xuat = 9 WHERE ID_phan_bo = ?", ID_phan_bo)
            Dim f = XetXong()
            ' 1,000,000 of the allocation is left after the excellent student's five months:
            ' the very good student (800,000) gets a supplement, the good one (600,000) does not.
            f.optBo_sung.Checked = True
            Assert.Equal({d.Ma & "S1"}, Cot(f, "Ma_sv"))
            ' Bo_sung_hb sums to 1 over the allocation, in line with S1 alone being listed as
            ' supplemented.
            Assert.Equal(1, CotSo("SELECT SUM(Bo_sung_hb) FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ?", ID_phan_bo))
            f.Close()
        End Sub

        <Fact>
        Public Sub XoaSinhVien()
            Dim f = XetXong()
            ' Row 1 of the default list is S1, whose ID is sv(1).
            f.grdView.CurrentCell = f.grdView.Rows(1).Cells("Ma_sv")
            f.cmdXoa.PerformClick()
            Assert.Equal(0, CotSo("SELECT COUNT(*) FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ? AND ID_sv = ?", ID_phan_bo, sv(1)))
            ' txtSo_sv falls to 1, with only S0 left.
            Assert.Equal("1", f.txtSo_sv.Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub XetTheoXuat_SoXuatConLai()
            ' So_xuat stays at the constructor's 2; only the money rises to 6,000,000.
            Connect.ExecuteSql("UPDATE STU_QuyHocBongPhanBo SET So_tien = 6000000 WHERE ID_phan_bo = ?", ID_phan_bo)
            Dim f = XetXong()
            ' By count, the two awards go to the excellent and the very good student: none is left.
            f.chkXet_Xuat_Tien.Checked = True
            ' The second review runs with chkXet_Xuat_Tien checked.
            f.cmdProcess.PerformClick()
            Assert.Equal({d.Ma & "S0", d.Ma & "S1"}, Cot(f, "Ma_sv"))
            Assert.Equal("0", f.txtSoxuat_con.Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub XemDanhSachKhac_KhongXetLai()
            Dim f = XetXong()
            ' The allocation is lowered after the review: looking at another list does not apply it.
            Connect.ExecuteSql("UPDATE STU_QuyHocBongPhanBo SET So_tien = 5000000 WHERE ID_phan_bo = ?", ID_phan_bo)
            f.optChua_xet.Checked = True
            ' Two rows are still paid. The lowered 5,000,000 would pay only S0, so the count shows
            ' nothing was recomputed.
            Assert.Equal(2, CotSo("SELECT COUNT(*) FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ? AND Duoc_nhan_hb = 1", ID_phan_bo))
            f.Close()
        End Sub

        <Fact>
        Public Sub HopThoai()
            Dim f = MoXetHocBong()
            ' Each KhiMo result is disposed right after its button's click returns and before the
            ' next KhiMo is set up, so at most one of these callbacks is in place at a time.
            Dim tm = DuLieuThi.KhiMo(Of lorlaVia_LoaiQuyHocBong)(
                Sub(dlg)
                    ' The first column is left DBNull and the name carries d.Ma, so the count
                    ' below matches only the row this test added.
                    CType(dlg.grdLoaiQuy.DataSource, DataTable).Rows.Add(DBNull.Value, "Loại " & d.Ma)
                    dlg.cmdSave.PerformClick()
                    dlg.Close()
                End Sub)
            f.cmdLoaiHB.PerformClick()
            tm.Dispose()
            Assert.Equal(1, CotSo("SELECT COUNT(*) FROM ACC_LoaiQuy WHERE Loai_quy = ?", "Loại " & d.Ma))
            tm = DuLieuThi.KhiMo(Of lorlaVia_PhanLoaiHocBong)(
                Sub(dlg)
                    dlg.cmbNam_hoc.Text = d.Nam_hoc
                    ' Term 2 is chosen, and the constructor seeded only term 1, so the HB_HT read
                    ' below can only come from this save.
                    dlg.cmbHoc_ky.Text = "2"
                    dlg.cmdAdd.PerformClick()
                    dlg.cmbID_he.SelectedValue = d.ID_he
                    dlg.cmbLoai_HB.SelectedValue = 1
                    dlg.txtSo_tien.Text = "700000"
                    dlg.cmdSave.PerformClick()
                    dlg.Close()
                End Sub)
            f.cmdPhanLoaiHB.PerformClick()
            tm.Dispose()
            Assert.Equal(700000, CotSo("SELECT HB_HT FROM STU_PhanLoaiHocBong WHERE ID_he = ? AND Hoc_ky = 2 AND Nam_hoc = ?", d.ID_he, d.Nam_hoc))
            tm = DuLieuThi.KhiMo(Of frmEDU_PhanBoQuyHocBong)(
                Sub(dlg)
                    dlg.cmbNam_hoc.Text = d.Nam_hoc
                    dlg.cmbHoc_ky.SelectedValue = 1
                    dlg.cmbID_hb.SelectedValue = ID_hb
                    ' This new allocation joins the constructor's allocation under ID_hb, so the
                    ' fund's count becomes 2.
                    CType(dlg.grdPhanBo.DataSource, DataTable).Rows.Add(DBNull.Value, ID_hb, "Thêm " & d.Ma, 1000000, 1)
                    dlg.cmdSave.PerformClick()
                    dlg.Close()
                End Sub)
            f.cmdPhanBoHB.PerformClick()
            tm.Dispose()
            Assert.Equal(2, CotSo("SELECT COUNT(*) FROM STU_QuyHocBongPhanBo WHERE ID_hb = ?", ID_hb))
            f.Close()
        End Sub

        <Fact>
        Public Sub InDanhSach()
            Dim f = XetXong()
            Dim ma As String = d.Ma & "S0"
            f.txtSo_tin_chi_dat.Text = "5"
            Assert.Contains(ma, ToChucThiTests.InBaoCao(Sub() f.cmdPrint_ds2.PerformClick()))
            Assert.Contains(ma, ToChucThiTests.InBaoCao(Sub() f.cmdPrint_DanhSach1.PerformClick()))
            Assert.Contains(ma, ToChucThiTests.InBaoCao(Sub() f.cmdPrint_ds1.PerformClick()))
            ' S2 has a grade but no award, so this report is checked for S2 rather than S0.
            Assert.Contains(d.Ma & "S2", ToChucThiTests.InBaoCao(Sub() f.cmdPrint_List_HB_Du.PerformClick()))
            Assert.Contains(ma, ToChucThiTests.InBaoCao(Sub() f.cmdPrint_DSHB.PerformClick()))
            Assert.Contains(ma, ToChucThiTests.InBaoCao(Sub() f.cmdPrint_ds_thidua.PerformClick()))
            ' This summary is checked for the class name, not a student code.
            Assert.Contains("Lớp " & d.Ma, ToChucThiTests.InBaoCao(Sub() f.cmdPrint_THSL.PerformClick()))
            ' By programme: every faculty in turn, so it goes last.
            Assert.Contains(ma, ToChucThiTests.InBaoCao(Sub() f.BarButtonItem2.PerformClick()))
            f.Close()
        End Sub

        <Fact>
        Public Sub InThiDua_PhanBoTrong_InLaiMoiPhanBo()
            ' This is a second allocation of the same fund, linked to the same class, so a blank
            ' allocation box has two allocations to print.
            Dim ID_phan_bo2 As Integer = Connect.Insert("INSERT INTO STU_QuyHocBongPhanBo (ID_hb, Ten_phan_bo, So_tien, So_xuat) VALUES (?, ?, 1000000, 1)", ID_hb, "Thêm " & d.Ma)
            Connect.ExecuteSql("INSERT INTO STU_QuyHocBongPhanBoLop (ID_phan_bo, ID_lop) VALUES (?, ?)", ID_phan_bo2, d.ID_lop)
            Dim f = XetXong()
            f.txtSo_tin_chi_dat.Text = "5"
            ' A blank allocation box prints every allocation, on the second print as on the first.
            f.cmbID_phan_bo.SelectedIndex = -1
            ' The output of the first print is not checked; the assertion is on the second run.
            ToChucThiTests.InBaoCao(Sub() f.cmdPrint_ds_thidua.PerformClick())
            Assert.Contains(d.Ma & "S0", ToChucThiTests.InBaoCao(Sub() f.cmdPrint_ds_thidua.PerformClick()))
            f.Close()
        End Sub

        <Fact>
        Public Sub XuatExcel()
            Dim f = XetXong()
            ' The start time is taken one second early, before the click, and passed with the
            ' Export_*.xls pattern.
            Dim luc As Date = Now.AddSeconds(-1)
            f.cmdExport.PerformClick()
            Assert.NotNull(DuLieuThi.FileXuat(luc, "Export_*.xls"))
            f.Close()
        End Sub

        <Fact>
        Public Sub HocPhiVaLoaiHocBong()
            ' The fee is set for term 1 of the tests' year, the tests' programme and Khoa_hoc 60.
            ' The screen below is set to the same year, 60 and programme, so grdMucHocPhi lists
            ' this single row.
            Connect.ExecuteSql("INSERT INTO ACC_MucHocPhiTinChi (Nam_hoc, Hoc_ky, ID_he, So_tien, Khoa_hoc) VALUES (?, 1, ?, 350000, 60)", d.Nam_hoc, d.ID_he)
            ' The types are this test's own rows.
            Connect.ExecuteSql("DELETE FROM STU_LoaiHocBong")
            Connect.ExecuteSql("INSERT INTO STU_LoaiHocBong (Ma_dt, ID_he, ID_xep_loai_hb, HB_HT) VALUES (?, ?, 1, 900000)", d.Ma, d.ID_he)
            ' This second programme is where Edit later moves the type.
            Dim he2 As Integer = Connect.Insert("INSERT INTO STU_He (Ma_he, Ten_he) VALUES (?, ?)", d.Ma & "B", "Hệ " & d.Ma & "B")
            Dim main As New lorlaVia_Main
            main.Show()
            Dim f = CType(main.MoManHinh("lorlaVia_PhanLoaiHocBongTheoHocPhi"), lorlaVia_PhanLoaiHocBongTheoHocPhi)
            ' The year combo takes the number that opens d.Nam_hoc.
            f.cmbNam_hoc.SelectedValue = Today.Year - 8
            f.cmbKhoa_hoc.SelectedValue = 60
            f.cmbID_he.SelectedValue = d.ID_he
            Assert.Equal(1, f.grdMucHocPhi.Rows.Count)
            f.cmbLoai_HB.SelectedValue = 2
            Assert.Equal(1, f.grdViewLoaiHB.Rows.Count)
            ' The focused type fills the boxes; Edit saves a new amount and programme for it.
            Assert.Equal("900,000", f.txtSo_tien.Text)
            f.cmdEdit.PerformClick()
            f.txtSo_tien.Text = "600000"
            f.cmbID_he.SelectedValue = he2
            f.cmdSave.PerformClick()
            ' The row is looked up under he2: the edit moved it to the second programme and kept
            ' grade 1.
            Assert.Equal(600000, CotSo("SELECT HB_HT FROM STU_LoaiHocBong WHERE Ma_dt = ? AND ID_he = ? AND ID_xep_loai_hb = 1", d.Ma, he2))
            f.grdViewLoaiHB.CurrentCell = f.grdViewLoaiHB.Rows(0).Cells(0)
            f.cmdDelete.PerformClick()
            ' The count uses Ma_dt alone, so no row is left under either programme.
            Assert.Equal(0, CotSo("SELECT COUNT(*) FROM STU_LoaiHocBong WHERE Ma_dt = ?", d.Ma))
            f.Close()
        End Sub

        <Fact>
        Public Sub ThemLoaiHocBong_TrungHoacChuaChon()
            ' The table is emptied again, so the counts below are only of this test's single row.
            Connect.ExecuteSql("DELETE FROM STU_LoaiHocBong")
            Connect.ExecuteSql("INSERT INTO STU_LoaiHocBong (Ma_dt, ID_he, ID_xep_loai_hb, HB_HT) VALUES (?, ?, 1, 900000)", d.Ma, d.ID_he)
            Dim main As New lorlaVia_Main
            main.Show()
            Dim f = CType(main.MoManHinh("lorlaVia_PhanLoaiHocBongTheoHocPhi"), lorlaVia_PhanLoaiHocBongTheoHocPhi)
            ' Edit with no type listed saves nothing.
            f.txtSo_tien.Text = "500000"
            f.cmdEdit.PerformClick()
            f.cmdSave.PerformClick()
            Assert.Equal(1, CotSo("SELECT COUNT(*) FROM STU_LoaiHocBong"))
            ' With no programme chosen nothing is saved.
            f.cmdAdd.PerformClick()
            f.cmbID_he.SelectedIndex = -1
            f.txtSo_tien.Text = "500000"
            f.cmdSave.PerformClick()
            ' The count is still the one seeded row.
            Assert.Equal(1, CotSo("SELECT COUNT(*) FROM STU_LoaiHocBong"))
            ' The same type again is refused, and the grid keeps one row.
            f.cmbID_he.SelectedValue = d.ID_he
            f.cmbLoai_HB.SelectedValue = 1
            f.txtSo_tien.Text = "500000"
            f.cmdSave.PerformClick()
            Assert.Equal("Loại học bổng đã tồn tại bạn không thể thêm mới !", mdlMsg.ThongbaoCuoi)
            Assert.Equal(1, f.grdViewLoaiHB.Rows.Count)
            f.Close()
        End Sub

        ''' <summary>Opens the grade amounts from the review screen and runs fn on them; returns what fn threw.</summary>
        Private Function TrongPhanLoaiHocBong(ByVal fn As Action(Of lorlaVia_PhanLoaiHocBong)) As Exception
            Dim f = MoXetHocBong()
            Dim loi As Exception = Nothing
            ' The callback stores whatever fn throws in loi and then closes the dialog in every
            ' case, so the click below returns and the caller can assert on loi.
            Dim tm = DuLieuThi.KhiMo(Of lorlaVia_PhanLoaiHocBong)(
                Sub(dlg)
                    Try
                        fn(dlg)
                    Catch ex As Exception
                        loi = ex
                    End Try
                    dlg.Close()
                End Sub)
            f.cmdPhanLoaiHB.PerformClick()
            tm.Dispose()
            f.Close()
            Return loi
        End Function

        <Fact>
        Public Sub PhanLoaiHocBong_ChuaChonHoacKhongCoDong()
            ' The count is taken first, so the assertion below checks that nothing changed rather
            ' than expecting zero rows.
            Dim truoc As Integer = CotSo("SELECT COUNT(*) FROM STU_PhanLoaiHocBong WHERE Hoc_ky = 3 AND Nam_hoc = ?", d.Nam_hoc)
            ' This starts at -1, so if the callback never reaches its last line, the value cannot
            ' equal any count.
            Dim so_dong As Integer = -1
            Dim loi = TrongPhanLoaiHocBong(
                Sub(dlg)
                    ' Add clears programme and grade; saving without choosing them adds nothing.
                    dlg.cmbNam_hoc.Text = d.Nam_hoc
                    dlg.cmbHoc_ky.Text = "3"
                    dlg.cmdAdd.PerformClick()
                    dlg.txtSo_tien.Text = "700000"
                    dlg.cmdSave.PerformClick()
                    ' Edit with no row in the grid saves nothing either.
                    dlg.cmdCancel.PerformClick()
                    dlg.cmdEdit.PerformClick()
                    dlg.cmbID_he.SelectedValue = d.ID_he
                    dlg.cmbLoai_HB.SelectedValue = 1
                    dlg.cmdSave.PerformClick()
                    ' After Cancel another term lists its own rows.
                    dlg.cmdCancel.PerformClick()
                    dlg.cmbHoc_ky.Text = "1"
                    ' This is taken after switching to term 1 and compared with the table's own
                    ' count for term 1 of the year.
                    so_dong = dlg.grdViewPhanLoaiHB.Rows.Count
                End Sub)
            Assert.Null(loi)
            Assert.Equal(truoc, CotSo("SELECT COUNT(*) FROM STU_PhanLoaiHocBong WHERE Hoc_ky = 3 AND Nam_hoc = ?", d.Nam_hoc))
            Assert.Equal(CotSo("SELECT COUNT(*) FROM STU_PhanLoaiHocBong WHERE Hoc_ky = 1 AND Nam_hoc = ?", d.Nam_hoc), so_dong)
        End Sub

        <Fact>
        Public Sub PhanLoaiHocBong_ThemTruocKhiNapDanhSach()
            Dim so_dong As Integer = -1
            Dim loi = TrongPhanLoaiHocBong(
                Sub(dlg)
                    ' Add after a cancelled Edit, before any list is loaded; term and year are chosen after it.
                    dlg.cmdEdit.PerformClick()
                    dlg.cmdCancel.PerformClick()
                    dlg.cmdAdd.PerformClick()
                    dlg.cmbNam_hoc.Text = d.Nam_hoc
                    dlg.cmbHoc_ky.Text = "2"
                    dlg.cmbID_he.SelectedValue = d.ID_he
                    dlg.cmbLoai_HB.SelectedValue = 2
                    dlg.txtSo_tien.Text = "500000"
                    dlg.cmdSave.PerformClick()
                    so_dong = dlg.grdViewPhanLoaiHB.Rows.Count
                End Sub)
            Assert.Null(loi)
            ' Term 2 had no rows from the constructor, so this row comes from the save in the
            ' callback.
            Assert.Equal(500000, CotSo("SELECT HB_HT FROM STU_PhanLoaiHocBong WHERE ID_he = ? AND Hoc_ky = 2 AND Nam_hoc = ? AND ID_xep_loai_hb = 2", d.ID_he, d.Nam_hoc))
            ' After the save, the grid lists every term 2 row of the year.
            Assert.Equal(CotSo("SELECT COUNT(*) FROM STU_PhanLoaiHocBong WHERE Hoc_ky = 2 AND Nam_hoc = ?", d.Nam_hoc), so_dong)
        End Sub

        <Fact>
        Public Sub PhanLoaiHocBong_SuaHeVaLoai()
            Dim he2 As Integer = Connect.Insert("INSERT INTO STU_He (Ma_he, Ten_he) VALUES (?, ?)", d.Ma & "B", "Hệ " & d.Ma & "B")
            Dim tb As String = ""
            Dim loi = TrongPhanLoaiHocBong(
                Sub(dlg)
                    dlg.cmbNam_hoc.Text = d.Nam_hoc
                    dlg.cmbHoc_ky.Text = "1"
                    ' dv is listed once, before any edit. Both FindIndex lookups use it to turn a
                    ' programme and grade into a grid row index.
                    Dim dv = CType(dlg.grdViewPhanLoaiHB.DataSource, DataView).Cast(Of DataRowView).ToList
                    ' Grade 3 of the programme moves to the other programme and grade 4.
                    dlg.grdViewPhanLoaiHB.CurrentCell = dlg.grdViewPhanLoaiHB.Rows(dv.FindIndex(Function(r) CInt(r("ID_he")) = d.ID_he AndAlso CInt(r("ID_xep_loai_hb")) = 3)).Cells("Ten_he")
                    dlg.cmdEdit.PerformClick()
                    dlg.cmbID_he.SelectedValue = he2
                    dlg.cmbLoai_HB.SelectedValue = 4
                    dlg.txtSo_tien.Text = "500000"
                    dlg.cmdSave.PerformClick()
                    ' Grade 2 changed to grade 1, which the programme has already, is refused.
                    dlg.grdViewPhanLoaiHB.CurrentCell = dlg.grdViewPhanLoaiHB.Rows(dv.FindIndex(Function(r) CInt(r("ID_he")) = d.ID_he AndAlso CInt(r("ID_xep_loai_hb")) = 2)).Cells("Ten_he")
                    dlg.cmdEdit.PerformClick()
                    dlg.cmbLoai_HB.SelectedValue = 1
                    dlg.cmdSave.PerformClick()
                    ' This is copied inside the callback right after the refused save, so the
                    ' assertion sees the message from that save.
                    tb = mdlMsg.ThongbaoCuoi
                End Sub)
            Assert.Null(loi)
            ' The programme's former grade 3 row now exists as grade 4 under he2, at 500,000.
            Assert.Equal(500000, CotSo("SELECT HB_HT FROM STU_PhanLoaiHocBong WHERE ID_he = ? AND Hoc_ky = 1 AND Nam_hoc = ? AND ID_xep_loai_hb = 4", he2, d.Nam_hoc))
            Assert.Equal("Loại học bổng đã tồn tại bạn không thể thêm mới !", tb)
            ' The programme started with grades 1 to 3 in term 1. Grade 3 moved away and two rows
            ' remain, so the refused change to grade 2 added nothing.
            Assert.Equal(2, CotSo("SELECT COUNT(*) FROM STU_PhanLoaiHocBong WHERE ID_he = ? AND Hoc_ky = 1 AND Nam_hoc = ?", d.ID_he, d.Nam_hoc))
        End Sub
    End Class
End Namespace
