Imports CalviNo
Imports ESS.Bussines
Imports ESSConnect

Namespace A2
    ''' <summary>Section students (jobs A34–A36, A45–A48): the section tree, the transfer dialog and the registration classes.</summary>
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

        ''' <summary>The section tree on a form, showing the test's round, with the node of section ID_lop_tc selected.</summary>
        Private Function Cay(ByVal ID_lop_tc As Integer) As TreeViewLopTinChi
            Dim f As New Form
            Dim trv As New TreeViewLopTinChi
            f.Controls.Add(trv)
            f.Show()
            trv.cmbHoc_ky.SelectedValue = 1
            trv.cmbNam_hoc.SelectedValue = d.Nam_hoc
            trv.cmbKy_dang_ky.SelectedValue = mKy
            For Each n As TreeNode In trv.trvLop.Nodes
                For Each c As TreeNode In n.Nodes
                    If CInt(CType(c.Tag, DataRow)("ID_lop_tc")) = ID_lop_tc Then trv.trvLop.SelectedNode = c
                Next
            Next
            Return trv
        End Function

        <Fact>
        Public Sub A34_CayLopTinChi_DanhSachSinhVien()
            Dim trv = Cay(mLop(0))
            Assert.Equal(mID_mon_tc, trv.ID_mon_tc)
            Assert.Equal("Môn DS|" & d.Ma & "DS|3", trv.Ten_mon)
            Assert.Equal("DS-" & d.Ma & " (N01)", trv.Ten_lop_tc)
            Assert.Equal(61, trv.Khoa_hoc)
            Dim dt As DataTable = New DanhSachLopTinChi_Bussines(trv.ID_mon_tc, trv.ID_lop_tc, "admin", 0).Danh_sach_sinh_vien()
            Assert.Equal(2, dt.Rows.Count)
            dt.DefaultView.RowFilter = "ID_bien_lai>0"
            Assert.Equal(1, dt.DefaultView.Count)
            Assert.Equal(d.Ma & "An", dt.DefaultView(0)("Ma_sv").ToString)
            ' The other section of the course is offered as the transfer target.
            Assert.Equal(1, trv.dtLopTC_Chon.Rows.Count)
            Assert.Equal(mLop(1), CInt(trv.dtLopTC_Chon.Rows(0)("ID_lop_tc")))
            trv.FindForm.Close()
        End Sub

        <Fact>
        Public Sub A35_XoaDangKy()
            Dim cls As New DanhSachLopTinChi_Bussines(mID_mon_tc, mLop(0), "admin", 0)
            cls.Xoa_ESSDanhSachLopTinChi_Mon(mSv(1).ToString, mLop(0))
            Assert.Equal(1, cls.Danh_sach_sinh_vien().Rows.Count)
        End Sub

        <Fact>
        Public Sub A36_ChuyenLop_QuaHopThoaiLopDich()
            Dim trv = Cay(mLop(0))
            Dim frm As New lorlaVia_DanhSachLopTinChi_New(mSv(0) & "," & mSv(1), trv.dtLopTC_Chon)
            frm.Show()
            CType(frm.grvHocPhan.DataSource, DataView)(0)("Chon") = True
            frm.cmdAdd.PerformClick()
            Assert.Equal(1, CInt(frm.Tag))
            Dim cls As New DanhSachLopTinChi_Bussines(mID_mon_tc, mLop(0), "admin", 0)
            For Each id As Integer In mSv
                cls.CapNhat_HuyDangKyHocPhan(id, mLop(0), True)
            Next
            Assert.Equal(0, cls.Danh_sach_sinh_vien().Rows.Count)
            Assert.Equal(2, New DanhSachLopTinChi_Bussines(mID_mon_tc, mLop(1), "admin", 0).Danh_sach_sinh_vien().Rows.Count)
            trv.FindForm.Close()
        End Sub

        <Fact>
        Public Sub A45_DangKyLai_KhongTaoTrung()
            Dim cls As New DanhSachLopTinChi_Bussines
            cls.CapNhat_HuyDangKyHocPhan(mSv(0), mLop(0), True)
            Assert.Equal(1, cls.DanhSachLopTinChi_TonTai(mLop(0), mSv(0)).Rows.Count)
            cls.CapNhat_ESSLopTinChi_TheoSinhVien(mSv(0), mLop(0))
            Assert.Equal(2, New DanhSachLopTinChi_Bussines(mID_mon_tc, mLop(0), "admin", 0).Danh_sach_sinh_vien().Rows.Count)
            Assert.False(cls.KiemTraTonTai_ESSDanhSachLopTinChi_Import(mSv(0), mLop(1)))
            cls.ThemMoi_ESSDanhSachLopTinChi(New ESS.Objects.ESSDanhSachLopTinChi With {.ID_sv = mSv(0), .ID_lop_tc = mLop(1), .Hoc_lai = 1})
            Assert.True(cls.KiemTraTonTai_ESSDanhSachLopTinChi_Import(mSv(0), mLop(1)))
        End Sub

        <Fact>
        Public Sub A48_LopDaDangKy_VaThoiKhoaBieu()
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
