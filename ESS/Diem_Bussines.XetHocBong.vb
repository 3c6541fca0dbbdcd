Namespace ESS.Bussines
    Partial Public Class Diem_Bussines
        ''' <summary>
        ''' Term summary for the scholarship review, one row per student with marks in the term:
        ''' credit-weighted averages of the Lan_thi attempt marks on the 4- and 10-point scales
        ''' (rounded to So_le digits), credits taken and passed, failed subjects and subjects below
        ''' C. Subjects left out of the average (Khong_tinh_TBCHT) only count as a failed
        ''' certificate subject. Exams of a summer term are taken only when Ky_phu is 1.
        ''' </summary>
        Public Function TongHopDiemHocKy_XetHocBong_V2022(ByVal Lan_thi As Integer, ByVal So_le As Integer, ByVal Ky_phu As Integer, ByVal Lan_xet As Integer,
                                                          ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Thang4 As Boolean) As DataTable
            Dim dtMon As DataTable = HocPhanSinhVien("IFNULL(t.Hoc_ky_thi, d.Hoc_ky) = ? AND IFNULL(t.Nam_hoc_thi, d.Nam_hoc) = ? AND IFNULL(t.Ky_phu, 0) <= ?",
                                                     Hoc_ky, Nam_hoc, Ky_phu)
            Dim kq As New DataTable
            kq.Columns.Add("ID_sv", GetType(Integer))
            For Each c As String In {"TBCHT", "TBCHT10", "Tong_so_tin_chi_dk", "So_tc_tichluy"}
                kq.Columns.Add(c, GetType(Double))
            Next
            kq.Columns.Add("So_mon_no", GetType(Integer))
            kq.Columns.Add("So_mon_duoi_C", GetType(Integer))
            kq.Columns.Add("Khong_dat_mon_chung_chi", GetType(Boolean))
            For Each sv In dtMon.AsEnumerable().GroupBy(Function(r) CInt(r("ID_sv")))
                Dim Tin_chi As Double = 0, Tong4 As Double = 0, Tong10 As Double = 0, Tich_luy As Double = 0
                Dim So_no As Integer = 0, Duoi_C As Integer = 0, Chung_chi As Boolean = False
                For Each m As DataRow In sv
                    Dim cot As String = "TBCMH" & Lan_thi
                    Dim Diem As Double = If(m.Table.Columns.Contains(cot) AndAlso Not IsDBNull(m(cot)), CDbl(m(cot)), 0)
                    If CBool(m("Khong_tinh_TBCHT")) Then
                        If Diem < 4 Then Chung_chi = True
                        Continue For
                    End If
                    Dim tc As Double = CDbl(m("So_hoc_trinh"))
                    Dim Diem4 As Double = QuyDoiDiemSo(QuyDoiDiemChu(Diem))
                    Tin_chi += tc
                    Tong4 += Diem4 * tc
                    Tong10 += Diem * tc
                    If Diem < 4 Then So_no += 1 Else Tich_luy += tc
                    If Diem4 < 2 Then Duoi_C += 1
                Next
                kq.Rows.Add(sv.Key, If(Tin_chi > 0, Math.Round(Tong4 / Tin_chi, So_le), 0), If(Tin_chi > 0, Math.Round(Tong10 / Tin_chi, So_le), 0),
                            Tin_chi, Tich_luy, So_no, Duoi_C, Chung_chi)
            Next
            Return kq
        End Function
    End Class
End Namespace
