Imports ESS.Bussines
Imports ESSConnect

Namespace C
    ''' <summary>Criteria dialog, conduct scores and subject statistics.</summary>
    <Collection("GiaoDien")>
    Public Class ManHinhTests
        Private ReadOnly d As New DuLieuC

        <Fact>
        Public Sub TieuChiXetLenLop_Ghi()
            Dim f As New CalviNo.frmEdu_TieuChiXetLenLop
            f.Show()
            f.chkTBCTL_Nam3.Checked = True
            f.txtTBCTL_Nam3.Text = "1.7"
            f.cmdSave.PerformClick()
            f.Close()
            Dim ts As New ThamSoHeThong_Bussines
            Assert.True(ts.Doc_tham_so_Active("NamThu3_TBCTL"))
            Assert.Equal(1.7, Val(ts.Doc_tham_so("NamThu3_TBCTL")))
        End Sub

        <Fact>
        Public Sub TieuChiXetLenLop_OTrong_KhongGhiGi()
            Dim ts As New ThamSoHeThong_Bussines
            Dim truoc As Double = Val(ts.Doc_tham_so("NamThu3_TBCTL"))
            Dim f As New CalviNo.frmEdu_TieuChiXetLenLop
            f.Show()
            f.chkTBCTL_Nam3.Checked = True
            f.txtTBCTL_Nam3.Text = (truoc + 0.1).ToString
            f.txtTBCMH.Text = ""
            f.cmdSave.PerformClick()
            f.Close()
            Assert.Contains("nhập số", CalviNo.mdlMsg.ThongbaoCuoi)
            Assert.Equal(truoc, Val(ts.Doc_tham_so("NamThu3_TBCTL")))
        End Sub

        <Fact>
        Public Sub DiemRenLuyenNam()
            Dim sv As Integer = d.SinhVien("RL")
            Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 1, '2022-2023', 85), (?, 2, '2022-2023', 92), (?, 1, '2021-2022', 40)", sv, sv, sv)
            Dim r As DataRow = New DiemRenLuyen_Bussines(d.ID_lop.ToString).TongHop_DiemRenLuyenNam("2022-2023").Rows(0)
            Assert.Equal(85.0, CDbl(r("Tong_diem_ky1")))
            Assert.Equal(92.0, CDbl(r("Tong_diem_ky2")))
            Assert.Equal(88.5, CDbl(r("Tong_diem")))
            Assert.Equal("Tốt", r("Xep_loai"))
        End Sub

        <Fact>
        Public Sub ChuanDauRa()
            Dim a As Integer = d.SinhVien("TA"), b As Integer = d.SinhVien("TB")
            d.SinhVien("TC")
            Dim mon As Integer = d.Mon("TOEIC", 0)
            d.Diem(a, mon, 1, "2022-2023", 7) : d.Diem(b, mon, 1, "2022-2023", 4)
            Dim mh As New MonHoc_Bussines
            Dim tk As DataRow = mh.ThongKe_MonChuan_DauRa_TOEIC(mon, 5, d.ID_lop.ToString).Rows(0)
            Assert.Equal(3, CInt(tk("So_sv")))
            Assert.Equal(1, CInt(tk("So_dat")))
            Assert.Equal(1, CInt(tk("So_khong_dat")))
            Assert.Equal(1, CInt(tk("So_chua_hoc")))
            Assert.Equal(2, mh.DanhSachSihVien_ChuaDatMonChuan_DauRa_TOEIC(mon, 5, d.ID_lop.ToString).Rows.Count)
            Assert.Equal(d.Ma & "TA", mh.DanhSachSihVien_DatMonChuan_DauRa_TOEIC(mon, 5, d.ID_lop.ToString).Rows(0)("Ma_sv"))
        End Sub
    End Class
End Namespace
