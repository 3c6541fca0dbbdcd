Imports CalviNo
Imports ESS.Bussines
Imports ESSConnect

Namespace A2
    ''' <summary>Section students through the registration classes.</summary>
    <Collection("GiaoDien")>
    Public Class DanhSachLopTinChiTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy, mID_mon_tc As Integer
        Private mLop() As Integer
        Private ReadOnly mSv(1) As Integer

        Public Sub New()
            mKy = d.KyDangKy(1, 1)
            mID_mon_tc = d.HocPhan(mKy, "DS", 2, mLop)
            mSv(0) = d.SinhVien("An")
            mSv(1) = d.SinhVien("Binh")
            d.DangKy(mSv(0), mLop(0))
            d.DangKy(mSv(1), mLop(0))
            Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET ID_bien_lai=0 WHERE ID_sv=?", mSv(1))
        End Sub

        <Fact>
        Public Sub LopDaDangKy_VaThoiKhoaBieu()
            Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, Thu, Tiet, So_tiet, Tu_ngay, Den_ngay) VALUES (?, 1, 0, 3, '2024-01-08', '2024-04-30')", mLop(0))
            Dim p As New PortalDangKyLopTinChi_Bussines
            Dim lop As DataTable = p.DanhSachLopDaDangKy(mSv(0), mKy, "")
            Assert.Equal(1, lop.Rows.Count)
            Assert.Equal(38, CInt(lop.Rows(0)("Con_trong")))
            Dim tkb As DataTable = p.TKBLopDaDangKy(mSv(0), mKy, "")
            Assert.Equal(1, tkb.Rows.Count)
            Assert.Equal(3, CInt(tkb.Rows(0)("So_tiet")))
        End Sub
    End Class
End Namespace
