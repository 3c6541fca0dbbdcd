Imports ESS.Bussines
Imports ESSConnect

Namespace E
    ''' <summary>Graduates through the business classes the graduation screens call.</summary>
    <Collection("GiaoDien")>
    Public Class TotNghiepTests
        ''' <summary>
        ''' Each Fact gets its own DuLieuE, because xUnit builds a new TotNghiepTests instance per
        ''' test. The tests read ID_he, ID_lop, ID_dt and Ma from it.
        ''' </summary>
        Private ReadOnly d As New DuLieuE

        <Fact>
        Public Sub BangDiemToanKhoa_LanThiTotNhat()
            Dim sv As Integer = d.SinhVien("BD")
            Dim mon As Integer = d.Mon("TOAN", 3)
            ' LY is created but its ID is not kept, so it never reaches d.Diem. The single row
            ' expected below therefore shows that a subject without a mark is left out rather than
            ' listed empty.
            d.Mon("LY", 2)
            d.Diem(sv, mon, 3.5, 8.2)
            ' Only ID_he, ID_lop and ID_dt come from the DuLieuE. The other constructor arguments
            ' are empty strings, zeros and an empty DataTable.
            Dim dt As DataTable = New Diem_Bussines(d.ID_he, "", 0, 0, "", d.ID_lop.ToString, d.ID_dt.ToString, New DataTable).BangDiemSinhVienToanKhoa_TotNghiep(sv, 0, "", False)
            ' Only subjects with a mark, at their best attempt.
            Assert.Equal(1, dt.Rows.Count)
            ' TBCMH must equal the second number given to d.Diem (8.2) and Diem4 the first (3.5),
            ' and 8.2 must come out as the letter B+.
            Assert.Equal(8.2, CDbl(dt.Rows(0)("TBCMH")))
            Assert.Equal("B+", dt.Rows(0)("Diem_chu"))
            Assert.Equal(3.5, CDbl(dt.Rows(0)("Diem4")))
        End Sub

        <Fact>
        Public Sub SoHieu_SoVaoSo_Khoa()
            Dim sv As Integer = d.SinhVien("SH")
            d.TotNghiep(sv, "2023-2024", 3)
            Dim tn As New DanhSachTotNghiep_Bussines
            ' Each field is written by its own call keyed on the student and ID_dt. The one read
            ' afterwards checks that all three landed on the same row.
            tn.CapNhat_SoHieu("A0015", sv, d.ID_dt)
            tn.CapNhat_SoVaoSo("VS0015", sv, d.ID_dt)
            tn.CapNhat_KHoa(sv, True, d.ID_dt)
            Dim r As DataRow = tn.DanhSachSinhVien_TotNghiep(d.ID_dt).Rows(0)
            Assert.Equal("A0015", r("So_hieu"))
            Assert.Equal("VS0015", r("f_sovaoso"))
            Assert.True(CBool(r("Lock")))
            Assert.False(CBool(r("Chon")))
            ' Unlocking goes through a different class, DanhSachXetTotNghiep_Bussines, which takes
            ' no ID_dt, yet it must clear the Lock that DanhSachTotNghiep_Bussines set.
            Call New DanhSachXetTotNghiep_Bussines().CapNhat_KHoa(sv, False)
            Assert.False(CBool(tn.DanhSachSinhVien_TotNghiep(d.ID_dt).Rows(0)("Lock")))
        End Sub

        <Fact>
        Public Sub BangTotNghiep_B5_NamQuyetDinh()
            Dim dt As New DataTable
            For Each c As String In {"Ho_ten_vn", "Ngay_sinh_bang", "Gioi_tinh", "Ten_nganh_hoa", "Xep_hang", "Ho_ten_En", "Ngay_sinh_En", "Ten_nganh_En_hoa", "Xep_hang_En", "Ten_he_en", "So_vao_so"}
                dt.Columns.Add(c)
            Next
            ' Ngay_QD is the only Date column, so its 2019 value is the only source for the year
            ' the report prints.
            dt.Columns.Add("Ngay_QD", GetType(Date))
            dt.Rows.Add("Nguyễn An", "05/03/2002", "Nam", "KẾ TOÁN", "Khá", "Nguyen An", "March 5, 2002", "ACCOUNTING", "Credit", "Full-time", "VS01", #6/15/2019#)
            Dim rpt As New CalviNo.rptBangTotNghiep_B5(dt.DefaultView)
            rpt.CreateDocument()
            ' Both sides carry the decision's year, not this year.
            Assert.Contains("2019", rpt.DocumentText)
            ' This check only has force while the current year of the run differs from 2019.
            Assert.DoesNotContain(Now.Year.ToString, rpt.DocumentText)
        End Sub

        <Fact>
        Public Sub ThongKe_TheoXepLoai()
            d.TotNghiep(d.SinhVien("G1"), "2023-2024", 2)
            d.TotNghiep(d.SinhVien("G2"), "2023-2024", 2)
            d.TotNghiep(d.SinhVien("K1"), "2023-2024", 3)
            ' Select narrows the statistics to the row whose Ten_he is 'Hệ ' plus d.Ma, so rows
            ' from other data can't sway the counts. Indexing with (0) throws when that row is
            ' missing.
            Dim r As DataRow = New DanhSachTotNghiep_Bussines().Mark_TotNghiep_ThongKe.Select("Ten_he='Hệ " & d.Ma & "'")(0)
            Assert.Equal(3, CInt(r("Tong_so")))
            Assert.Equal(2, CInt(r("Gioi")))
            Assert.Equal(1, CInt(r("Kha")))
        End Sub

        <Fact>
        Public Sub DangKyXetTotNghiep_ThemHaiLan()
            Dim sv As Integer = d.SinhVien("DK")
            Dim cls As New DanhSachLuanVanThiNoTotNghiep_Bussines
            cls.CapNhat_XetTotNghiep_DangKy_Them(New ESS.Objects.ESSDanhSachLuanVanThiNoTotNghiep With {.ID_sv = sv, .CoVan_duyet = False, .SinhVien_duyet = True})
            ' The second call for the same ID_sv must replace the first registration, not add
            ' another. One row remains, carrying the second call's CoVan_duyet of True.
            cls.CapNhat_XetTotNghiep_DangKy_Them(New ESS.Objects.ESSDanhSachLuanVanThiNoTotNghiep With {.ID_sv = sv, .CoVan_duyet = True, .SinhVien_duyet = True})
            Dim dt As DataTable = Connect.Query("SELECT CoVan_duyet FROM MARK_XetTotNghiep_DangKy WHERE ID_sv = ?", sv)
            Assert.Equal(1, dt.Rows.Count)
            Assert.True(CBool(dt.Rows(0)(0)))
        End Sub
    End Class
End Namespace
