Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Promotion review (xét lên lớp, cảnh báo kết quả học tập) of the students of a class in a
    ''' term: computes each student's averages and warning reasons from the marks and the criteria
    ''' in SYS_ThamSoHeThong, stores the results in MARK_XetLenLop and sums them up for the prints.
    ''' </summary>
    Public Class DanhSachXetLenLop_Bussines
        ''' <summary>
        ''' Students reviewed by XetLenLop, one row per student with an ID_sv column; it is set only
        ''' by the constructor that takes dtSinhVien, so XetLenLop needs an instance built that way.
        ''' </summary>
        Private mdtSinhVien As DataTable

        Public Sub New()
        End Sub

        Public Sub New(ByVal ID_dv As String, ByVal ID_lop As String, ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer,
                       ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_dt As Integer, ByVal dtSinhVien As DataTable)
            ' Only the student table is kept; it is the sole input of the per-student loop in
            ' XetLenLop.
            mdtSinhVien = dtSinhVien
        End Sub

#Region "Xét"
        ''' <summary>Term key that sorts in time order: "2019-2020" term 2 gives "2019-2020/2".</summary>
        Private Shared Function KyXet(ByVal Hoc_ky As Object, ByVal Nam_hoc As Object) As String
            ' Keys are compared with ordinal string order, so the year part must come first and
            ' share one format, and Hoc_ky must be one digit; term 10 would sort before term 2.
            Return Nam_hoc.ToString & "/" & Hoc_ky.ToString
        End Function

        ''' <summary>Credit-weighted 4-point average of rows; 0 with no credits.</summary>
        Private Shared Function TrungBinh(ByVal rows As IEnumerable(Of DataRow), ByRef So_tc As Double) As Double
            ' Weights each mark by its credits, e.g. 3.0 on 3 credits and 2.0 on 2 credits give
            ' tong 13, So_tc 5 and 2.6; So_tc is reset here so the caller reads the credits of
            ' this row set alone.
            Dim tong As Double = 0
            So_tc = 0
            For Each r As DataRow In rows
                tong += CDbl(r("Diem_so")) * CDbl(r("So_hoc_trinh"))
                So_tc += CDbl(r("So_hoc_trinh"))
            Next
            ' The zero-credit guard keeps an empty row set from dividing by zero.
            Return If(So_tc = 0, 0, Math.Round(tong / So_tc, 2))
        End Function

        ''' <summary>Best mark of each subject among the rows (for the accumulated average).</summary>
        Private Shared Function DiemCaoNhat(ByVal rows As IEnumerable(Of DataRow)) As List(Of DataRow)
            ' Rows are grouped by ID_mon and the highest Diem_so wins, so a subject retaken with
            ' 1.5 then 3.0 contributes one row at 3.0 and its credits once; on equal marks the
            ' earlier row in input order is kept.
            Return rows.GroupBy(Function(r) CInt(r("ID_mon"))).Select(Function(g) g.OrderByDescending(Function(r) CDbl(r("Diem_so"))).First).ToList
        End Function

        ''' <summary>A criterion value when it is active, Nothing when it is not.</summary>
        Private Shared Function TieuChi(ByVal ts As ThamSoHeThong_Bussines, ByVal Ten As String) As Double?
            ' An inactive criterion gives Nothing, and every check in XetLenLop that uses it is
            ' skipped.
            If Not ts.Doc_tham_so_Active(Ten) Then Return Nothing
            ' Val reads the leading number of the stored text; text with no leading number gives
            ' 0, which is then an active threshold of 0.
            Return Val(ts.Doc_tham_so(Ten))
        End Function

        ''' <summary>
        ''' Reviews each student of the class in term Hoc_ky of Nam_hoc: term, previous-term, year
        ''' and accumulated averages (4-point), credits, the reasons for a warning (Ly_do) and
        ''' whether the student must leave (Thoi_hoc).
        ''' </summary>
        Public Function XetLenLop(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_Bomon As Integer, ByVal Lan_xet As Integer, ByVal Xet_ky_phu As Boolean) As DataTable
            ' Criteria are read once, before the student loop, and then apply to every student of
            ' this call.
            Dim ts As New ThamSoHeThong_Bussines
            Dim kyDau As Double? = TieuChi(ts, "KyDau_TBCTL"), kyBatKy As Double? = TieuChi(ts, "KyBatKy_TBCTL")
            Dim kyTBCHT As Double? = TieuChi(ts, "KyBatKy_TBCHT"), kyTBCHT10 As Double? = TieuChi(ts, "KyBatKy_TBCHT10")
            Dim haiKy As Double? = TieuChi(ts, "2KyLienTiep_TBCTL"), namXet As Double? = TieuChi(ts, "NamXet_TBCHT")
            Dim soTCF As Double? = TieuChi(ts, "So_tin_chi_DiemF")
            ' Accumulated-average limits by study year: index 0 first year, 1 second, 2 third, 3
            ' fourth year and later.
            Dim namTBCTL() As Double? = {TieuChi(ts, "NamDau_TBCTL"), TieuChi(ts, "NamThu2_TBCTL"), TieuChi(ts, "NamThu3_TBCTL"), TieuChi(ts, "TuNamThu4_TBCTL")}

            Dim kq As New DataTable
            For Each c As String In {"ID_sv", "Ly_do", "Thoi_hoc", "So_TCTL", "TBCTL", "So_TCHT", "TBCHT_Ky", "Xephang_Nam_daoTao", "TBCHT_Ky_Truoc", "TBCTL_Ky",
                                     "TBCTL_Ky_Truoc", "So_TC_No", "ID_xep_hang", "ID_xep_loai", "So_TCHT_Ky", "TBCHT_Nam"}
                ' Ly_do and Xephang_Nam_daoTao are text, Thoi_hoc is Boolean, and every other
                ' column, ID_sv and the rank codes included, is Double.
                kq.Columns.Add(c, If(c = "Ly_do" OrElse c = "Xephang_Nam_daoTao", GetType(String), If(c = "Thoi_hoc", GetType(Boolean), GetType(Double))))
            Next
            ' Key of the reviewed term; marks of later terms are filtered out below, so the
            ' results describe the student as of this term.
            Dim kyNay As String = KyXet(Hoc_ky, Nam_hoc)
            Dim clsDiem As New Diem_Bussines
            For Each sv As DataRow In mdtSinhVien.Rows
                Dim ID_sv As Integer = CInt(sv("ID_sv"))
                ' Drops marks flagged Khong_tinh_TBCHT, supplementary-term marks unless Xet_ky_phu
                ' is set, and any exam term after the reviewed one.
                Dim diem As List(Of DataRow) = clsDiem.BangDiemSinhVienToanKhoa(ID_sv, 0, "").Rows.Cast(Of DataRow) _
                    .Where(Function(r) Not CBool(r("Khong_tinh_TBCHT")) AndAlso (Xet_ky_phu OrElse Not CBool(r("Ky_phu"))) AndAlso String.CompareOrdinal(KyXet(r("Hoc_ky_thi"), r("Nam_hoc_thi")), kyNay) <= 0).ToList
                ' Distinct terms in time order; a count of at most one marks the student's first
                ' term for the TBCTL checks.
                Dim cacKy As List(Of String) = diem.Select(Function(r) KyXet(r("Hoc_ky_thi"), r("Nam_hoc_thi"))).Distinct.OrderBy(Function(k) k, StringComparer.Ordinal).ToList
                ' Latest term with marks before the reviewed one, or Nothing; with Nothing both
                ' previous-term averages are 0 and the two-term rule is skipped.
                Dim kyTruoc As String = cacKy.Where(Function(k) String.CompareOrdinal(k, kyNay) < 0).LastOrDefault
                ' Study year is the number of distinct school years with marks, e.g. marks in
                ' 2019-2020 and 2020-2021 give year 2.
                Dim Nam_thu As Integer = diem.Select(Function(r) r("Nam_hoc_thi").ToString).Distinct.Count

                Dim dr As DataRow = kq.NewRow
                ' tc receives the credits of each TrungBinh call in turn, so its value at any
                ' point is that of the latest call.
                Dim tc As Double
                dr("ID_sv") = ID_sv
                ' Term average uses every attempt in the reviewed term, failed ones included; tc
                ' is then the term's credits.
                dr("TBCHT_Ky") = TrungBinh(diem.Where(Function(r) KyXet(r("Hoc_ky_thi"), r("Nam_hoc_thi")) = kyNay), tc)
                dr("So_TCHT_Ky") = tc
                dr("TBCHT_Ky_Truoc") = If(kyTruoc Is Nothing, 0, TrungBinh(diem.Where(Function(r) KyXet(r("Hoc_ky_thi"), r("Nam_hoc_thi")) = kyTruoc), tc))
                ' Year average covers all terms of Nam_hoc up to the reviewed one.
                dr("TBCHT_Nam") = TrungBinh(diem.Where(Function(r) r("Nam_hoc_thi").ToString = Nam_hoc), tc)
                ' From here on only the best attempt of each subject counts, e.g. best marks 3.0
                ' on 3 credits and 0.5 on 2 credits give So_TCHT 5, So_TC_No 2, TBCTL 3.0 and
                ' So_TCTL 3.
                Dim tot As List(Of DataRow) = DiemCaoNhat(diem)
                dr("So_TCHT") = tot.Sum(Function(r) CDbl(r("So_hoc_trinh")))
                ' Credits still owed are those of subjects whose best mark is below 1.
                dr("So_TC_No") = tot.Where(Function(r) CDbl(r("Diem_so")) < 1).Sum(Function(r) CDbl(r("So_hoc_trinh")))
                dr("TBCTL") = TrungBinh(tot.Where(Function(r) CDbl(r("Diem_so")) >= 1), tc)
                dr("So_TCTL") = tc
                dr("TBCTL_Ky") = dr("TBCTL")
                ' The same accumulated average, limited to terms up to the previous one; when it
                ' runs, tc becomes its credits.
                dr("TBCTL_Ky_Truoc") = If(kyTruoc Is Nothing, 0, TrungBinh(DiemCaoNhat(diem.Where(Function(r) String.CompareOrdinal(KyXet(r("Hoc_ky_thi"), r("Nam_hoc_thi")), kyTruoc) <= 0)).Where(Function(r) CDbl(r("Diem_so")) >= 1), tc))
                ' ID_xep_hang holds the study year count.
                dr("ID_xep_hang") = Nam_thu
                dr("Xephang_Nam_daoTao") = "Năm thứ " & Nam_thu
                Dim tl As Double = CDbl(dr("TBCTL"))
                ' Classification from TBCTL: 3.6 or more is 1, 3.2 is 2, 2.5 is 3, 2.0 is 4, below
                ' that 5; e.g. 3.4 gives 2 and 1.9 gives 5.
                dr("ID_xep_loai") = If(tl >= 3.6, 1, If(tl >= 3.2, 2, If(tl >= 2.5, 3, If(tl >= 2, 4, 5))))

                Dim lyDo As New List(Of String)
                Dim kyHT As Double = CDbl(dr("TBCHT_Ky"))
                If kyTBCHT.HasValue AndAlso kyHT < kyTBCHT.Value Then lyDo.Add("TBCHT học kỳ " & kyHT & " < " & kyTBCHT.Value)
                ' The 4-point term average is scaled by 2.5 to meet a 10-point limit, e.g. 2.0
                ' becomes 5.0.
                If kyTBCHT10.HasValue AndAlso kyHT * 2.5 < kyTBCHT10.Value Then lyDo.Add("TBCHT học kỳ (thang 10) < " & kyTBCHT10.Value)
                ' The first-term limit and the any-term limit on TBCTL exclude each other, chosen
                ' by how many terms have marks.
                If cacKy.Count <= 1 AndAlso kyDau.HasValue AndAlso tl < kyDau.Value Then lyDo.Add("TBCTL học kỳ đầu " & tl & " < " & kyDau.Value)
                If cacKy.Count > 1 AndAlso kyBatKy.HasValue AndAlso tl < kyBatKy.Value Then lyDo.Add("TBCTL " & tl & " < " & kyBatKy.Value)
                If namXet.HasValue AndAlso CDbl(dr("TBCHT_Nam")) < namXet.Value Then lyDo.Add("TBCHT năm học " & dr("TBCHT_Nam").ToString & " < " & namXet.Value)
                If soTCF.HasValue AndAlso CDbl(dr("So_TC_No")) > soTCF.Value Then lyDo.Add("Số tín chỉ nợ " & dr("So_TC_No").ToString & " > " & soTCF.Value)
                ' Empty when no criterion is broken.
                dr("Ly_do") = String.Join("; ", lyDo)

                ' Study year clamped to 1..4 before indexing, so year 0 uses the first-year limit
                ' and year 6 the fourth-year limit.
                Dim nam As Double? = namTBCTL(Math.Min(Math.Max(Nam_thu, 1), 4) - 1)
                ' tc here is the credits of the latest TrungBinh call: credits passed up to the
                ' previous term when one exists, otherwise So_TCTL.
                Dim thoiHoc As Boolean = nam.HasValue AndAlso tl < nam.Value AndAlso tc > 0
                ' The two-term rule expels only when both the current and the previous accumulated
                ' averages are below the limit.
                If haiKy.HasValue AndAlso kyTruoc IsNot Nothing AndAlso tl < haiKy.Value AndAlso CDbl(dr("TBCTL_Ky_Truoc")) < haiKy.Value Then thoiHoc = True
                dr("Thoi_hoc") = thoiHoc
                ' An expelled student with no recorded reason gets a default reason, so Ly_do is
                ' never empty when Thoi_hoc is set.
                If thoiHoc AndAlso dr("Ly_do").ToString = "" Then dr("Ly_do") = "TBCTL " & tl & " dưới mức cho phép"
                kq.Rows.Add(dr)
            Next
            Return kq
        End Function

        ''' <summary>
        ''' The student's warning level before term Hoc_ky of Nam_hoc (the board's level of the
        ''' latest earlier review) and, in Ly_do, the reasons given so far.
        ''' </summary>
        Public Function getLan_canh_bao(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_sv As Integer, ByRef Ly_do As String) As Integer
            ' Nam_hoc is compared as text; a row is earlier when its year sorts lower, or when the
            ' year matches and the term is lower, and only the latest such row is read.
            Dim dt As DataTable = Connect.Query("SELECT Lan_canh_bao, Lan_canh_bao_hd, Ly_do_cac_ky FROM MARK_XetLenLop WHERE ID_sv = ?" &
                " AND (Nam_hoc < ? OR (Nam_hoc = ? AND Hoc_ky < ?)) ORDER BY Nam_hoc DESC, Hoc_ky DESC LIMIT 1", ID_sv, Nam_hoc, Nam_hoc, Hoc_ky)
            ' Cleared first so the caller gets an empty reason when there is no earlier review.
            Ly_do = ""
            If dt.Rows.Count = 0 Then Return 0
            Ly_do = dt.Rows(0)("Ly_do_cac_ky").ToString
            ' The board's level wins when above 0, e.g. board 0 and computed 2 give 2, board 3
            ' gives 3; both columns must hold values, since CInt of DBNull throws.
            Return If(CInt(dt.Rows(0)("Lan_canh_bao_hd")) > 0, CInt(dt.Rows(0)("Lan_canh_bao_hd")), CInt(dt.Rows(0)("Lan_canh_bao")))
        End Function

        Public Function KiemTraTonTai_CanhBao(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Boolean
            ' True when the student has any result row for the term, whatever the review round.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM MARK_XetLenLop WHERE ID_sv = ? AND Hoc_ky = ? AND Nam_hoc = ?", ID_sv, Hoc_ky, Nam_hoc)) > 0
        End Function

        Public Function Insert_XetLenLop_KhiTongHop(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_canh_bao As Integer, ByVal Ly_do As Object,
                                                    ByVal So_TCTL As Object, ByVal TBCTL As Object, ByVal So_TCHT As Object, ByVal TBCHT_Ky As Object, ByVal Lan_xet As Integer,
                                                    ByVal XepHang_Nam_DaoTao As Object, ByVal Ly_do_cac_ky As String, ByVal TBCHT_Ky_Truoc As Object, ByVal Ly_do_ky_xet As String,
                                                    ByVal TBCTL_Ky As Object, ByVal TBCTL_Ky_Truoc As Object, ByVal So_TC_No As Object, ByVal ID_xep_hang As Object, ByVal ID_xep_loai As Object,
                                                    ByVal Muc_canh_bao_ky As Integer, ByVal So_TCHT_Ky As Object, ByVal Muc_canh_bao_ky_truoc As Integer, ByVal TBCHT_Nam As String) As Integer
            ' The 23 values are bound by position, so their order must follow the column list; Val
            ' turns TBCHT_Nam into a number, 0 when it is not numeric.
            Return Connect.ExecuteSql("INSERT INTO MARK_XetLenLop (ID_sv, Hoc_ky, Nam_hoc, Lan_canh_bao, Ly_do, So_TCTL, TBCTL, So_TCHT, TBCHT_Ky, Lan_xet, XepHang_Nam_DaoTao," &
                " Ly_do_cac_ky, TBCHT_Ky_Truoc, Ly_do_ky_xet, TBCTL_Ky, TBCTL_Ky_Truoc, So_TC_No, ID_xep_hang, ID_xep_loai, Muc_canh_bao_ky, So_TCHT_Ky, Muc_canh_bao_ky_truoc, TBCHT_Nam)" &
                " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", ID_sv, Hoc_ky, Nam_hoc, Lan_canh_bao, Ly_do, So_TCTL, TBCTL, So_TCHT, TBCHT_Ky, Lan_xet,
                XepHang_Nam_DaoTao, Ly_do_cac_ky, TBCHT_Ky_Truoc, Ly_do_ky_xet, TBCTL_Ky, TBCTL_Ky_Truoc, So_TC_No, ID_xep_hang, ID_xep_loai, Muc_canh_bao_ky, So_TCHT_Ky,
                Muc_canh_bao_ky_truoc, Val(TBCHT_Nam))
        End Function

        ''' <summary>Removes the unlocked review results of a class in a term before it is reviewed again.</summary>
        Public Function Delete_XetLenLop_KhiTongHop_TheoSinhVien(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_lop As String) As Integer
            ' Only MARK_XetLenLop rows are deleted; the join just selects students of the listed
            ' classes, and locked results are kept.
            Return Connect.ExecuteSql("DELETE x FROM MARK_XetLenLop x INNER JOIN STU_DanhSach ds ON ds.ID_sv = x.ID_sv" &
                " WHERE x.Hoc_ky = ? AND x.Nam_hoc = ? AND FIND_IN_SET(ds.ID_lop, ?) AND x.`Lock` = 0", Hoc_ky, Nam_hoc, ID_lop)
        End Function

        ''' <summary>The students of a view picked for a board decision, with their student details.</summary>
        Public Function Danh_sach_sinh_vien_chon(ByVal dv As DataView) As DataTable
            ' Copies the view's visible rows in its sort order, with only these columns in this
            ' order; every name must exist in the view's table.
            Return dv.ToTable(False, "ID_sv", "Ma_sv", "Ho_ten", "Ngay_sinh", "Ten_lop", "Hoc_ky", "Nam_hoc", "Lan_canh_bao", "Lan_canh_bao_hd", "Ly_do")
        End Function
#End Region

#Region "Tổng hợp"
        ''' <summary>
        ''' Ends inside the WHERE clause so a condition beginning with " AND" can be appended;
        ''' parameters are the class list, term and year, in that order.
        ''' </summary>
        Private Const SQL_XET As String = "SELECT x.*, hs.Ma_sv, hs.Ho_ten, hs.Ho_dem, hs.Ten, hs.Ngay_sinh, h.Ten_he, k.Ten_khoa, l.Khoa_hoc, l.ID_lop, l.Ten_lop," &
            " IF(x.Lan_canh_bao = 1, 'X', '') AS Muc_canh_cao1, IF(x.Lan_canh_bao = 2, 'X', '') AS Muc_canh_cao2, IF(x.Lan_canh_bao >= 3, 'X', '') AS Muc_canh_cao3," &
            " IFNULL(x.Ly_do_ky_xet, '') AS Ly_do_xet" &
            " FROM MARK_XetLenLop x INNER JOIN STU_HoSoSinhVien hs ON hs.ID_sv = x.ID_sv INNER JOIN STU_DanhSach ds ON ds.ID_sv = x.ID_sv" &
            " INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop LEFT JOIN STU_He h ON h.ID_he = l.ID_he LEFT JOIN STU_Khoa k ON k.ID_khoa = l.ID_khoa" &
            " WHERE FIND_IN_SET(ds.ID_lop, ?) AND x.Hoc_ky = ? AND x.Nam_hoc = ?"

        Private Function DanhSachXet(ByVal dsID_lop As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal DieuKien As String) As DataTable
            ' The class list, term and year bind to the three placeholders of SQL_XET in that
            ' order.
            Dim dt As DataTable = Connect.Query(SQL_XET & DieuKien & " ORDER BY h.Ten_he, l.Khoa_hoc, l.Ten_lop, hs.Ten, hs.Ho_ten", dsID_lop, Hoc_ky, Nam_hoc)
            ' The raw column goes first so the IFNULL copy can take its name; readers of
            ' Ly_do_ky_xet then get empty text instead of DBNull.
            dt.Columns.Remove("Ly_do_ky_xet")
            dt.Columns("Ly_do_xet").ColumnName = "Ly_do_ky_xet"
            Return dt
        End Function

        ''' <summary>Students at a warning level up to the term, with a mark in the column of their level.</summary>
        Public Function TongHop_CanhBao_3Muc(ByVal dsID_lop As String, ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer,
                                             ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_xet As Integer, ByVal Loai As Integer) As DataTable
            ' Only students with a warning level of 1 or more.
            Return DanhSachXet(dsID_lop, Hoc_ky, Nam_hoc, " AND x.Lan_canh_bao > 0")
        End Function

        ''' <summary>Every reviewed student; the prints keep those not expelled.</summary>
        Public Function TongHop_CanhBao_HocTiep(ByVal dsID_lop As String, ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer,
                                                ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_xet As Integer, ByVal Loai As Integer) As DataTable
            Return DanhSachXet(dsID_lop, Hoc_ky, Nam_hoc, "")
        End Function

        ''' <summary>
        ''' Per class: number of students (So_sv_lop), per grade 1-5 the count (SL/XLSL) and its share
        ''' of the class (PT/XLPT), of the intake (KPT/XLKPT) and of the programme (HPT/XLHPT); the
        ''' same for those who continue (HT), are warned (CB) and are expelled (TH).
        ''' </summary>
        Public Function TongHop_CanhBao_ThongKePhanLoai(ByVal dsID_lop As String, ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer,
                                                        ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_xet As Integer, ByVal Loai As Integer) As DataTable
            ' Statistics are built in memory from the review rows of the listed classes.
            Dim ds As DataTable = DanhSachXet(dsID_lop, Hoc_ky, Nam_hoc, "")
            Dim kq As New DataTable
            kq.Columns.Add("Ten_he") : kq.Columns.Add("Khoa_hoc", GetType(Integer)) : kq.Columns.Add("Ten_lop") : kq.Columns.Add("So_sv_lop", GetType(Integer))
            Dim nhom As New Dictionary(Of String, Func(Of DataRow, Boolean))
            For i As Integer = 1 To 5
                ' Each predicate captures its own copy; capturing the loop variable would make all
                ' five see its final value.
                Dim xl As Integer = i
                nhom.Add(i.ToString, Function(r) CInt(r("ID_xep_loai")) = xl)
            Next
            ' HT (continue) is every level below 3, level 0 included; CB is levels 1 and 2; TH is
            ' level 3 and above.
            nhom.Add("HT", Function(r) CInt(r("Lan_canh_bao")) < 3)
            nhom.Add("CB", Function(r) CInt(r("Lan_canh_bao")) >= 1 AndAlso CInt(r("Lan_canh_bao")) < 3)
            nhom.Add("TH", Function(r) CInt(r("Lan_canh_bao")) >= 3)
            For Each k As String In nhom.Keys
                ' Grade keys give columns such as SL1, PT1, KPT1, HPT1 plus XLSL1 and the like;
                ' other keys give HTSL, HTPT and so on; counts are Integer, shares Double.
                Dim p As String = If(IsNumeric(k), "", k)
                For Each c As String In {"SL", "PT", "KPT", "HPT"}
                    Dim ten As String = If(p = "", c & k, p & c)
                    kq.Columns.Add(ten, If(c = "SL", GetType(Integer), GetType(Double)))
                    If p = "" Then kq.Columns.Add("XL" & c & k, If(c = "SL", GetType(Integer), GetType(Double)))
                Next
            Next
            Dim rows As List(Of DataRow) = ds.Rows.Cast(Of DataRow).ToList
            ' One output row per class; So_sv_lop is the class's number of review rows.
            For Each g In rows.GroupBy(Function(r) CInt(r("ID_lop")))
                Dim r0 As DataRow = g.First
                Dim dr As DataRow = kq.NewRow
                dr("Ten_he") = r0("Ten_he") : dr("Khoa_hoc") = r0("Khoa_hoc") : dr("Ten_lop") = r0("Ten_lop") : dr("So_sv_lop") = g.Count
                ' Intake and programme are matched by names and values among the rows of the
                ' listed classes only, so the class's own rows always count and no denominator is
                ' 0.
                Dim khoa As List(Of DataRow) = rows.Where(Function(r) r("Ten_he").ToString = r0("Ten_he").ToString AndAlso r("Khoa_hoc").ToString = r0("Khoa_hoc").ToString).ToList
                Dim he As List(Of DataRow) = rows.Where(Function(r) r("Ten_he").ToString = r0("Ten_he").ToString).ToList
                For Each k As String In nhom.Keys
                    Dim f As Func(Of DataRow, Boolean) = nhom(k)
                    Dim sl As Integer = g.Count(f)
                    ' Shares are fractions, not percentages, e.g. 4 students of grade 2 in a class
                    ' of 20, an intake of 50 and a programme of 200 give 0.2, 0.08 and 0.02.
                    Dim v As Object() = {sl, sl / g.Count, sl / khoa.Count, sl / he.Count}
                    Dim cs As String() = {"SL", "PT", "KPT", "HPT"}
                    For j As Integer = 0 To 3
                        If IsNumeric(k) Then
                            ' Grade groups write the same values under both column names.
                            dr(cs(j) & k) = v(j) : dr("XL" & cs(j) & k) = v(j)
                        Else
                            dr(k & cs(j)) = v(j)
                        End If
                    Next
                Next
                kq.Rows.Add(dr)
            Next
            Return kq
        End Function

        ''' <summary>Per class (or faculty): students reviewed and how many are at each warning level.</summary>
        Private Function DemCanhBao(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String, ByVal Nhom As String, ByVal Muc As String) As DataTable
            ' Nhom and Muc go into the SQL text itself, so they must be column expressions; each
            ' SUM of a comparison counts the rows where it holds, with level 3 and above counted
            ' as expelled.
            Return Connect.Query("SELECT " & Nhom & ", COUNT(*) AS So_sv, SUM(" & Muc & " = 0) AS So_binh_thuong, SUM(" & Muc & " = 1) AS So_canh_bao1," &
                " SUM(" & Muc & " = 2) AS So_canh_bao2, SUM(" & Muc & " >= 3) AS So_thoi_hoc" &
                " FROM MARK_XetLenLop x INNER JOIN STU_DanhSach ds ON ds.ID_sv = x.ID_sv INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop" &
                " LEFT JOIN STU_He h ON h.ID_he = l.ID_he LEFT JOIN STU_Khoa k ON k.ID_khoa = l.ID_khoa" &
                " WHERE x.Hoc_ky = ? AND x.Nam_hoc = ? AND FIND_IN_SET(ds.ID_lop, ?) GROUP BY " & Nhom & " ORDER BY " & Nhom, Hoc_ky, Nam_hoc, dsID_lop)
        End Function

        Public Function TongHop_LanCanhBao_Lop(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
            ' Counted by class on the cumulative warning level.
            Return DemCanhBao(Hoc_ky, Nam_hoc, dsID_lop, "h.Ten_he, l.Khoa_hoc, l.Ten_lop", "x.Lan_canh_bao")
        End Function

        Public Function TongHop_LanCanhBao_Lop_Ky_xet(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
            ' Counted by class on the term's own warning level.
            Return DemCanhBao(Hoc_ky, Nam_hoc, dsID_lop, "h.Ten_he, l.Khoa_hoc, l.Ten_lop", "x.Muc_canh_bao_ky")
        End Function

        Public Function TongHop_LanCanhBao_Khoa_New(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
            ' Counted by faculty on the cumulative warning level.
            Return DemCanhBao(Hoc_ky, Nam_hoc, dsID_lop, "k.Ten_khoa", "x.Lan_canh_bao")
        End Function
#End Region
    End Class
End Namespace
