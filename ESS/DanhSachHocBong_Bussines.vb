Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>
    ''' The scholarship review of the classes dsID_lop in a term: grading each student from marks,
    ''' conduct and discipline, ranking them against an allocation's money or number of awards,
    ''' and the lists of the results (ACC_DanhSachHocBong).
    ''' </summary>
    Public Class DanhSachHocBong_Bussines
        Inherits DanhMuc_Bussines

        ''' <summary>Months a term's scholarship is paid for.</summary>
        Public Const So_thang As Integer = 5

        ''' <summary>
        ''' The class list for the fund-wide lists, where "" means every class. The parameterless
        ''' New leaves this as "", mHoc_ky as 0 and mNam_hoc as "", and the term-based queries then
        ''' match against those values.
        ''' </summary>
        Private ReadOnly mdsID_lop As String = ""
        Private ReadOnly mHoc_ky As Integer
        Private ReadOnly mNam_hoc As String = ""

        ''' <summary>Result rows with the student, class, grade names and the fund's term; hb = result, p = allocation, q = fund.</summary>
        Private Const HB_SQL As String =
            "SELECT hb.*, sv.Ma_sv, sv.Ho_ten, sv.Ngay_sinh, l.Ten_lop, l.ID_he, he.Ten_he, l.ID_khoa, k.Ten_khoa, p.Ten_phan_bo, p.ID_hb," &
            " xh.Ten_xep_loai AS Xep_loai_HB, xt.Ten_xep_loai AS Xep_loai_HT, xr.Ten_xep_loai AS Xep_loai_RL," &
            " (SELECT GROUP_CONCAT(kl.Xu_ly_ky_luat SEPARATOR '; ') FROM STU_KyLuat kl WHERE kl.ID_sv = hb.ID_sv AND kl.Hoc_ky = q.Hoc_ky AND kl.Nam_hoc = q.Nam_hoc) AS Xu_ly_ky_luat," &
            " hb.HB_HT AS So_tien, hb.HB_HT * 5 AS Tong_tien, hb.HB_HT AS Tien_HB" &
            " FROM ACC_DanhSachHocBong hb INNER JOIN STU_QuyHocBongPhanBo p ON p.ID_phan_bo = hb.ID_phan_bo" &
            " INNER JOIN STU_QuyHocBong q ON q.ID_hb = p.ID_hb INNER JOIN STU_HoSoSinhVien sv ON sv.ID_sv = hb.ID_sv" &
            " LEFT JOIN STU_Lop l ON l.ID_lop = (SELECT MIN(d.ID_lop) FROM STU_DanhSach d WHERE d.ID_sv = hb.ID_sv)" &
            " LEFT JOIN STU_He he ON he.ID_he = l.ID_he LEFT JOIN STU_Khoa k ON k.ID_khoa = l.ID_khoa" &
            " LEFT JOIN STU_XepLoaiHocBong xh ON xh.ID_xep_loai_hb = hb.ID_xep_loai_hb" &
            " LEFT JOIN STU_XepLoaiHocBong xt ON xt.ID_xep_loai_hb = hb.ID_xep_loai_HT" &
            " LEFT JOIN STU_XepLoaiHocBong xr ON xr.ID_xep_loai_hb = hb.ID_xep_loai_RL"
        ''' <summary>
        ''' Grade ascending puts grade 1 first, then the higher 4-point average, then the higher
        ''' conduct score. This is the same ranking XetHocBong uses when Thang4 is True.
        ''' </summary>
        Private Const HB_ORDER As String = " ORDER BY hb.ID_xep_loai_hb, hb.TBCHT_HB DESC, hb.Tong_diem_rl DESC"

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal dsID_lop As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String)
            ' Nothing becomes "", which the (? = '' OR FIND_IN_SET ...) tests read as every class.
            mdsID_lop = If(dsID_lop, "")
            mHoc_ky = Hoc_ky
            mNam_hoc = Nam_hoc
        End Sub
#End Region

#Region "Lists of one allocation"
        Private Function DanhSach(ByVal DieuKien As String, ByVal ParamArray args() As Object) As DataTable
            ' HB_SQL picks the class from the student's lowest ID_lop in STU_DanhSach, so a
            ' student in two classes shows the one with the lower ID. Its Tong_tien multiplies
            ' HB_HT by the literal 5, not by So_thang. DieuKien must be a bare condition without
            ' WHERE, and args fill its ? marks in order.
            Return Connect.Query(HB_SQL & " WHERE " & DieuKien & HB_ORDER, args)
        End Function

        ''' <summary>Students given an award in the allocation; So_luong and So_tien return their number and monthly total.</summary>
        Public Function DanhSachSV_DaXet(ByVal ID_phan_bo As Integer, ByRef So_luong As Integer, ByRef So_tien As Integer) As DataTable
            ' Dat_hb 1 with HB_HT 0 means eligible but unpaid, so only students with a positive
            ' amount are counted here.
            Dim dt As DataTable = DanhSach("hb.ID_phan_bo = ? AND hb.Dat_hb = 1 AND hb.HB_HT > 0", ID_phan_bo)
            So_luong = dt.Rows.Count
            ' The monthly amounts are summed as Double, and CInt rounds to the nearest integer
            ' with halves going to even. For example, 1,200,000 + 800,000 gives So_tien 2,000,000
            ' and So_luong 2.
            So_tien = CInt(dt.AsEnumerable().Sum(Function(r) CDbl(r("HB_HT"))))
            Return dt
        End Function

        Public Function DanhSachSV_ChuaDat(ByVal ID_phan_bo As Integer) As DataTable
            Return DanhSach("hb.ID_phan_bo = ? AND hb.Dat_hb = 0", ID_phan_bo)
        End Function

        Public Function DanhSachSV_DuDieuKien(ByVal ID_phan_bo As Integer) As DataTable
            Return DanhSach("hb.ID_phan_bo = ? AND hb.Dat_hb = 1", ID_phan_bo)
        End Function

        ''' <summary>Students of the allocation whose average and credits reach a title (danh hiệu).</summary>
        Public Function DanhSachSV_DaXet_DanhHieu(ByVal ID_phan_bo As Integer, ByVal TBCHT As Double, ByVal So_tin_chi As String) As DataTable
            ' A study grade of 1 to 3 is good or better. Val turns the credit text into a number,
            ' and "" or non-numeric text gives 0, which means no credit bound.
            Return DanhSach("hb.ID_phan_bo = ? AND hb.ID_xep_loai_HT BETWEEN 1 AND 3 AND hb.TBCHT_HB >= ? AND hb.Tong_so_tin_chi_dk >= ?",
                            ID_phan_bo, TBCHT, Val(So_tin_chi))
        End Function

        ''' <summary>
        ''' Returns the same rows as DanhSachSV_ChuaDat.
        ''' </summary>
        Public Function DanhSachSV_ChuaDat_All(ByVal ID_phan_bo As Integer) As DataTable
            Return DanhSachSV_ChuaDat(ID_phan_bo)
        End Function
#End Region

#Region "Lists of a fund"
        ''' <summary>Condition on the fund and on the classes of this object.</summary>
        Private Function TheoQuy(ByVal DieuKien As String) As String
            ' The class list is bound twice, once for the empty test and once for FIND_IN_SET.
            ' Callers therefore pass ID_hb, mdsID_lop and mdsID_lop, followed by DieuKien's own
            ' values, in that order.
            Return "p.ID_hb = ? AND (? = '' OR FIND_IN_SET(l.ID_lop, ?)) AND " & DieuKien
        End Function

        Public Function TongHop_DanhSachSV_DaXet_HocBong(ByVal ID_hb As Integer) As DataTable
            Return DanhSach(TheoQuy("hb.Dat_hb = 1 AND hb.HB_HT > 0"), ID_hb, mdsID_lop, mdsID_lop)
        End Function

        Public Function TongHop_DanhSachSV_DuDieuKien_HocBong(ByVal ID_hb As Integer) As DataTable
            Return DanhSach(TheoQuy("hb.Dat_hb = 1"), ID_hb, mdsID_lop, mdsID_lop)
        End Function

        ''' <summary>Eligible students of the fund left without an award because the awards ran out.</summary>
        Public Function DanhSachSV_DuDieuKien_HetXuat(ByVal ID_hb As Integer) As DataTable
            ' These rows are eligible but HB_HT stayed 0 because XetHocBong stopped before
            ' reaching them.
            Return DanhSach(TheoQuy("hb.Dat_hb = 1 AND hb.HB_HT = 0"), ID_hb, mdsID_lop, mdsID_lop)
        End Function

        Public Function TongHop_DanhSachSV_DaXet_DanhHieu(ByVal ID_hb As Integer, ByVal TBCHT As Double, ByVal So_tin_chi As String) As DataTable
            Return DanhSach(TheoQuy("hb.ID_xep_loai_HT BETWEEN 1 AND 3 AND hb.TBCHT_HB >= ? AND hb.Tong_so_tin_chi_dk >= ?"),
                            ID_hb, mdsID_lop, mdsID_lop, TBCHT, Val(So_tin_chi))
        End Function

        ''' <summary>Eligible students of the term's classes who were not paid (the money ran out).</summary>
        Public Function DanhSachSV_DaXet_HetTien_ChuaNhanHB() As DataTable
            ' Unlike the fund lists, this filters by the constructor's term and year. Duoc_nhan_hb
            ' 0 marks a student as not paid, and the filter checks Dat_hb rather than HB_HT.
            Return DanhSach("q.Hoc_ky = ? AND q.Nam_hoc = ? AND (? = '' OR FIND_IN_SET(l.ID_lop, ?)) AND hb.Dat_hb = 1 AND hb.Duoc_nhan_hb = 0",
                            mHoc_ky, mNam_hoc, mdsID_lop, mdsID_lop)
        End Function

        ''' <summary>Condition on the fund type, term, programme and faculty of the allocation's classes.</summary>
        Private Const PHAN_BO_KHOA As String =
            " FROM STU_QuyHocBongPhanBo p INNER JOIN STU_QuyHocBong q ON q.ID_hb = p.ID_hb" &
            " WHERE q.ID_quy = ? AND q.Hoc_ky = ? AND q.Nam_hoc = ? AND EXISTS (SELECT 1 FROM STU_QuyHocBongPhanBoLop pl INNER JOIN STU_Lop l ON l.ID_lop = pl.ID_lop" &
            " WHERE pl.ID_phan_bo = p.ID_phan_bo AND l.ID_he = ? AND l.ID_khoa = ?)"

        ''' <summary>Money paid (So_thang months of the monthly amounts) to the students of the faculty's allocations.</summary>
        Public Function Tinh_TongDaChi(ByVal ID_quy As Integer, ByVal ID_he As Integer, ByVal ID_khoa As Integer) As Integer
            ' The first ? is the So_thang multiplier, so the values start with So_thang, followed
            ' by PHAN_BO_KHOA's five. COALESCE gives 0 when there is no paid row. For example, two
            ' paid students at 1,200,000 and 800,000 a month give 2,000,000 × 5 = 10,000,000.
            Return CInt(Connect.Scalar("SELECT COALESCE(SUM(hb.HB_HT),0) * ? FROM ACC_DanhSachHocBong hb WHERE hb.Duoc_nhan_hb = 1 AND hb.ID_phan_bo IN (SELECT p.ID_phan_bo" &
                                       PHAN_BO_KHOA & ")", So_thang, ID_quy, mHoc_ky, mNam_hoc, ID_he, ID_khoa))
        End Function

        ''' <summary>Money allocated to the faculty's allocations.</summary>
        Public Function Tinh_TongTienPhanBo(ByVal ID_quy As Integer, ByVal ID_he As Integer, ByVal ID_khoa As Integer) As Integer
            ' An allocation counts when any one of its classes is in the programme and faculty. An
            ' allocation spanning several faculties is therefore counted in full for each of them.
            Return CInt(Connect.Scalar("SELECT COALESCE(SUM(p.So_tien),0)" & PHAN_BO_KHOA, ID_quy, mHoc_ky, mNam_hoc, ID_he, ID_khoa))
        End Function
#End Region

#Region "Lists of several allocations (prints)"
        ''' <summary>Students paid (or paid as a supplement) in the allocations dsID_phan_bo ("id,id,...").</summary>
        Public Function HienThi_TELVILIODanhSachHocBong_DuocNhan(ByVal dsID_phan_bo As String) As DataTable
            ' dsID_phan_bo must have no spaces after its commas for FIND_IN_SET to match. Rows
            ' with Bo_sung_hb 1 are included even when Duoc_nhan_hb is 0.
            Return DanhSach("FIND_IN_SET(hb.ID_phan_bo, ?) AND (hb.Duoc_nhan_hb = 1 OR hb.Bo_sung_hb = 1)", dsID_phan_bo)
        End Function

        Public Function HienThi_ESSDanhSachHocBong_KhenThuong_DuocNhan(ByVal dsID_phan_bo As String, ByVal TBCHT As Double, ByVal So_tin_chi As Double) As DataTable
            ' Only the average and registered credits are tested here, not Dat_hb or the study
            ' grade.
            Return DanhSach("FIND_IN_SET(hb.ID_phan_bo, ?) AND hb.TBCHT_HB >= ? AND hb.Tong_so_tin_chi_dk >= ?", dsID_phan_bo, TBCHT, So_tin_chi)
        End Function

        ''' <summary>Per faculty and class: students reviewed, paid per grade and the money paid.</summary>
        Public Function HienThi_ESSDanhSachHocBong_TongHopSoLieu(ByVal dsID_phan_bo As String) As DataTable
            ' Wraps HB_SQL as a subquery so the grouping sees its Ten_khoa, Ten_lop and Tong_tien.
            ' In MySQL a true condition sums as 1, so SUM(Duoc_nhan_hb AND ID_xep_loai_hb = 1)
            ' counts the paid students of grade 1. Tong_tien adds only paid rows, at HB_HT × 5
            ' each.
            Return Connect.Query("SELECT Ten_khoa, Ten_lop, COUNT(*) AS So_sv_xet, SUM(Dat_hb) AS So_sv_du_dk," &
                                 " SUM(Duoc_nhan_hb AND ID_xep_loai_hb = 1) AS So_xuat_sac, SUM(Duoc_nhan_hb AND ID_xep_loai_hb = 2) AS So_gioi," &
                                 " SUM(Duoc_nhan_hb AND ID_xep_loai_hb = 3) AS So_kha, SUM(IF(Duoc_nhan_hb, Tong_tien, 0)) AS Tong_tien" &
                                 " FROM (" & HB_SQL & " WHERE FIND_IN_SET(hb.ID_phan_bo, ?)) x GROUP BY Ten_khoa, Ten_lop ORDER BY Ten_khoa, Ten_lop", dsID_phan_bo)
        End Function
#End Region

#Region "Review"
        ''' <summary>Grade of an average (4- or 10-point scale) or of a conduct score: 1 excellent, 2 very good, 3 good, 4 none.</summary>
        Private Shared Function XepLoai(ByVal Diem As Double, ByVal Muc1 As Double, ByVal Muc2 As Double, ByVal Muc3 As Double) As Integer
            ' Thresholds are inclusive and checked from the top. With 3.6, 3.2 and 2.5, an average
            ' of 3.4 fails 3.6, meets 3.2 and gives 2, while 2.4 gives 4.
            If Diem >= Muc1 Then Return 1
            If Diem >= Muc2 Then Return 2
            If Diem >= Muc3 Then Return 3
            Return 4
        End Function

        ''' <summary>
        ''' Grades every student of dtSV from the term's marks (dtDiem), discipline (dtKL) and
        ''' conduct (dtRL). A student qualifies with a grade up to 3 (good), no discipline, no failed
        ''' subject, at least So_tin_chi credits and an average of at least TBCHT on the scale used
        ''' (Thang4: 4 points). So_luong returns how many qualify.
        ''' </summary>
        Public Function DanhSachSV_XetHocBong(ByVal dtSV As DataTable, ByVal dtDiem As DataTable, ByVal dtKL As DataTable, ByVal dtRL As DataTable,
                                              ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByRef So_luong As Integer, ByVal Thang4 As Boolean,
                                              ByVal TBCHT As String, ByVal So_tin_chi As String) As DataTable
            ' Holds one row per student of dtSV. Apart from Xu_ly_ky_luat, its columns match those
            ' ThemMoi_ESSDanhSachHocBong writes, without ID_phan_bo.
            Dim kq As New DataTable
            For Each c As String In {"ID_sv", "ID_xep_loai_hb", "ID_xep_loai_HT", "ID_xep_loai_RL", "So_mon_no", "So_mon_duoi_C"}
                kq.Columns.Add(c, GetType(Integer))
            Next
            For Each c As String In {"TBCHT", "TBCHT10", "Diem_thuong", "TBCHT_HB", "TBCHT10_HB", "HB_HT", "HB_CS", "Tong_diem_rl", "Tong_so_tin_chi_dk", "So_tc_tichluy"}
                kq.Columns.Add(c, GetType(Double))
            Next
            For Each c As String In {"Dat_tien_do", "Dat_hb", "Khong_dat_mon_chung_chi"}
                kq.Columns.Add(c, GetType(Boolean))
            Next
            kq.Columns.Add("Xu_ly_ky_luat", GetType(String))
            ' Val reads the thresholds from text. A blank TBCHT gives 0, so any average passes
            ' that test, and a blank So_tin_chi leaves only the rule that credits be above 0.
            Dim Diem_min As Double = Val(TBCHT)
            Dim Tin_chi_min As Double = Val(So_tin_chi)
            ' Reset here because So_luong is ByRef and must count only this call's qualifying
            ' students.
            So_luong = 0
            For Each sv As DataRow In dtSV.Rows
                Dim ID_sv As Integer = CInt(sv("ID_sv"))
                Dim r As DataRow = kq.NewRow
                r("ID_sv") = ID_sv
                ' The filter text is built from the integer ID. Only the first matching marks row
                ' is used, and a student with none gets zeros.
                Dim d As DataRow = dtDiem.Select("ID_sv = " & ID_sv).FirstOrDefault
                For Each c As String In {"TBCHT", "TBCHT10", "Tong_so_tin_chi_dk", "So_mon_no", "So_mon_duoi_C", "So_tc_tichluy"}
                    ' DBNull also becomes 0, so the later comparisons never meet a null.
                    r(c) = If(d Is Nothing OrElse IsDBNull(d(c)), 0, d(c))
                Next
                r("Khong_dat_mon_chung_chi") = d IsNot Nothing AndAlso CBool(d("Khong_dat_mon_chung_chi"))
                Dim rl As DataRow = dtRL.Select("ID_sv = " & ID_sv).FirstOrDefault
                ' No conduct row gives a score of 0, which means conduct grade 4, so the student
                ' cannot qualify.
                r("Tong_diem_rl") = If(rl Is Nothing, 0, rl("Tong_diem"))
                ' All of the student's discipline texts are joined with "; ". With none the result
                ' is "", which the qualifying test requires.
                r("Xu_ly_ky_luat") = String.Join("; ", dtKL.Select("ID_sv = " & ID_sv).Select(Function(k) k("Xu_ly_ky_luat").ToString))
                r("Diem_thuong") = 0
                ' Diem_thuong is 0 here, so TBCHT_HB equals TBCHT.
                r("TBCHT_HB") = r("TBCHT") + r("Diem_thuong")
                r("TBCHT10_HB") = r("TBCHT10")
                r("HB_HT") = 0
                r("HB_CS") = 0
                ' The study grade uses 3.6/3.2/2.5 on the 4-point scale or 9/8/7 on the 10-point
                ' scale.
                r("ID_xep_loai_HT") = If(Thang4, XepLoai(r("TBCHT_HB"), 3.6, 3.2, 2.5), XepLoai(r("TBCHT10_HB"), 9, 8, 7))
                r("ID_xep_loai_RL") = XepLoai(r("Tong_diem_rl"), 90, 80, 65)
                ' The award grade is the worse of the two grades. Study grade 1 with a conduct
                ' score of 82 (grade 2) gives 2, while a conduct score of 60 gives 4 and rules the
                ' student out.
                r("ID_xep_loai_hb") = Math.Max(CInt(r("ID_xep_loai_HT")), CInt(r("ID_xep_loai_RL")))
                ' Credits must be above zero as well as at least the minimum, so even a minimum of
                ' 0 excludes a student with no registered credits.
                r("Dat_tien_do") = r("Tong_so_tin_chi_dk") > 0 AndAlso r("Tong_so_tin_chi_dk") >= Tin_chi_min
                ' Every condition must hold. For example, grade 2, no discipline, no failed
                ' subject, 18 credits against a minimum of 15 and an average of 3.3 against 2.5 on
                ' the 4-point scale qualifies, while a single failed subject does not.
                r("Dat_hb") = r("ID_xep_loai_hb") <= 3 AndAlso r("Xu_ly_ky_luat") = "" AndAlso r("So_mon_no") = 0 AndAlso r("Dat_tien_do") AndAlso
                              Not r("Khong_dat_mon_chung_chi") AndAlso If(Thang4, r("TBCHT_HB"), r("TBCHT10_HB")) >= Diem_min
                If r("Dat_hb") Then So_luong += 1
                kq.Rows.Add(r)
            Next
            Return kq
        End Function

        ''' <summary>
        ''' Gives awards to the qualifying students of dt in rank order (grade, then average, then
        ''' conduct) while Con_lai allows: HB_HT gets the programme's monthly amount of the grade.
        ''' </summary>
        Private Function XetHocBong(ByVal ID_he As Integer, ByVal dt As DataTable, ByVal dtPhanLoai As DataTable, ByVal Thang4 As Boolean,
                                    ByVal Con_lai As Func(Of Double, Boolean)) As DataTable
            ' Keeps only qualifying rows, ranked best first, using the average column of the scale
            ' used for grading. The list is taken before the loop writes HB_HT into the rows.
            Dim dv As New DataView(dt, "Dat_hb = True", "ID_xep_loai_hb ASC, " & If(Thang4, "TBCHT_HB", "TBCHT10_HB") & " DESC, Tong_diem_rl DESC", DataViewRowState.CurrentRows)
            For Each sv As DataRowView In dv.Cast(Of DataRowView).ToList()
                ' Finds the amount row for the programme and grade; a missing row leaves Tien at
                ' 0.
                Dim pl As DataRow = dtPhanLoai.Select("ID_he = " & ID_he & " AND ID_xep_loai_hb = " & sv("ID_xep_loai_hb")).FirstOrDefault
                ' Commas are stripped from the stored amount before conversion, and then the
                ' percentage is applied, so "1,500,000" at 80 gives 1,200,000.
                Dim Tien As Double = If(pl Is Nothing, 0, CDbl(pl("HB_HT").ToString.Replace(",", "")) * CDbl(pl("Phan_tram_HB")) / 100)
                ' The loop stops at the first student with no amount or whom Con_lai refuses.
                ' Lower-ranked students keep HB_HT 0 even if a cheaper grade would still fit.
                If Tien <= 0 OrElse Not Con_lai(Tien) Then Exit For
                sv("HB_HT") = Tien
            Next
            ' dt is changed in place, and the same table is returned.
            Return dt
        End Function

        ''' <summary>At most So_xuat awards.</summary>
        Public Function XetHocBong_Xuat_HB(ByVal ID_he As Integer, ByVal dt As DataTable, ByVal dtPhanLoai As DataTable, ByVal So_xuat As Integer,
                                           ByVal Thang4 As Boolean, ByVal Lan_xet As Integer) As DataTable
            ' Counts calls, incrementing before the test. With So_xuat 2 the third call returns
            ' False and stops the loop, and So_xuat 0 gives no awards.
            Dim Da_cap As Integer = 0
            Return XetHocBong(ID_he, dt, dtPhanLoai, Thang4, Function(Tien)
                                                                  Da_cap += 1
                                                                  Return Da_cap <= So_xuat
                                                              End Function)
        End Function

        ''' <summary>Awards whose amounts for So_thang months stay within So_tien.</summary>
        Public Function XetHocBong_Tien_HB(ByVal ID_he As Integer, ByVal dt As DataTable, ByVal dtPhanLoai As DataTable, ByVal So_tien As Double,
                                           ByVal Thang4 As Boolean, ByVal Lan_xet As Integer) As DataTable
            Dim Da_chi As Double = 0
            Return XetHocBong(ID_he, dt, dtPhanLoai, Thang4, Function(Tien)
                                                                  ' Each award costs Tien × So_thang. With So_tien
                                                                  ' 30,000,000 and 1,200,000 a month, five awards use
                                                                  ' exactly 30,000,000 and the sixth would exceed it.
                                                                  ' The closure adds to Da_chi only when it returns
                                                                  ' True, so a refused award is not counted.
                                                                  If Da_chi + Tien * So_thang > So_tien Then Return False
                                                                  Da_chi += Tien * So_thang
                                                                  Return True
                                                              End Function)
        End Function
#End Region

#Region "Update"
        Public Function ThemMoi_ESSDanhSachHocBong(ByVal obj As ESSDanhSachHocBong) As Integer
            ' The twenty ? marks take the values in the listed column order. REPLACE INTO replaces
            ' any row clashing on a key rather than failing, and Duoc_nhan_hb and Bo_sung_hb are
            ' not among the columns written.
            Return Connect.ExecuteSql("REPLACE INTO ACC_DanhSachHocBong (ID_phan_bo, ID_sv, ID_xep_loai_hb, ID_xep_loai_HT, ID_xep_loai_RL, TBCHT, TBCHT10, Diem_thuong," &
                                      " TBCHT_HB, TBCHT10_HB, HB_HT, HB_CS, Tong_diem_rl, Tong_so_tin_chi_dk, Dat_tien_do, Dat_hb, Khong_dat_mon_chung_chi," &
                                      " So_mon_no, So_mon_duoi_C, So_tc_tichluy) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                                      obj.ID_phan_bo, obj.ID_sv, obj.ID_xep_loai_hb, obj.ID_xep_loai_HT, obj.ID_xep_loai_RL, obj.TBCHT, obj.TBCHT10, obj.Diem_thuong,
                                      obj.TBCHT_HB, obj.TBCHT10_HB, obj.HB_HT, obj.HB_CS, obj.Tong_diem_rl, obj.Tong_so_tin_chi_dk, obj.Dat_tien_do, obj.Dat_hb,
                                      obj.Khong_dat_mon_chung_chi, obj.So_mon_no, obj.So_mon_duoi_C, obj.So_tc_tichluy)
        End Function

        Public Function Xoa_ESSDanhSachHocBong(ByVal ID_phan_bo As Integer) As Integer
            ' Removes every result row of the allocation.
            Return Connect.ExecuteSql("DELETE FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ?", ID_phan_bo)
        End Function

        Public Function Xoa_ESSDanhSachHocBong_SinhVien(ByVal ID_phan_bo As Integer, ByVal ID_sv As Integer) As Integer
            ' Removes only this one student's row from the allocation.
            Return Connect.ExecuteSql("DELETE FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ? AND ID_sv = ?", ID_phan_bo, ID_sv)
        End Function
#End Region
    End Class
End Namespace
