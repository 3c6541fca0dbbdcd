Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Area E's part of the marks class: the whole-course transcript of a graduate and the summary
    ''' of the certificate subjects, over the marks tables (MARK_Diem_TC, MARK_DiemThi_TC).
    ''' </summary>
    Partial Public Class Diem_Bussines
        ''' <summary>The programme(s) (comma list) and the students the graduation calls work on.</summary>
        Private mTN_ID_dt As String = "0"
        Private mTN_dtSV As DataTable

#Region "Khoi tao"
        ''' <summary>Second-major review: level, unit, department, term, classes, programme, students.</summary>
        Public Sub New(ByVal ID_he As Integer, ByVal ID_dv As String, ByVal ID_Bomon As Integer, ByVal Hoc_ky As Integer,
                       ByVal Nam_hoc As String, ByVal dsID_lop As String, ByVal ID_dt As String, ByVal dtSV As DataTable)
            mTN_ID_dt = ID_dt
            mTN_dtSV = dtSV
        End Sub

        ''' <summary>Certificates and scholarships: unit, two numbers and a text left to the caller, classes,
        ''' programme, students, and a last text.</summary>
        Public Sub New(ByVal ID_dv As String, ByVal So1 As Integer, ByVal So2 As Integer, ByVal Chuoi1 As String,
                       ByVal dsID_lop As String, ByVal ID_dt As Integer, ByVal dtSV As DataTable, ByVal Chuoi2 As String)
            mTN_ID_dt = ID_dt.ToString
            mTN_dtSV = dtSV
        End Sub

        ''' <summary>Exempt subjects: unit, department, term, classes, programme, students; each student
        ''' row gets its whole-course results (TongKetToanKhoa).</summary>
        Public Sub New(ByVal ID_dv As String, ByVal ID_Bomon As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String,
                       ByVal dsID_lop As String, ByVal ID_dt As String, ByVal dtSV As DataTable)
            mTN_ID_dt = ID_dt
            mTN_dtSV = dtSV
            TongKetToanKhoa()
        End Sub

        ''' <summary>Master's transcripts: level, unit, student, programme, term.</summary>
        Public Sub New(ByVal ID_he As Integer, ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_dt As String,
                       ByVal Hoc_ky As Integer, ByVal Nam_hoc As String)
            mTN_ID_dt = ID_dt
        End Sub
#End Region

#Region "Bang diem toan khoa"
        ''' <summary>
        ''' One row per subject of the programme the student has a mark in, with the best attempt:
        ''' So_thu_tu, Hoc_ky (term of the programme), Ky_hieu, Ten_mon, So_hoc_trinh, Khong_tinh_TBCHT, TBCMH,
        ''' Lan_thi (the last attempt), Diem4 (also as Diem_so), Diem_chu.
        ''' </summary>
        Public Function BangDiemSinhVienToanKhoa_TotNghiep(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String,
                                                           ByVal Loai As Object) As DataTable
            Dim dt As DataTable = Connect.Query("SELECT 0 AS So_thu_tu, ct.Ky_thu AS Hoc_ky, mh.ID_mon, mh.Ky_hieu, mh.Ten_mon, mh.Ten_tieng_anh," &
                " ct.So_hoc_trinh, ct.Khong_tinh_TBCHT, MAX(t.TBCMH) AS TBCMH, MAX(t.Lan_thi) AS Lan_thi" &
                " FROM PLAN_ChuongTrinhDaoTaoChiTiet ct INNER JOIN MARK_MonHoc mh ON ct.ID_mon = mh.ID_mon" &
                " INNER JOIN MARK_Diem_TC d ON d.ID_mon = ct.ID_mon AND d.ID_sv = ?" &
                " INNER JOIN MARK_DiemThi_TC t ON t.ID_diem = d.ID_diem" &
                " WHERE FIND_IN_SET(ct.ID_dt, ?) AND (? = 0 OR ct.Ky_thu = ?)" &
                " GROUP BY ct.Ky_thu, mh.ID_mon, mh.Ky_hieu, mh.Ten_mon, mh.Ten_tieng_anh, ct.So_hoc_trinh, ct.Khong_tinh_TBCHT" &
                " ORDER BY ct.Ky_thu, mh.Ky_hieu", ID_sv, mTN_ID_dt.Replace(" ", ""), Hoc_ky, Hoc_ky)
            dt.Columns.Add("Diem_chu", GetType(String))
            dt.Columns.Add("Diem4", GetType(Double))
            dt.Columns.Add("Diem_so", GetType(Double), "Diem4")
            For i As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(i)("So_thu_tu") = i + 1
                If IsDBNull(dt.Rows(i)("TBCMH")) Then Continue For
                dt.Rows(i)("Diem_chu") = QuyDoiDiemChu(CDbl(dt.Rows(i)("TBCMH")))
                dt.Rows(i)("Diem4") = QuyDoiDiemSo(dt.Rows(i)("Diem_chu").ToString)
            Next
            Return dt
        End Function

        ''' <summary>
        ''' Adds to each student row the results over the subjects of the student's transcript (best
        ''' attempt, weighted by credits, subjects left out of the average excepted): TBCHT (4-point),
        ''' TBCHT10, its grade XEP_hang and PhanTram_ThiLai, the percent of credits sat more than once.
        ''' </summary>
        Private Sub TongKetToanKhoa()
            For Each c As String In {"TBCHT", "TBCHT10", "PhanTram_ThiLai", "XEP_hang"}
                If Not mTN_dtSV.Columns.Contains(c) Then mTN_dtSV.Columns.Add(c, If(c = "XEP_hang", GetType(String), GetType(Double)))
            Next
            For Each sv As DataRow In mTN_dtSV.Rows
                Dim Tong4 As Double = 0, Tong10 As Double = 0, Tin_chi As Double = 0, Thi_lai As Double = 0
                For Each m As DataRow In BangDiemSinhVienToanKhoa_TotNghiep(CInt(sv("ID_sv")), 0, "", Nothing).Rows
                    If IsDBNull(m("TBCMH")) OrElse CBool(m("Khong_tinh_TBCHT")) Then Continue For
                    Dim tc As Double = CDbl(m("So_hoc_trinh"))
                    Tong4 += CDbl(m("Diem4")) * tc
                    Tong10 += CDbl(m("TBCMH")) * tc
                    Tin_chi += tc
                    If CInt(m("Lan_thi")) > 1 Then Thi_lai += tc
                Next
                sv("TBCHT") = If(Tin_chi > 0, Math.Round(Tong4 / Tin_chi, 2), 0)
                sv("TBCHT10") = If(Tin_chi > 0, Math.Round(Tong10 / Tin_chi, 2), 0)
                sv("PhanTram_ThiLai") = If(Tin_chi > 0, Math.Round(100 * Thi_lai / Tin_chi, 2), 0)
                sv("XEP_hang") = XepLoai(CDbl(sv("TBCHT")))
            Next
        End Sub

        ''' <summary>The master's transcript: the same rows as the undergraduate one.</summary>
        Public Function BangDiemSinhVienToanKhoa_TotNghiep_SDH(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String,
                                                               ByVal Loai As Object) As DataTable
            Return BangDiemSinhVienToanKhoa_TotNghiep(ID_sv, Hoc_ky, Nam_hoc, Loai)
        End Function

#End Region

#Region "Chung chi"
        ''' <summary>
        ''' For each student given to the constructor: the average TBCHT over the certificate's
        ''' subjects (weighted by credits, exempt subjects left out), its classification, and Ly_do:
        ''' "" when every subject reaches TBCMH_min, "M" when every subject is exempt, else the
        ''' subjects below it.
        ''' </summary>
        Public Function TongHopDiemMonChungChi(ByVal ID_dt As Integer, ByVal ID_chung_chi As Integer, ByVal TBCMH_min As Double,
                                               ByVal TBCHT_min As Double) As DataTable
            Dim dtMon As DataTable = Connect.Query("SELECT m.ID_mon, mh.Ky_hieu, IFNULL(ct.So_hoc_trinh, 1) AS So_hoc_trinh" &
                " FROM MARK_LoaiChungChiDanhSachMon_TC m INNER JOIN MARK_MonHoc mh ON m.ID_mon = mh.ID_mon" &
                " LEFT JOIN PLAN_ChuongTrinhDaoTaoChiTiet ct ON ct.ID_dt = m.ID_dt AND ct.ID_mon = m.ID_mon" &
                " WHERE m.ID_chung_chi = ? AND m.ID_dt = ?", ID_chung_chi, ID_dt)
            Dim dt As DataTable = ThemCotChon(mTN_dtSV.Copy)
            dt.Columns.Add("ID_chung_chi", GetType(Integer))
            dt.Columns.Add("TBCHT", GetType(Double))
            dt.Columns.Add("ID_xep_loai", GetType(Integer))
            dt.Columns.Add("Xep_hang", GetType(String))
            dt.Columns.Add("Ly_do", GetType(String))
            Dim dsID_sv As String = String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r("ID_sv").ToString))
            Dim dtDiem As DataTable = Connect.Query("SELECT d.ID_sv, d.ID_mon, MAX(t.TBCMH) AS TBCMH FROM MARK_Diem_TC d" &
                " INNER JOIN MARK_DiemThi_TC t ON t.ID_diem = d.ID_diem WHERE FIND_IN_SET(d.ID_sv, ?) GROUP BY d.ID_sv, d.ID_mon", dsID_sv)
            Dim dtMien As DataTable = Connect.Query("SELECT ID_sv, ID_mon FROM MARK_HocPhanMien WHERE ID_dt = ? AND Mien = 1 AND FIND_IN_SET(ID_sv, ?)",
                ID_dt, dsID_sv)
            For Each r As DataRow In dt.Rows
                Dim Tong_diem As Double = 0, Tong_tc As Double = 0, So_mien As Integer = 0
                Dim No_mon As New List(Of String)
                For Each m As DataRow In dtMon.Rows
                    If dtMien.Select("ID_sv=" & r("ID_sv") & " AND ID_mon=" & m("ID_mon")).Length > 0 Then
                        So_mien += 1
                        Continue For
                    End If
                    Dim d() As DataRow = dtDiem.Select("ID_sv=" & r("ID_sv") & " AND ID_mon=" & m("ID_mon"))
                    Dim TBCMH As Double = If(d.Length > 0 AndAlso Not IsDBNull(d(0)("TBCMH")), CDbl(d(0)("TBCMH")), 0)
                    If TBCMH < TBCMH_min Then No_mon.Add(m("Ky_hieu").ToString)
                    Tong_diem += TBCMH * CDbl(m("So_hoc_trinh"))
                    Tong_tc += CDbl(m("So_hoc_trinh"))
                Next
                r("ID_chung_chi") = ID_chung_chi
                r("TBCHT") = If(Tong_tc > 0, Math.Round(Tong_diem / Tong_tc, 2), 0)
                r("ID_xep_loai") = XepLoai_He10(CDbl(r("TBCHT")))
                r("Xep_hang") = TenXepLoai(CInt(r("ID_xep_loai")))
                If dtMon.Rows.Count > 0 AndAlso So_mien = dtMon.Rows.Count Then
                    r("Ly_do") = "M"
                ElseIf No_mon.Count > 0 Then
                    r("Ly_do") = "Chưa đạt: " & String.Join(", ", No_mon)
                Else
                    r("Ly_do") = ""
                End If
            Next
            Return dt
        End Function
#End Region
    End Class
End Namespace
