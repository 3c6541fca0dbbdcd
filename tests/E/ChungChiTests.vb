Imports ESS.Bussines
Imports ESS.Objects
Imports ESSConnect

Namespace E
    ''' <summary>Certificates through LoaiChungChiDanhSachMon_Bussines and Diem_Bussines as the certificate screen calls them.</summary>
    <Collection("GiaoDien")>
    Public Class ChungChiTests
        ''' <summary>
        ''' xUnit builds a new instance for each test, so each test works on its own DuLieuE rows.
        ''' </summary>
        Private ReadOnly d As New DuLieuE

        <Fact>
        Public Sub TongHop_Dat_No_Mien()
            Dim mon1 As Integer = d.Mon("GDTC1", 1), mon2 As Integer = d.Mon("GDTC2", 2)
            ' Ties both subjects to certificate 1 for the test's programme, so the summary below
            ' covers exactly these two.
            Connect.ExecuteSql("INSERT INTO MARK_LoaiChungChiDanhSachMon_TC (ID_chung_chi, ID_dt, ID_mon) VALUES (1, ?, ?), (1, ?, ?)", d.ID_dt, mon1, d.ID_dt, mon2)
            Dim svDat As Integer = d.SinhVien("Dat"), svNo As Integer = d.SinhVien("No"), svMien As Integer = d.SinhVien("Mien")
            d.Diem(svDat, mon1, 3, 6) : d.Diem(svDat, mon2, 9)
            d.Diem(svNo, mon1, 8) : d.Diem(svNo, mon2, 3)
            ' The third student gets exemption rows for both subjects and no marks.
            Connect.ExecuteSql("INSERT INTO MARK_HocPhanMien (ID_sv, ID_dt, ID_mon, Mien) VALUES (?, ?, ?, 1), (?, ?, ?, 1)", svMien, d.ID_dt, mon1, svMien, d.ID_dt, mon2)

            Dim cc As New LoaiChungChiDanhSachMon_Bussines(d.ID_lop.ToString, 1)
            ' Lists the class's students that have no record yet for certificate 1; the
            ' Them_CapNhat_Xoa test shows the list shrinking when a record is added and growing
            ' back when it is removed. These rows feed Diem_Bussines.
            Dim dtSV As DataTable = cc.DSSV_ChuaXetTheoLanXet(1)
            Dim dt As DataTable = New Diem_Bussines("", 0, 0, "", d.ID_lop.ToString, d.ID_dt, dtSV, "").TongHopDiemMonChungChi(d.ID_dt, 1, 4, 4)
            Dim Dat As DataRow = dt.Select("ID_sv=" & svDat)(0), No As DataRow = dt.Select("ID_sv=" & svNo)(0)
            ' The best attempt counts, weighted by credits: (6*1 + 9*2) / 3 = 8.
            Assert.Equal(8.0, CDbl(Dat("TBCHT")))
            Assert.Equal("", Dat("Ly_do"))
            Assert.Equal(2, CInt(Dat("ID_xep_loai")))
            ' The failing student's 3 in GDTC2 puts that subject's code into the reason.
            Assert.Contains(d.Ma & "GDTC2", No("Ly_do").ToString)
            ' With both subjects exempt, the reason is "M" instead of a failing subject.
            Assert.Equal("M", dt.Select("ID_sv=" & svMien)(0)("Ly_do"))
        End Sub

        <Fact>
        Public Sub Them_CapNhat_Xoa()
            Dim sv As Integer = d.SinhVien("Cap")
            Dim cc As New LoaiChungChiDanhSachMon_Bussines(d.ID_lop.ToString, 2)
            ' The class's only student gets a certificate record, so the list of students without
            ' one for certificate 2 becomes empty.
            cc.ThemMoi_ESSChungChiTheoSinhVien(New ESSLoaiChungChiDanhSachMon With {.ID_sv = sv, .ID_dt = d.ID_dt, .ID_chung_chi = 2, .Lan_xet = "1", .ID_xep_loai = 3, .TBCHT = 7.2})
            Assert.Equal(0, cc.DSSV_ChuaXetTheoLanXet(2).Rows.Count)
            cc.CapNhat_ThongTin_ChungChi(sv, "Hội đồng A", #1/2/2024#, #3/4/2024#, #5/6/2024#)
            cc.CapNhat_SoVaoSo("CC0007", sv)
            Dim r As DataRow = cc.DSSV_DaXetTheoLanXet(2, "1").Rows(0)
            ' The ID_xep_loai 3 stored above comes back as the rank name "Khá".
            Assert.Equal("Khá", r("Xep_hang"))
            Assert.Equal("Hội đồng A", r("Hoi_dong_thi"))
            Assert.Equal("CC0007", r("So_vao_so"))
            ' The record was stored for round "1", so round "2" lists nobody.
            Assert.Equal(0, cc.DSSV_DaXetTheoLanXet(2, "2").Rows.Count)
            cc.Xoa_ESSChungChiTheoSinhVien(New ESSLoaiChungChiDanhSachMon With {.ID_sv = sv, .ID_dt = d.ID_dt, .ID_chung_chi = 2, .Lan_xet = "1"})
            Assert.Equal(1, cc.DSSV_ChuaXetTheoLanXet(2).Rows.Count)
        End Sub
    End Class
End Namespace
