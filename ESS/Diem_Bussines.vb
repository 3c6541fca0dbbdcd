Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>
    ''' Marks of students: mark records (MARK_Diem_TC), their component marks and exam marks, the
    ''' transcripts built on them and the promotion review results (MARK_XetLenLop).
    ''' </summary>
    Partial Public Class Diem_Bussines
        ''' <summary>The programme whose subjects ESSMonHoc lists.</summary>
        Private mID_dt As Integer

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Only ID_dt is kept, in mID_dt; the unit and student are passed again to each query
        ''' method.
        ''' </summary>
        Public Sub New(ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_dt As Integer)
            mID_dt = ID_dt
        End Sub

#Region "Quy đổi điểm"
        ''' <summary>Letter mark of a 10-point subject mark.</summary>
        Public Function QuyDoiDiemChu(ByVal TBCMH As Double) As String
            ' The tests run from the highest threshold down and the first one met wins, so they
            ' must stay in descending order. For example, 8.2 fails 8.5, meets 8 and gives B+, and
            ' 7.9 gives B. Bounds are inclusive, so exactly 5 gives D+, and anything under 4 gives
            ' F.
            If TBCMH >= 8.5 Then Return "A"
            If TBCMH >= 8 Then Return "B+"
            If TBCMH >= 7 Then Return "B"
            If TBCMH >= 6.5 Then Return "C+"
            If TBCMH >= 5.5 Then Return "C"
            If TBCMH >= 5 Then Return "D+"
            If TBCMH >= 4 Then Return "D"
            Return "F"
        End Function

        ''' <summary>4-point value of a letter mark.</summary>
        Public Shared Function QuyDoiDiemSo(ByVal Diem_chu As String) As Double
            ' Matches the exact letters QuyDoiDiemChu produces. F and any other text fall to 0. A
            ' 6.0 mark gives C there and 2 here.
            Select Case Diem_chu
                Case "A" : Return 4
                Case "B+" : Return 3.5
                Case "B" : Return 3
                Case "C+" : Return 2.5
                Case "C" : Return 2
                Case "D+" : Return 1.5
                Case "D" : Return 1
                Case Else : Return 0
            End Select
        End Function
#End Region

#Region "Điểm theo sinh viên"
        ''' <summary>
        ''' Credits and the exclusion flag come from the curriculum row of the record's own
        ''' programme, and both are 0 when the subject is not in it. The subquery folds exam marks
        ''' per record and exam term, so a subject sat in two terms gives two rows. A record with no
        ''' exam mark still gives one row, with the record's own term and NULL marks. Ky_phu is 1
        ''' when any attempt in the group has a nonzero Ky_dang_ky.
        ''' </summary>
        Private Const SQL_HOCPHAN As String = "SELECT d.ID_diem, d.ID_sv, d.ID_mon, d.ID_dt, m.Ky_hieu, m.Ten_mon, IFNULL(ct.So_hoc_trinh, 0) AS So_hoc_trinh," &
            " IFNULL(ct.Khong_tinh_TBCHT, 0) AS Khong_tinh_TBCHT, IFNULL(t.Hoc_ky_thi, d.Hoc_ky) AS Hoc_ky_thi, IFNULL(t.Nam_hoc_thi, d.Nam_hoc) AS Nam_hoc_thi," &
            " IFNULL(t.Ky_phu, 0) AS Ky_phu, t.TBCMH_Max, t.TBCMH1, t.TBCMH2" &
            " FROM MARK_Diem_TC d INNER JOIN MARK_MonHoc m ON d.ID_mon = m.ID_mon" &
            " LEFT JOIN PLAN_ChuongTrinhDaoTaoChiTiet ct ON ct.ID_dt = d.ID_dt AND ct.ID_mon = d.ID_mon" &
            " LEFT JOIN (SELECT ID_diem, Hoc_ky_thi, Nam_hoc_thi, MAX(Ky_dang_ky <> 0) AS Ky_phu, MAX(TBCMH) AS TBCMH_Max," &
            " MAX(CASE WHEN Lan_thi = 1 THEN TBCMH END) AS TBCMH1, MAX(CASE WHEN Lan_thi = 2 THEN TBCMH END) AS TBCMH2" &
            " FROM MARK_DiemThi_TC GROUP BY ID_diem, Hoc_ky_thi, Nam_hoc_thi) t ON t.ID_diem = d.ID_diem"

        ''' <summary>
        ''' One row per subject and exam term of a student, with the term's best subject mark, its
        ''' letter (Diem_chu) and 4-point value (Diem_so, Diem_so_max).
        ''' </summary>
        Private Function HocPhanSinhVien(ByVal DieuKien As String, ByVal ParamArray args() As Object) As DataTable
            ' DieuKien goes after WHERE as it is and may use the aliases d, m, ct and t. Its ?
            ' marks take the args in order. Nam_hoc_thi sorts as text, before the term.
            Dim dt As DataTable = Connect.Query(SQL_HOCPHAN & " WHERE " & DieuKien & " ORDER BY Nam_hoc_thi, Hoc_ky_thi, m.Ky_hieu", args)
            dt.Columns.Add("Hoc_ky", GetType(Integer))
            dt.Columns.Add("Nam_hoc", GetType(String))
            dt.Columns.Add("Hoc_ky_Nam_hoc", GetType(String))
            dt.Columns.Add("TBCMH", GetType(Double))
            dt.Columns.Add("Diem_chu", GetType(String))
            dt.Columns.Add("Diem_so", GetType(Double))
            dt.Columns.Add("Diem_so_max", GetType(Double))
            For Each r As DataRow In dt.Rows
                ' The exam term is copied, or the record's own term when there is no exam mark.
                ' With term 2 the caption reads "Học kỳ 2 - " followed by the year text.
                r("Hoc_ky") = r("Hoc_ky_thi")
                r("Nam_hoc") = r("Nam_hoc_thi")
                r("Hoc_ky_Nam_hoc") = "Học kỳ " & r("Hoc_ky_thi").ToString & " - " & r("Nam_hoc_thi").ToString
                ' A subject outside the programme has 0 from IFNULL, which becomes False. Any
                ' nonzero value becomes True.
                r("Khong_tinh_TBCHT") = CBool(r("Khong_tinh_TBCHT"))
                ' Rows with no exam mark keep DBNull in the four mark columns. Otherwise the best
                ' attempt drives them all: attempts of 4.5 and 6.0 give 6.0, letter C and 2
                ' points, which also fill Diem_so_max.
                If Not IsDBNull(r("TBCMH_Max")) Then
                    r("TBCMH") = r("TBCMH_Max")
                    r("Diem_chu") = QuyDoiDiemChu(CDbl(r("TBCMH_Max")))
                    r("Diem_so") = QuyDoiDiemSo(r("Diem_chu").ToString)
                    r("Diem_so_max") = r("Diem_so")
                End If
            Next
            Return dt
        End Function

        ''' <summary>The subjects a student has marks in (unit ID_dv).</summary>
        Public Shared Function HienThi_BangDiemHocPhanSinhVien(ByVal ID_dv As String, ByVal ID_sv As Integer) As DataTable
            ' The method is Shared, so it builds a throwaway instance to reach HocPhanSinhVien.
            ' That instance's mID_dt plays no part.
            Return New Diem_Bussines().HocPhanSinhVien("d.ID_dv = ? AND d.ID_sv = ?", ID_dv, ID_sv)
        End Function

        ''' <summary>The subjects a student has marks in that are filed under another programme than ID_dt.</summary>
        Public Function HienThi_BangDiemHocPhanSinhVien_KhacChuyenNganh(ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_dt As Integer) As DataTable
            ' The comparison is against the mark record's own ID_dt, not the curriculum.
            Dim dt As DataTable = HocPhanSinhVien("d.ID_dv = ? AND d.ID_sv = ? AND d.ID_dt <> ?", ID_dv, ID_sv, ID_dt)
            dt.Columns.Add("Chon", GetType(Boolean))
            dt.Columns.Add("TBCMH_2Lan_DiemChu", GetType(String))
            For Each r As DataRow In dt.Rows
                r("Chon") = False
                ' A record with no second attempt has DBNull here, whose ToString gives an empty
                ' string.
                r("TBCMH_2Lan_DiemChu") = r("TBCMH2").ToString
            Next
            Return dt
        End Function

        ''' <summary>The components a student has marks of in a subject and term.</summary>
        Public Function HienThi_ThanhPhanMon_TheoMon(ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_mon As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_phu As Integer) As DataTable
            ' DISTINCT leaves one row per component. Ky_phu becomes a Boolean so it compares with
            ' the 0/1 of Ky_dang_ky <> 0: a nonzero Ky_phu picks rows with a nonzero Ky_dang_ky.
            ' The match is on student and subject, across all of that student's records of the
            ' subject.
            Return Connect.Query("SELECT DISTINCT tp.ID_thanh_phan, p.Ky_hieu, p.Ten_thanh_phan FROM MARK_Diem_TC d" &
                " INNER JOIN MARK_DiemThanhPhan_TC tp ON tp.ID_diem = d.ID_diem INNER JOIN MARK_ThanhPhanDiem p ON p.ID_thanh_phan = tp.ID_thanh_phan" &
                " WHERE d.ID_sv = ? AND d.ID_mon = ? AND tp.Hoc_ky_TP = ? AND tp.Nam_hoc_TP = ? AND (tp.Ky_dang_ky <> 0) = ? ORDER BY tp.ID_thanh_phan",
                ID_sv, ID_mon, Hoc_ky, Nam_hoc, Ky_phu <> 0)
        End Function

        ''' <summary>
        ''' The component and exam marks of a student in a subject and term: one row per component
        ''' and exam attempt (Lan_thi).
        ''' </summary>
        Public Function HienThi_BangDiemChiTietSinhVien_TheoMon(ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_mon As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_phu As Integer) As DataTable
            ' Components join only when their term equals the exam's term, so each attempt repeats
            ' once per component. For example, two attempts and three components give six rows,
            ' ordered by attempt. An attempt with no components gives one row with NULL component
            ' columns.
            Dim dt As DataTable = Connect.Query("SELECT d.ID_diem, t.ID_diem_thi, t.Lan_thi, t.Hoc_ky_thi, t.Nam_hoc_thi, t.Ky_dang_ky <> 0 AS Ky_phu," &
                " tp.ID_diem_tp, tp.ID_thanh_phan, tp.Ty_le, tp.Hoc_ky_TP, tp.Nam_hoc_TP, tp.Diem, t.Diem_thi, t.TBCMH, t.Diem_chu" &
                " FROM MARK_Diem_TC d INNER JOIN MARK_DiemThi_TC t ON t.ID_diem = d.ID_diem" &
                " LEFT JOIN MARK_DiemThanhPhan_TC tp ON tp.ID_diem = d.ID_diem AND tp.Hoc_ky_TP = t.Hoc_ky_thi AND tp.Nam_hoc_TP = t.Nam_hoc_thi" &
                " WHERE d.ID_sv = ? AND d.ID_mon = ? AND t.Hoc_ky_thi = ? AND t.Nam_hoc_thi = ? AND (t.Ky_dang_ky <> 0) = ?" &
                " ORDER BY t.Lan_thi, tp.ID_thanh_phan", ID_sv, ID_mon, Hoc_ky, Nam_hoc, Ky_phu <> 0)
            dt.Columns.Add("Diem_so", GetType(Double))
            For Each r As DataRow In dt.Rows
                If Not IsDBNull(r("TBCMH")) Then
                    ' The stored letter is replaced by one derived from TBCMH. Rows with no TBCMH
                    ' keep the stored letter and have DBNull Diem_so.
                    r("Diem_chu") = QuyDoiDiemChu(CDbl(r("TBCMH")))
                    r("Diem_so") = QuyDoiDiemSo(r("Diem_chu").ToString)
                End If
            Next
            Return dt
        End Function
#End Region

#Region "Bảng điểm"
        ''' <summary>The whole-course transcript of a student: every subject and term with its mark.</summary>
        Public Function BangDiemSinhVienToanKhoa(ByVal ID_sv As Integer, ByVal iOrder_by As Integer, ByVal strFilter As String) As DataTable
            ' The condition uses the subquery alias t and drops subjects that have no exam mark.
            Return HocPhanSinhVien("d.ID_sv = ? AND t.TBCMH_Max IS NOT NULL", ID_sv)
        End Function

        ''' <summary>
        ''' Subject rows by exam term for the term transcripts, with the term's conduct score
        ''' (Tong_Diem_RL) and empty ThongTin_Diem/ThongTin_Ky for the printing code to fill.
        ''' </summary>
        Private Function BangDiemTheoKy(ByVal ID_sv As Integer) As DataTable
            Dim dt As DataTable = BangDiemSinhVienToanKhoa(ID_sv, 0, "")
            dt.Columns.Add("Tong_Diem_RL", GetType(Double))
            dt.Columns.Add("ThongTin_Diem", GetType(String))
            dt.Columns.Add("ThongTin_Ky", GetType(String))
            ' Conduct scores are read once and matched in memory against every subject row.
            Dim rl As DataTable = Connect.Query("SELECT Hoc_ky, Nam_hoc, Tong_diem FROM STU_DiemRenLuyen WHERE ID_sv = ?", ID_sv)
            For Each r As DataRow In dt.Rows
                r("ThongTin_Diem") = ""
                r("ThongTin_Ky") = ""
                For Each k As DataRow In rl.Rows
                    ' Terms are compared as text, so integer and string types still match. A term
                    ' with no score leaves DBNull. If one term has several scores, the last row
                    ' read wins.
                    If k("Hoc_ky").ToString = r("Hoc_ky_thi").ToString AndAlso k("Nam_hoc").ToString = r("Nam_hoc_thi").ToString Then r("Tong_Diem_RL") = k("Tong_diem")
                Next
            Next
            Return dt
        End Function

        ''' <summary>
        ''' This method and the next three return the same table, and each call runs its queries
        ''' again.
        ''' </summary>
        Public Function HienThi_ChiTietBangDiemSinhVien_TheoKy(ByVal ID_sv As Integer) As DataTable
            Return BangDiemTheoKy(ID_sv)
        End Function

        Public Function HienThi_ChiTietBangDiemSinhVien_TheoKy_ALL(ByVal ID_sv As Integer) As DataTable
            Return BangDiemTheoKy(ID_sv)
        End Function

        Public Function HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy(ByVal ID_sv As Integer) As DataTable
            Return BangDiemTheoKy(ID_sv)
        End Function

        ''' <summary>
        ''' The 4-point values are already in Diem_so and Diem_so_max from HocPhanSinhVien.
        ''' </summary>
        Public Function HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy_He4(ByVal ID_sv As Integer) As DataTable
            Return BangDiemTheoKy(ID_sv)
        End Function
#End Region

#Region "Cập nhật điểm"
        ''' <summary>The ID_diem of a student's mark record of a subject, 0 when there is none.</summary>
        Public Function CheckExist_svDiem(ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_mon As Integer, ByVal ID_dt As Integer) As Integer
            ' The lookup uses unit, student, subject and programme; Hoc_ky and Nam_hoc do not take
            ' part.
            Dim o As Object = Connect.Scalar("SELECT ID_diem FROM MARK_Diem_TC WHERE ID_dv = ? AND ID_sv = ? AND ID_mon = ? AND ID_dt = ?", ID_dv, ID_sv, ID_mon, ID_dt)
            ' When no row comes back, the result is 0. That is the value to test before calling
            ' ThemMoi_ESSDiem with the same four keys.
            Return If(o Is Nothing, 0, CInt(o))
        End Function

        Public Function ThemMoi_ESSDiem(ByVal obj As ESSDiem) As Integer
            ' Only the record's keys and registration term are stored. Component and exam marks go
            ' into their own tables, keyed by its ID_diem.
            Return Connect.Insert("INSERT INTO MARK_Diem_TC (ID_dv, ID_sv, ID_mon, ID_dt, Hoc_ky, Nam_hoc) VALUES (?, ?, ?, ?, ?, ?)",
                obj.ID_dv, obj.ID_sv, obj.ID_mon, obj.ID_dt, obj.Hoc_ky, obj.Nam_hoc)
        End Function

        ''' <summary>The number of marks of component ID_thanh_phan stored for a mark record in a term.</summary>
        Public Function CheckExist_svDiemThanhPhan_ImportDulieu(ByVal ID_diem As Integer, ByVal ID_thanh_phan As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_phu As Boolean) As Integer
            ' This is a count, so more than one stored mark for the same key shows as a number
            ' above 1.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM MARK_DiemThanhPhan_TC WHERE ID_diem = ? AND ID_thanh_phan = ? AND Hoc_ky_TP = ? AND Nam_hoc_TP = ? AND (Ky_dang_ky <> 0) = ?",
                ID_diem, ID_thanh_phan, Hoc_ky, Nam_hoc, Ky_phu))
        End Function

        ''' <summary>The number of exam marks stored for a mark record in a term.</summary>
        Public Function CheckExist_svDiemThi_ImportDulieu(ByVal ID_diem As Integer, ByVal Lan_thi As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_phu As Boolean) As Integer
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM MARK_DiemThi_TC WHERE ID_diem = ? AND Lan_thi = ? AND Hoc_ky_thi = ? AND Nam_hoc_thi = ? AND (Ky_dang_ky <> 0) = ?",
                ID_diem, Lan_thi, Hoc_ky, Nam_hoc, Ky_phu))
        End Function

        Public Function ThemMoi_ESSDiemThanhPhan(ByVal ID_diem As Integer, ByVal obj As ESSDiemThanhPhan) As Integer
            ' Ky_dang_ky is stored as given; the counts, reads and deletes here only test whether
            ' it is nonzero.
            Return Connect.Insert("INSERT INTO MARK_DiemThanhPhan_TC (ID_diem, ID_thanh_phan, Ty_le, Hoc_ky_TP, Nam_hoc_TP, Diem, Hash_code, Locked, Ky_dang_ky)" &
                " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", ID_diem, obj.ID_thanh_phan, obj.Ty_le, obj.Hoc_ky_TP, obj.Nam_hoc_TP, obj.Diem, obj.Hash_code, obj.Locked, obj.Ky_dang_ky)
        End Function

        ''' <summary>Updates the component mark of the object's component and term.</summary>
        Public Function CapNhat_ESSDiemThanhPhan(ByVal obj As ESSDiemThanhPhan, ByVal ID_diem As Integer, ByVal Lan_thi As Integer) As Integer
            ' The match is on record, component and term only. Ky_dang_ky is neither matched nor
            ' changed, so rows of both kinds for that term are updated alike.
            Return Connect.ExecuteSql("UPDATE MARK_DiemThanhPhan_TC SET Ty_le = ?, Diem = ?, Hash_code = ?, Locked = ?" &
                " WHERE ID_diem = ? AND ID_thanh_phan = ? AND Hoc_ky_TP = ? AND Nam_hoc_TP = ?",
                obj.Ty_le, obj.Diem, obj.Hash_code, obj.Locked, ID_diem, obj.ID_thanh_phan, obj.Hoc_ky_TP, obj.Nam_hoc_TP)
        End Function

        Public Function ThemMoi_ESSDiemThi(ByVal ID_diem As Integer, ByVal obj As ESSDiemThi) As Integer
            ' TBCMH and Diem_chu are stored as supplied. The readers above rebuild the letter from
            ' TBCMH.
            Return Connect.Insert("INSERT INTO MARK_DiemThi_TC (ID_diem, Hoc_ky_thi, Nam_hoc_thi, Lan_thi, Diem_thi, Ghi_chu, TBCMH, Diem_chu, Hash_code, Ky_dang_ky)" &
                " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", ID_diem, obj.Hoc_ky_thi, obj.Nam_hoc_thi, obj.Lan_thi, obj.Diem_thi, obj.Ghi_chu, obj.TBCMH, obj.Diem_chu, obj.Hash_code, obj.Ky_dang_ky)
        End Function

        ''' <summary>Updates the exam mark of attempt Lan_thi in the object's term.</summary>
        Public Function CapNhat_ESSDiemThi(ByVal obj As ESSDiemThi, ByVal ID_diem As Integer, ByVal Lan_thi As Integer) As Integer
            ' The attempt is matched by the Lan_thi argument, not obj.Lan_thi, and Ky_dang_ky is
            ' not matched.
            Return Connect.ExecuteSql("UPDATE MARK_DiemThi_TC SET Diem_thi = ?, Ghi_chu = ?, TBCMH = ?, Diem_chu = ?, Hash_code = ?" &
                " WHERE ID_diem = ? AND Lan_thi = ? AND Hoc_ky_thi = ? AND Nam_hoc_thi = ?",
                obj.Diem_thi, obj.Ghi_chu, obj.TBCMH, obj.Diem_chu, obj.Hash_code, ID_diem, Lan_thi, obj.Hoc_ky_thi, obj.Nam_hoc_thi)
        End Function

        Public Function Xoa_ESSDiemThanhPhan(ByVal ID_diem As Integer, ByVal ID_thanh_phan As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_phu As Boolean) As Integer
            ' Only the rows whose Ky_dang_ky nonzero-ness equals Ky_phu are deleted. The
            ' MARK_Diem_TC record stays.
            Return Connect.ExecuteSql("DELETE FROM MARK_DiemThanhPhan_TC WHERE ID_diem = ? AND ID_thanh_phan = ? AND Hoc_ky_TP = ? AND Nam_hoc_TP = ? AND (Ky_dang_ky <> 0) = ?",
                ID_diem, ID_thanh_phan, Hoc_ky, Nam_hoc, Ky_phu)
        End Function

        Public Function Xoa_ESSDiemThi(ByVal ID_diem As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_thi As Integer, ByVal Ky_phu As Boolean) As Integer
            Return Connect.ExecuteSql("DELETE FROM MARK_DiemThi_TC WHERE ID_diem = ? AND Hoc_ky_thi = ? AND Nam_hoc_thi = ? AND Lan_thi = ? AND (Ky_dang_ky <> 0) = ?",
                ID_diem, Hoc_ky, Nam_hoc, Lan_thi, Ky_phu)
        End Function
#End Region

#Region "Xét lên lớp"
        ''' <summary>
        ''' The stored review results of the students of some classes (comma list) in a term, with the
        ''' grades of the accumulated (Xep_hang) and term (Xep_loai) averages.
        ''' </summary>
        Public Function HienThi_DanhSach_XetLenLop_DaXet(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
            ' FIND_IN_SET takes dsID_lop as a comma list such as "3,7,12" and compares items
            ' exactly. A student listed in two of the given classes appears once per class. x.*
            ' supplies TBCTL and TBCHT_Ky.
            Dim dt As DataTable = Connect.Query("SELECT x.*, hs.Ma_sv, hs.Ho_ten, hs.Ho_dem, hs.Ten, hs.Ngay_sinh, l.ID_lop, l.Ten_lop, l.Khoa_hoc" &
                " FROM MARK_XetLenLop x" &
                " INNER JOIN STU_HoSoSinhVien hs ON hs.ID_sv = x.ID_sv INNER JOIN STU_DanhSach ds ON ds.ID_sv = x.ID_sv INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop" &
                " WHERE x.Hoc_ky = ? AND x.Nam_hoc = ? AND FIND_IN_SET(ds.ID_lop, ?) ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", Hoc_ky, Nam_hoc, dsID_lop)
            dt.Columns.Add("Xep_hang", GetType(String))
            dt.Columns.Add("Xep_loai", GetType(String))
            For Each r As DataRow In dt.Rows
                ' CDbl throws on DBNull, so each stored result needs both averages. The two grades
                ' are derived on every read and are not stored.
                r("Xep_hang") = XepLoai(CDbl(r("TBCTL")))
                r("Xep_loai") = XepLoai(CDbl(r("TBCHT_Ky")))
            Next
            Return dt
        End Function

        ''' <summary>Stores the review board's warning level of a student in a term.</summary>
        Public Function CapNhat_XetLenLop_HoiDong(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_canh_bao_hd As Integer) As Integer
            ' This updates the student's existing rows for the term and creates none.
            Return Connect.ExecuteSql("UPDATE MARK_XetLenLop SET Lan_canh_bao_hd = ? WHERE ID_sv = ? AND Hoc_ky = ? AND Nam_hoc = ?", Lan_canh_bao_hd, ID_sv, Hoc_ky, Nam_hoc)
        End Function
#End Region
    End Class
End Namespace
