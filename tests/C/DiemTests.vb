Imports ESS.Bussines
Imports ESS.Objects
Imports ESSConnect

Namespace C
    ''' <summary>Marks and transcripts through the business classes the transcript screens call.</summary>
    <Collection("GiaoDien")>
    Public Class DiemTests
        Private ReadOnly d As New DuLieuC

        <Fact>
        Public Sub HocPhan_VaChiTietTheoMon()
            Dim sv As Integer = d.SinhVien("A")
            Dim mon As Integer = d.Mon("TOAN", 3)
            Dim id As Integer = d.Diem(sv, mon, 1, "2020-2021", 8.2)
            Dim ID_tp As Integer = Connect.Insert("INSERT INTO MARK_ThanhPhanDiem (Ky_hieu, Ten_thanh_phan) VALUES ('CC', 'Chuyên cần')")
            ' A component mark of 9, weighted 30, is attached to the subject mark just added.
            Connect.ExecuteSql("INSERT INTO MARK_DiemThanhPhan_TC (ID_diem, ID_thanh_phan, Ty_le, Hoc_ky_TP, Nam_hoc_TP, Diem) VALUES (?, ?, 30, 1, '2020-2021', 9)", id, ID_tp)
            Dim hp As DataRow = Diem_Bussines.HienThi_BangDiemHocPhanSinhVien(CalviNo.gobjUser.ID_dv, sv).Rows(0)
            Assert.Equal(mon, CInt(hp("ID_mon")))
            Assert.Equal(3.0, CDbl(hp("So_hoc_trinh")))
            ' A subject mark of 8.2 converts to B+.
            Assert.Equal("B+", hp("Diem_chu"))
            Dim cls As New Diem_Bussines
            Assert.Equal("CC", cls.HienThi_ThanhPhanMon_TheoMon("P1", sv, mon, 1, "2020-2021", 0).Rows(0)("Ky_hieu"))
            Dim ct As DataRow = cls.HienThi_BangDiemChiTietSinhVien_TheoMon("P1", sv, mon, 1, "2020-2021", 0).Rows(0)
            Assert.Equal(9.0, CDbl(ct("Diem")))
            ' 3.5 matches the B+ of the 8.2 mark, while Diem is the component's 9.
            Assert.Equal(3.5, CDbl(ct("Diem_so")))
        End Sub

        <Fact>
        Public Sub ThemCapNhatXoaDiem()
            Dim sv As Integer = d.SinhVien("B")
            Dim mon As Integer = d.Mon("LY", 2)
            Dim cls As New Diem_Bussines
            Dim dv As String = CalviNo.gobjUser.ID_dv
            ' CheckExist_svDiem returns 0 when the record is absent and the record's ID once
            ' added.
            Assert.Equal(0, cls.CheckExist_svDiem(dv, sv, mon, d.ID_dt))
            Dim id As Integer = cls.ThemMoi_ESSDiem(New ESSDiem With {.ID_dv = dv, .ID_sv = sv, .ID_mon = mon, .ID_dt = d.ID_dt, .Hoc_ky = 2, .Nam_hoc = "2020-2021"})
            Assert.Equal(id, cls.CheckExist_svDiem(dv, sv, mon, d.ID_dt))
            Dim thi As New ESSDiemThi With {.Hoc_ky_thi = 2, .Nam_hoc_thi = "2020-2021", .Lan_thi = 1, .Diem_thi = 3, .TBCMH = 3, .Diem_chu = cls.QuyDoiDiemChu(3)}
            cls.ThemMoi_ESSDiemThi(id, thi)
            Assert.Equal(1, cls.CheckExist_svDiemThi_ImportDulieu(id, 1, 2, "2020-2021", False))
            ' The last argument flips the result for the same exam row: 1 with False, 0 with True.
            Assert.Equal(0, cls.CheckExist_svDiemThi_ImportDulieu(id, 1, 2, "2020-2021", True))
            thi.TBCMH = 6.6 : thi.Diem_chu = cls.QuyDoiDiemChu(6.6)
            cls.CapNhat_ESSDiemThi(thi, id, 1)
            ' Raising TBCMH to 6.6 changes the letter shown on the transcript to C+.
            Assert.Equal("C+", Diem_Bussines.HienThi_BangDiemHocPhanSinhVien(dv, sv).Rows(0)("Diem_chu"))
            cls.Xoa_ESSDiemThi(id, 2, "2020-2021", 1, False)
            ' After attempt 1 is deleted, the check finds no exam row.
            Assert.Equal(0, cls.CheckExist_svDiemThi_ImportDulieu(id, 1, 2, "2020-2021", False))
        End Sub

        <Fact>
        Public Sub QuyDoiDiemChu_Nguong()
            Dim cls As New Diem_Bussines
            ' 8.5 is already A, so the lower edge belongs to the higher band.
            Assert.Equal("A", cls.QuyDoiDiemChu(8.5))
            Assert.Equal("B", cls.QuyDoiDiemChu(7.9))
            Assert.Equal("D", cls.QuyDoiDiemChu(4))
            ' 4 is still D and 3.9 falls to F.
            Assert.Equal("F", cls.QuyDoiDiemChu(3.9))
        End Sub

        <Fact>
        Public Sub ChuyenDiemChuyenNganh()
            Dim sv As Integer = d.SinhVien("C")
            Dim mon As Integer = d.Mon("HOA", 2)
            ' ID_dt 0 puts the mark under a programme other than d.ID_dt, so it shows on the
            ' other-major list.
            Dim id As Integer = d.Diem(sv, mon, 1, "2021-2022", 7, 0)
            Dim cls As New Diem_Bussines
            Dim khac As DataTable = cls.HienThi_BangDiemHocPhanSinhVien_KhacChuyenNganh(CalviNo.gobjUser.ID_dv, sv, d.ID_dt)
            Assert.Equal(id, CInt(khac.Rows(0)("ID_diem")))
            Assert.False(CBool(khac.Rows(0)("Chon")))
            ' The given SQL of the move (frmEDU_ChuyenDiemChuyenNganh.10).
            Call New DanhMuc_Bussines().Execute("UPDATE MARK_DIEM_TC SET ID_dt=" & d.ID_dt & " WHERE ID_diem=" & id)
            Assert.Equal(0, cls.HienThi_BangDiemHocPhanSinhVien_KhacChuyenNganh(CalviNo.gobjUser.ID_dv, sv, d.ID_dt).Rows.Count)
            ' After the move, the personal transcript for d.ID_dt holds the one mark.
            Assert.Equal(1, New BangDiemCaNhan_Bussines(CalviNo.gobjUser.ID_dv, sv, d.ID_dt, 0, "", False).BangDiem.Rows.Count)
        End Sub

        <Fact>
        Public Sub BangDiemTheoKy_DiemRenLuyenCuaKy()
            Dim sv As Integer = d.SinhVien("D")
            d.Diem(sv, d.Mon("SU", 2), 1, "2020-2021", 5.2)
            d.Diem(sv, d.Mon("DIA", 3), 2, "2020-2021", 9)
            ' The conduct score exists only for term 2.
            Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 2, '2020-2021', 82)", sv)
            Dim dt As DataTable = New Diem_Bussines().HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy(sv)
            ' There is one row per exam term.
            Assert.Equal(2, dt.Rows.Count)
            Dim ky2 As DataRow = dt.Select("Hoc_ky_thi=2")(0)
            Assert.Equal(82.0, CDbl(ky2("Tong_Diem_RL")))
            ' Term 2's best subject mark, the 9, gives 4.0.
            Assert.Equal(4.0, CDbl(ky2("Diem_so_max")))
            ' Term 1 has no conduct score, so the field stays DBNull.
            Assert.True(IsDBNull(dt.Select("Hoc_ky_thi=1")(0)("Tong_Diem_RL")))
        End Sub
    End Class
End Namespace
