Imports ESS.Bussines
Imports ESSConnect

Namespace A2
    ''' <summary>Registration statistics, cancelling sections and moving students (jobs A58–A60), through LopTinChi_Bussines.</summary>
    <Collection("GiaoDien")>
    Public Class ThongKeDangKyTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy, mID_mon_tc As Integer
        Private mLop() As Integer
        Private ReadOnly mSv(2) As Integer

        Public Sub New()
            mKy = d.KyDangKy(1, 2)
            mID_mon_tc = d.HocPhan(mKy, "TK", 2, mLop)
            For i As Integer = 0 To 2
                mSv(i) = d.SinhVien("SV" & i)
                d.DangKy(mSv(i), mLop(0))
            Next
            d.DangKy(mSv(0), mLop(1))
        End Sub

        Private Function ThongKe() As DataTable
            Return (New LopTinChi_Bussines).HienThi_ESSLopSVDangKyTinChi(2, d.Nam_hoc, d.ID_he, 0, 61, 0, d.ID_lop.ToString)
        End Function

        <Fact>
        Public Sub A58_ThongKe_SoSinhVienTheoLop()
            Dim dt As DataTable = ThongKe()
            Assert.Equal(2, dt.Rows.Count)
            Dim v As DataView = dt.DefaultView
            v.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)>=So_sv_min AND Dot=1"
            Assert.Equal(1, v.Count)
            Assert.Equal(mLop(0), CInt(v(0)("ID_lop_tc")))
            Assert.Equal(3, CInt(v(0)("So_sv_dang_ky")))
            Assert.Equal("TK-" & d.Ma & " (N01)", v(0)("Ten_lop").ToString)
            ' Another cohort's classes are outside the courses' scope.
            Assert.Equal(0, (New LopTinChi_Bussines).HienThi_ESSLopSVDangKyTinChi(2, d.Nam_hoc, d.ID_he, 0, 59, 0, "").Rows.Count)
        End Sub

        <Fact>
        Public Sub A59_HuyLop_VaKhoiPhuc()
            Dim ob As New LopTinChi_Bussines(0)
            ob.CapNhat_ESSHuyLop(mLop(1), 1, "Ít sinh viên")
            Dim r As DataRow = ThongKe.Select("ID_lop_tc=" & mLop(1))(0)
            Assert.Equal(1, CInt(r("Huy_lop")))
            Assert.Equal("Ít sinh viên", r("Ly_do").ToString)
            ob.CapNhat_ESSHuyLop(mLop(1), 0, "")
            Assert.Equal(0, CInt(ThongKe.Select("ID_lop_tc=" & mLop(1))(0)("Huy_lop")))
        End Sub

        <Fact>
        Public Sub A60_ChuyenLop_SinhVienDaCoOLopDenKhongBiTrung()
            Dim ob As New LopTinChi_Bussines
            ob.Chuyen_Lop(mKy, mID_mon_tc, mLop(0), mLop(1), "", 0)
            Dim dt As DataTable = ThongKe()
            Assert.Equal(0, CInt(dt.Select("ID_lop_tc=" & mLop(0))(0)("So_sv_dang_ky")))
            Assert.Equal(3, CInt(dt.Select("ID_lop_tc=" & mLop(1))(0)("So_sv_dang_ky")))
            Assert.Equal(1, CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_sv=? AND ID_lop_tc=? AND Huy_dang_ky=0", mSv(0), mLop(1))))
            Assert.Equal(mKy, ob.Ky_dang_ky(1, 2, d.Nam_hoc))
        End Sub
    End Class
End Namespace
