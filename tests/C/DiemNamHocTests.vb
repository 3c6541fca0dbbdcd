Imports ESS.Bussines
Imports ESSConnect

Namespace C
    ''' <summary>Yearly mark summary and its classifications through Diem_Bussines as lorlaVia_TongHop_DiemNamHoc uses it.</summary>
    <Collection("GiaoDien")>
    Public Class DiemNamHocTests
        ''' <summary>
        ''' A new DuLieuC per test, since xUnit builds this class anew for each Fact.
        ''' </summary>
        Private ReadOnly d As New DuLieuC

        <Fact>
        Public Sub TongHopNam_PhanLoai()
            Dim a As Integer = d.SinhVien("NA"), b As Integer = d.SinhVien("NB")
            Dim m1 As Integer = d.Mon("N1", 3), m2 As Integer = d.Mon("N2", 2)
            ' a has both subjects in the year asked for: N1 in term 1 and N2 in term 2.
            d.Diem(a, m1, 1, "2021-2022", 9) : d.Diem(a, m2, 2, "2021-2022", 8.6)
            ' b failed N1 this year and passed N2 in the year before.
            d.Diem(b, m1, 1, "2021-2022", 3) : d.Diem(b, m2, 1, "2020-2021", 6)
            Dim cls As New Diem_Bussines(CalviNo.gobjUser.ID_dv, 0, d.ID_dt)
            Assert.Equal(2, cls.ESSMonHoc.Count)
            Dim dt As DataTable = cls.TongHop_DiemNamHoc(d.ID_lop.ToString, "2021-2022", 1, False, False)
            Dim ra As DataRow = dt.Select("ID_sv=" & a)(0), rb As DataRow = dt.Select("ID_sv=" & b)(0)
            Assert.Equal(4.0, CDbl(ra("TBCHT")))
            Assert.Equal("Xuất sắc", ra("Xep_loai"))
            ' N2 was taken in term 2 yet still has a letter in the term-1 yearly summary.
            Assert.Equal("A", ra("MC" & m2))
            ' B failed N1 this year; N2 of the year before counts only as accumulated.
            Assert.Equal(3.0, CDbl(rb("So_hoc_trinh")))
            Assert.Equal(1, CInt(rb("So_mon_no")))
            Assert.Equal(2.0, CDbl(rb("So_hoc_trinh_tl")))
            ' N2 alone makes up B's accumulation: 2 credits at 2.0.
            Assert.Equal(2.0, CDbl(rb("TBCTL")))
            Assert.True(IsDBNull(rb("M" & m2)))
            Dim lop As DataRow = cls.PhanLoaiHocTap_Lop(dt, d.ID_lop.ToString).Rows(0)
            Assert.Equal(2, CInt(lop("So_sv")))
            ' The class breakdown counts b's result as Kém.
            Assert.Equal(1, CInt(lop("Kém")))
            Dim mon As DataRow = cls.PhanLoaiHocTap_Mon(dt).Select("Ten_mon='Môn N1'")(0)
            Assert.Equal(1, CInt(mon("A")))
            ' N1 has one A, a's 9, and one F, b's 3.
            Assert.Equal(1, CInt(mon("F")))
            Dim kl As DataRow = cls.HienThi_ESSPhanLoaiKetQuaHocTap_KhoiLuongGiangDay(d.ID_he, "2021-2022").Rows(0)
            Assert.Equal(2, CInt(kl("So_mon")))
            ' 8 credits is a's 3 + 2 plus b's 3 for N1; b's N2 is from another year.
            Assert.Equal(8, CInt(kl("So_tin_chi")))
            ' Only a is classed Xuất sắc.
            Assert.Equal(1, CInt(kl("SL_XS")))
        End Sub
    End Class
End Namespace
