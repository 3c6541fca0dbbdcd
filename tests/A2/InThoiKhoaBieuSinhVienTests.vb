Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>A student's registrations and slips through lorlaVia_InThoiKhoaBieuSinhVien.</summary>
    <Collection("GiaoDien")>
    Public Class InThoiKhoaBieuSinhVienTests
        ''' <summary>
        ''' xUnit builds this class anew for every Fact, so each test gets its own DuLieuA2 rows;
        ''' student codes are d.Ma followed by a name.
        ''' </summary>
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy As Integer
        ''' <summary>
        ''' Not sized here: HocPhan fills it with the new section IDs through its last argument, and
        ''' mLop(0) is read right after.
        ''' </summary>
        Private mLop() As Integer
        Private ReadOnly mSv As Integer
        Private ReadOnly f As lorlaVia_InThoiKhoaBieuSinhVien

        Public Sub New()
            mKy = d.KyDangKy(1, 1)
            d.HocPhan(mKy, "TB", 1, mLop)
            ' One timetable row for the first section with Thu 1, Tiet 0 and So_tiet 3;
            ' LopDaDangKyCuaSinhVien expects it shown as "Thứ 3(T1-3)", that is day Thu + 2 and
            ' periods Tiet + 1 to Tiet + So_tiet.
            Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, Thu, Tiet, So_tiet, Tu_ngay, Den_ngay) VALUES (?, 1, 0, 3, '2024-01-08', '2024-04-30')", mLop(0))
            mSv = d.SinhVien("Dung")
            d.DangKy(mSv, mLop(0))
            ' Set before the screen opens so that every print in these tests runs under it; the
            ' results are then read from XtraReport.LastDocumentText.
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            f = DuLieuA2.MoManHinh(Of lorlaVia_InThoiKhoaBieuSinhVien)()
            f.EssToolBarTC1.cmbHoc_ky.ComboBox.SelectedValue = 1
            f.EssToolBarTC1.cmbNam_hoc.ComboBox.SelectedValue = d.Nam_hoc
            f.EssToolBarTC1.cmbKy_dang_ky.ComboBox.SelectedValue = mKy
        End Sub

        <Fact>
        Public Sub LopDaDangKyCuaSinhVien()
            ' No button is pressed: changing the student code alone is enough for the grid to hold
            ' that student's sections.
            f.txtMa_sv.Text = d.Ma & "Dung"
            ' The grid's source is a DataView; its Table gives the loaded rows without any view
            ' filter.
            Dim dt As DataTable = CType(f.grvDanhSachChon.DataSource, DataView).Table
            Assert.Equal(1, dt.Rows.Count)
            ' Section names are the subject symbol, a dash, d.Ma and the section number, here "
            ' (N01)" for the first section.
            Assert.Equal("TB-" & d.Ma & " (N01)", dt.Rows(0)("Ten_lop_tc").ToString)
            Assert.Contains("Thứ 3(T1-3)", dt.Rows(0)("Thoi_gian").ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub PhongVaHocPhiCuaTungSinhVien()
            ' Two rooms of one section, the first name holding the second, both listed.
            For Each phong In {New Object() {2, "-A101"}, New Object() {3, "-A10"}}
                ' Each room gets its own timetable row on day phong(0); the assertion below
                ' expects both names joined by vbCrLf in the order they were inserted, so neither
                ' name may be merged into the other.
                Dim ID_phong As Integer = Connect.Insert("INSERT INTO PLAN_PhongHoc (Ten_phong) VALUES (?)", d.Ma & phong(1))
                Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, ID_phong, Thu, Tiet, So_tiet, Tu_ngay, Den_ngay) VALUES (?, ?, ?, 0, 2, '2024-01-08', '2024-04-30')", mLop(0), ID_phong, phong(0))
            Next
            ' A student whose section costs nothing, loaded after a paying one, gets a slip with no fee.
            Connect.ExecuteSql("INSERT INTO STU_DanhSachLopTinChi (ID_sv, ID_lop_tc, ID_bien_lai, So_tien) VALUES (?, ?, 1, 0)", d.SinhVien("Em"), mLop(0))
            ' The code is changed twice in a row; the screen reloads on each change, so the list
            ' and the slip printed next belong only to the second code.
            f.txtMa_sv.Text = d.Ma & "Dung"
            f.txtMa_sv.Text = d.Ma & "Em"
            Assert.Equal(d.Ma & "-A101" & vbCrLf & d.Ma & "-A10", CType(f.grvDanhSachChon.DataSource, DataView).Table.Rows(0)("Ten_phong").ToString)
            f.cmdPrint.PerformClick()
            ' The first line of the print text that holds the second student's name must end in 0,
            ' the So_tien written for that student above.
            Assert.EndsWith("| 1 | 3 | 0", DevExpress.XtraReports.UI.XtraReport.LastDocumentText.Split({vbCrLf}, StringSplitOptions.None).First(Function(l) l.Contains("Trần Em")))
            f.Close()
        End Sub

        <Fact>
        Public Sub InPhieuDangKy()
            f.txtMa_sv.Text = d.Ma & "Dung"
            f.cmdPrint.PerformClick()
            Assert.Contains("KỲ ĐĂNG KÝ: ĐỢT 1", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            Assert.Contains("Môn TB", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            ' The whole class: one slip per student of the class chosen in the tree.
            DuLieuA2.ChonNut(f.TreeViewLop1.trvLop, d.ID_he & "#61#" & d.ID_chuyen_nganh & "#" & d.ID_lop & "#" & d.ID_dt)
            ' The single slip printed above is replaced in LastDocumentText by the print for the
            ' whole chosen class; only the registered student's name is checked in it.
            f.cmdPrintAll.PerformClick()
            Assert.Contains("Trần Dung", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.Close()
        End Sub
    End Class
End Namespace
