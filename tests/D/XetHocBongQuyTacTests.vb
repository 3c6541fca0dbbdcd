Imports ESS.Bussines

Namespace D
    ''' <summary>The grading and ranking rules of the scholarship review (DanhSachHocBong_Bussines).</summary>
    Public Class XetHocBongQuyTacTests
        ''' <summary>
        ''' Each column's type comes from the first row's value in that column: 1 gives Integer, 3.8
        ''' gives Double, False gives Boolean. Later rows must use the same types in the same order.
        ''' With no rows at all, dong(0) throws.
        ''' </summary>
        Private Shared Function Bang(ByVal cot() As String, ByVal ParamArray dong()() As Object) As DataTable
            Dim dt As New DataTable
            For i As Integer = 0 To cot.Length - 1
                dt.Columns.Add(cot(i), dong(0)(i).GetType)
            Next
            For Each r In dong
                ' Each inner Object array is passed whole as the values of one row.
                dt.Rows.Add(r)
            Next
            Return dt
        End Function

        ''' <summary>Students 1–4: excellent; excellent but disciplined; excellent with a failed subject; good marks, poor conduct.</summary>
        Private Function Xet(ByVal Thang4 As Boolean, ByVal TBCHT As String, ByRef So_luong As Integer) As DataTable
            Dim sv As DataTable = Bang({"ID_sv"}, {1}, {2}, {3}, {4})
            Dim diem As DataTable = Bang({"ID_sv", "TBCHT", "TBCHT10", "Tong_so_tin_chi_dk", "So_mon_no", "So_mon_duoi_C", "So_tc_tichluy", "Khong_dat_mon_chung_chi"},
                                         {1, 3.8, 9.1, 15, 0, 0, 15, False}, {2, 3.9, 9.2, 15, 0, 0, 15, False}, {3, 3.7, 9.0, 15, 1, 1, 12, False}, {4, 3.3, 8.2, 15, 0, 0, 15, False})
            Dim kl As DataTable = Bang({"ID_sv", "Xu_ly_ky_luat"}, {2, "Khiển trách"})
            Dim rl As DataTable = Bang({"ID_SV", "Tong_diem"}, {1, 92}, {2, 95}, {3, 95}, {4, 60})
            ' The tests read So_luong after this call, so they depend on DanhSachSV_XetHocBong
            ' writing the count back through the ByRef parameter.
            Return New DanhSachHocBong_Bussines().DanhSachSV_XetHocBong(sv, diem, kl, rl, 1, "2020-2021", So_luong, Thang4, TBCHT, "")
        End Function

        <Fact>
        Public Sub KyLuat_NoMon_RenLuyenKem_KhongDat()
            Dim n As Integer
            Dim kq As DataTable = Xet(True, "", n)
            Assert.Equal(1, n)
            ' The Dat_hb column is read in row order, students 1 to 4, and its single True agrees
            ' with n = 1.
            Assert.Equal({True, False, False, False}, kq.Rows.Cast(Of DataRow).Select(Function(r) CBool(r("Dat_hb"))).ToArray)
            ' The grade is the lower of study (4-point 3.3: very good) and conduct (60: none).
            Assert.Equal(4, CInt(kq.Rows(3)("ID_xep_loai_hb")))
            Assert.Equal(2, CInt(kq.Rows(3)("ID_xep_loai_HT")))
        End Sub

        <Fact>
        Public Sub Thang10_DiemToiThieu()
            Dim n As Integer
            ' 9.5 is above every 10-point mark (the highest is 9.2), so nobody passes. At 9.0,
            ' student 1 (9.1) passes, while 2 and 3 stay out for discipline and a failed subject.
            Dim kq As DataTable = Xet(False, "9.5", n)
            Assert.Equal(0, n)
            kq = Xet(False, "9.0", n)
            Assert.Equal(1, n)
            ' Row 0 is student 1, whose study grade is 1.
            Assert.Equal(1, CInt(kq.Rows(0)("ID_xep_loai_HT")))
        End Sub

        <Fact>
        Public Sub XuatVaTien_TheoThuHang()
            Dim pl As DataTable = Bang({"ID_he", "ID_xep_loai_hb", "HB_HT", "Phan_tram_HB"}, {7, 1, "1,000,000", 100}, {7, 2, "800,000", 50})
            Dim dt As DataTable = Bang({"ID_sv", "Dat_hb", "ID_xep_loai_hb", "TBCHT_HB", "TBCHT10_HB", "Tong_diem_rl", "HB_HT"},
                                       {1, True, 2, 3.5, 8.5, 85, 0}, {2, True, 1, 3.7, 9.0, 90, 0}, {3, True, 1, 3.9, 9.3, 91, 0}, {4, False, 1, 4.0, 9.9, 99, 0})
            Dim bus As New DanhSachHocBong_Bussines()
            ' dt.Copy gives each call a fresh table, so HB_HT written by one call does not feed
            ' the next.
            Dim kq As DataTable = bus.XetHocBong_Xuat_HB(7, dt.Copy, pl, 2, True, 1)
            ' Students 2 and 3 (grade 1) get 1,000,000. Student 1 (grade 2) gets nothing, and
            ' neither does student 4, whose Dat_hb is False despite the best marks.
            Assert.Equal({"0", "1000000", "1000000", "0"}, kq.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("HB_HT")).ToString).ToArray)
            ' 12,000,000 pays five months to the two excellent students (10,000,000) but not 400,000 x 5 more.
            kq = bus.XetHocBong_Tien_HB(7, dt.Copy, pl, 11900000, True, 1)
            Assert.Equal({"0", "1000000", "1000000", "0"}, kq.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("HB_HT")).ToString).ToArray)
            kq = bus.XetHocBong_Tien_HB(7, dt.Copy, pl, 12000000, True, 1)
            ' Student 1, grade 2, gets 800,000 at Phan_tram_HB 50, which is 400,000.
            Assert.Equal("400000", CDbl(kq.Rows(0)("HB_HT")).ToString)
        End Sub
    End Class
End Namespace
