Imports ESS.Bussines
Imports ESSConnect

Namespace B
    ''' <summary>The rules the exam jobs rest on, through TochucThi_Bussines as the screens call it.</summary>
    <Collection("GiaoDien")>
    Public Class ToChucThiQuyTacTests
        ''' <summary>
        ''' xUnit builds this class anew for each Fact, so every test gets its own data set. The
        ''' school year passed is the one nine years back to eight years back, as two years joined
        ''' by a hyphen.
        ''' </summary>
        Private ReadOnly d As New DuLieuThi((Today.Year - 9) & "-" & (Today.Year - 8))

        <Fact>
        Public Sub DongTui_KhongNoiTiep_MoiTuiTuSoDau()
            Dim sv() As Integer = {d.SinhVien("A"), d.SinhVien("B"), d.SinhVien("C")}
            ' All three students sit one exam; the packing below uses only this exam's rows.
            Dim thi As Integer = d.Thi(d.Mon("M", 2), 1, sv)
            Dim cls As New TochucThi_Bussines(thi, False)
            Dim dt As New DataTable
            dt.Columns.Add("ID_phong_thi", GetType(Integer)) : dt.Columns.Add("Ten_phong") : dt.Columns.Add("So_sv", GetType(Integer))
            ' The room sizes 2 + 1 add up to the three students, so room assignment puts every
            ' student in a room.
            dt.Rows.Add(0, d.Ma & "-1", 2) : dt.Rows.Add(0, d.Ma & "-2", 1)
            cls.PhanPhongThi(thi, dt)
            Dim dv As DataView = cls.DanhSachSinhVienDongTuiThi(thi)
            ' The rows are sorted by room first, so envelopes are filled room by room: A and B in
            ' the first room, then C.
            dv.Sort = "ID_phong_thi,OrderBy,So_bao_danh"
            ' With these arguments, the expected rows below show envelopes numbered from 3, one
            ' envelope per room, and codes K05, K06 in envelope 3, then K05 again in envelope 4.
            ' Code numbering restarts in each envelope and is padded to two digits.
            cls.DongTuiThi_Automatic_PhongThi(cls.DanhSachPhongThi(thi), dv.ToTable, thi, 5, "K", 3, True)
            ' Ordering by So_bao_danh lines the rows up with the expected array.
            Dim kq As DataTable = Connect.Query("SELECT Tui_so, So_phach FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? ORDER BY So_bao_danh", thi)
            Assert.Equal({"3 K05", "3 K06", "4 K05"}, kq.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & " " & r(1).ToString).ToArray)
            ' Deleting an envelope puts its papers back on the packing list without code numbers.
            cls.XoaTuiThi(thi, 3)
            ' C stays packed in envelope 4, so only the two papers from envelope 3 come back.
            Assert.Equal(2, cls.DanhSachSinhVienDongTuiThi(thi).Count)
            Assert.Equal(0, cls.DanhSachSinhVienTheoTuiThi(thi, 3).Rows.Count)
        End Sub

        <Fact>
        Public Sub TrungLich_ChiSinhVienHaiMonCungCa()
            Dim a As Integer = d.SinhVien("A"), b As Integer = d.SinhVien("B")
            ' Both students sit M1 in the same round; a also sits M2 and b sits M3.
            d.Thi(d.Mon("M1", 2), 1, a, b)
            d.Thi(d.Mon("M2", 2), 1, a)
            Dim thi3 As Integer = d.Thi(d.Mon("M3", 2), 1, b)
            ' M3 moves to the afternoon, so b's two exams no longer share a session and only a
            ' clashes.
            Connect.ExecuteSql("UPDATE MARK_ToChucThi_TC SET Buoi = 'Chiều' WHERE ID_thi = ?", thi3)
            Dim dt As DataTable = New TochucThi_Bussines().DanhSachSinhVien_TrungLichThi(d.Ky_dang_ky)
            ' The clash gives a one row for each of the two exams in the shared session, and no
            ' row for b.
            Assert.Equal(2, dt.Rows.Count)
            Assert.True(dt.Rows.Cast(Of DataRow).All(Function(r) CInt(r("ID_sv")) = a))
        End Sub

        <Fact>
        Public Sub ThiBu_KhongCoSinhVienHoan_KhongThem()
            Dim a As Integer = d.SinhVien("A")
            Dim mon As Integer = d.Mon("M", 2)
            d.Thi(mon, 1, a)
            Dim cls As New TochucThi_Bussines
            ' Before any student has deferred, the resit call adds nothing and returns 0.
            Assert.Equal(0, cls.ThemMoi_ToChucThi_ThiBu(1, d.Nam_hoc, d.Ky_dang_ky, mon, 1, 2, Today, ""))
            ' The multi-table update marks every exam row of the subject as deferred, so the
            ' second call has students to move into a resit.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC ct JOIN MARK_ToChucThi_TC t ON t.ID_thi = ct.ID_thi SET ct.Hoan_thi = 1 WHERE t.ID_mon = ?", mon)
            Assert.NotEqual(0, cls.ThemMoi_ToChucThi_ThiBu(1, d.Nam_hoc, d.Ky_dang_ky, mon, 1, 2, Today, ""))
            ' The first exam plus the newly added resit exam give two exam rows for the subject.
            Assert.Equal(2, CInt(Connect.Scalar("SELECT COUNT(*) FROM MARK_ToChucThi_TC WHERE ID_mon = ?", mon)))
        End Sub
    End Class
End Namespace
