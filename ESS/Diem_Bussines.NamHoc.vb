Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Yearly mark summary of classes (lorlaVia_TongHop_DiemNamHoc) and its classifications.</summary>
    Partial Public Class Diem_Bussines
        ''' <summary>
        ''' Both fields are filled on first use by the properties below and reused afterwards.
        ''' </summary>
        Private mChuongTrinh As ChuongTrinhDaoTao_Bussines
        Private mThanhPhan As ThanhPhanDiem_Bussines

        ''' <summary>Study grade of a 4-point average.</summary>
        Public Shared Function XepLoai(ByVal TBC As Double) As String
            ' For example, 3.19 misses 3.2 and gives "Khá", and 1.99 gives "Yếu".
            If TBC >= 3.6 Then Return "Xuất sắc"
            If TBC >= 3.2 Then Return "Giỏi"
            If TBC >= 2.5 Then Return "Khá"
            If TBC >= 2 Then Return "Trung bình"
            If TBC >= 1 Then Return "Yếu"
            Return "Kém"
        End Function

        ''' <summary>The subjects of the programme ID_dt the object was made for.</summary>
        Public ReadOnly Property ESSMonHoc As ChuongTrinhDaoTao_Bussines
            Get
                ' Created once with the mID_dt value at first access, so later reads reuse the
                ' same programme even if mID_dt changes.
                If mChuongTrinh Is Nothing Then mChuongTrinh = New ChuongTrinhDaoTao_Bussines(mID_dt)
                Return mChuongTrinh
            End Get
        End Property

        Public ReadOnly Property ESSThanhPhanDiem As ThanhPhanDiem_Bussines
            Get
                If mThanhPhan Is Nothing Then mThanhPhan = New ThanhPhanDiem_Bussines
                Return mThanhPhan
            End Get
        End Property

        Public Function DanhSachMonHoc() As DataTable
            Return ESSMonHoc.DanhSachMonHoc()
        End Function

        ''' <summary>
        ''' One row per student of the classes: for each subject of the programme its mark of the year
        ''' (attempt Lan_thi, or the best of attempts 1 and 2 with Lan_thi 2) on the 10-point scale (MI, and M10_nLan),
        ''' as a letter (MC), on the 4-point scale (MS), shown in M as a number or a letter (Diem_chu),
        ''' with its exam mark (T..Thi) and component marks (T + ID_mon + ID_thanh_phan); then the
        ''' year's credits and averages, the accumulated ones, the grade and the failed subjects.
        ''' </summary>
        Public Function TongHop_DiemNamHoc(ByVal dsID_lop As String, ByVal Nam_hoc As String, ByVal Lan_thi As Integer, ByVal Ky_phu As Boolean, ByVal Diem_chu As Boolean) As DataTable
            ' All columns are built before any data is read. Each subject of the programme gets
            ' its own set of columns, named by prefix plus ID_mon.
            Dim dt As New DataTable
            dt.Columns.Add("ID_sv", GetType(Integer))
            For Each c As String In {"Ma_sv", "Ho_ten", "Ten_lop"}
                dt.Columns.Add(c)
            Next
            Dim cacMon As New List(Of Objects.ESSChuongTrinhDaoTaoChiTiet)
            For i As Integer = 0 To ESSMonHoc.Count - 1
                cacMon.Add(ESSMonHoc(i))
                Dim id As String = ESSMonHoc(i).ID_mon.ToString
                ' The type of the M column follows Diem_chu: text for letters, Double for 10-point
                ' marks.
                dt.Columns.Add("M" & id, If(Diem_chu, GetType(String), GetType(Double)))
                dt.Columns.Add("MI" & id, GetType(Double))
                dt.Columns.Add("M10_nLan" & id, GetType(Double))
                dt.Columns.Add("MC" & id, GetType(String))
                dt.Columns.Add("MS" & id, GetType(Double))
                dt.Columns.Add("T" & id & "Thi", GetType(Double))
                ' Every component of ESSThanhPhanDiem becomes a column for every subject, even
                ' where a subject never uses it.
                For j As Integer = 0 To ESSThanhPhanDiem.Count - 1
                    dt.Columns.Add("T" & id & ESSThanhPhanDiem(j).ID_thanh_phan, GetType(Double))
                Next
            Next
            For Each c As String In {"So_hoc_trinh", "So_hoc_trinh_tl", "TBCHT", "TBCHT10", "TBCTL"}
                dt.Columns.Add(c, GetType(Double))
            Next
            dt.Columns.Add("Xep_loai")
            dt.Columns.Add("So_mon_no", GetType(Integer))

            ' Three bulk queries feed the loop. sv lists the students of the classes, thi holds
            ' their attempts up to Nam_hoc and Lan_thi, and tp holds the component marks of the
            ' year.
            Dim sv As DataTable = Connect.Query("SELECT hs.ID_sv, hs.Ma_sv, hs.Ho_ten, l.Ten_lop FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON ds.ID_sv = hs.ID_sv" &
                " INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop WHERE FIND_IN_SET(ds.ID_lop, ?) ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", dsID_lop)
            ' With Ky_phu True the placeholder makes the condition pass for every registration
            ' term; with False only rows with Ky_dang_ky = 0 pass. Rows with no TBCMH are dropped,
            ' so every attempt here has a mark.
            Dim thi As DataTable = Connect.Query("SELECT d.ID_sv, d.ID_mon, t.ID_diem, t.Nam_hoc_thi, t.Lan_thi, t.Diem_thi, t.TBCMH FROM MARK_Diem_TC d" &
                " INNER JOIN MARK_DiemThi_TC t ON t.ID_diem = d.ID_diem INNER JOIN STU_DanhSach ds ON ds.ID_sv = d.ID_sv" &
                " WHERE FIND_IN_SET(ds.ID_lop, ?) AND t.Nam_hoc_thi <= ? AND t.Lan_thi <= ? AND (? OR t.Ky_dang_ky = 0) AND t.TBCMH IS NOT NULL", dsID_lop, Nam_hoc, Lan_thi, Ky_phu)
            Dim tp As DataTable = Connect.Query("SELECT tp.ID_diem, tp.ID_thanh_phan, tp.Diem FROM MARK_DiemThanhPhan_TC tp INNER JOIN MARK_Diem_TC d ON d.ID_diem = tp.ID_diem" &
                " INNER JOIN STU_DanhSach ds ON ds.ID_sv = d.ID_sv WHERE FIND_IN_SET(ds.ID_lop, ?) AND tp.Nam_hoc_TP = ?", dsID_lop, Nam_hoc)
            For Each s As DataRow In sv.Rows
                Dim dr As DataRow = dt.NewRow
                For Each c As String In {"ID_sv", "Ma_sv", "Ho_ten", "Ten_lop"}
                    dr(c) = s(c)
                Next
                ' nam and nam10 sum year marks times credits on the 4- and 10-point scales, and
                ' tcNam holds the year's credits. tl and tcTL do the same for accumulated passed
                ' subjects, and no counts failed subjects of the year.
                Dim nam As Double = 0, nam10 As Double = 0, tcNam As Double = 0, tl As Double = 0, tcTL As Double = 0, no As Integer = 0
                For Each m In cacMon
                    Dim mon As Objects.ESSChuongTrinhDaoTaoChiTiet = m
                    Dim cuaMon As List(Of DataRow) = thi.Rows.Cast(Of DataRow).Where(Function(r) CInt(r("ID_sv")) = CInt(s("ID_sv")) AndAlso CInt(r("ID_mon")) = mon.ID_mon).ToList
                    ' The best attempt over all years up to Nam_hoc drives the accumulated
                    ' figures. It counts only if it is 4 or above and the subject is included in
                    ' the average. For example, a best of 6.5 on 3 credits adds 3 × its 4-point
                    ' value to tl.
                    Dim tot As DataRow = cuaMon.OrderByDescending(Function(r) CDbl(r("TBCMH"))).FirstOrDefault
                    If tot IsNot Nothing AndAlso Not mon.Khong_tinh_TBCHT AndAlso Not mon.Khong_xet_diem AndAlso tot("TBCMH") >= 4 Then
                        tl += QuyDoiDiemSo(QuyDoiDiemChu(CDbl(tot("TBCMH")))) * mon.So_hoc_trinh
                        tcTL += mon.So_hoc_trinh
                    End If
                    ' Only attempts of this exact year are considered. With Lan_thi 2 this is the
                    ' better of attempts 1 and 2. With no attempt that year, the subject's columns
                    ' stay DBNull and it is left out of the year figures.
                    Dim trongNam As DataRow = cuaMon.Where(Function(r) r("Nam_hoc_thi").ToString = Nam_hoc).OrderByDescending(Function(r) CDbl(r("TBCMH"))).FirstOrDefault
                    If trongNam Is Nothing Then Continue For
                    Dim id As String = mon.ID_mon.ToString
                    Dim d10 As Double = CDbl(trongNam("TBCMH"))
                    dr("MI" & id) = d10
                    dr("M10_nLan" & id) = d10
                    dr("MC" & id) = QuyDoiDiemChu(d10)
                    ' The 4-point value is taken from the letter, not from d10, so both scales
                    ' agree with the same band.
                    dr("MS" & id) = QuyDoiDiemSo(dr("MC" & id).ToString)
                    dr("M" & id) = If(Diem_chu, dr("MC" & id), d10)
                    dr("T" & id & "Thi") = trongNam("Diem_thi")
                    ' Component marks come from the chosen attempt's ID_diem. Components without a
                    ' matching column are skipped instead of raising an error.
                    For Each t As DataRow In tp.Select("ID_diem = " & trongNam("ID_diem").ToString)
                        If dt.Columns.Contains("T" & id & t("ID_thanh_phan").ToString) Then dr("T" & id & t("ID_thanh_phan").ToString) = t("Diem")
                    Next
                    ' Subjects excluded from the average still show their marks but add nothing to
                    ' the year averages or the failed count.
                    If mon.Khong_tinh_TBCHT OrElse mon.Khong_xet_diem Then Continue For
                    nam += CDbl(dr("MS" & id)) * mon.So_hoc_trinh
                    nam10 += d10 * mon.So_hoc_trinh
                    tcNam += mon.So_hoc_trinh
                    ' A mark of 3.9 counts as failed; 4.0 does not.
                    If d10 < 4 Then no += 1
                Next
                dr("So_hoc_trinh") = tcNam
                dr("So_hoc_trinh_tl") = tcTL
                ' With no counted credits the averages are 0 instead of a division by zero, and
                ' the grade becomes "Kém".
                dr("TBCHT") = If(tcNam = 0, 0, Math.Round(nam / tcNam, 2))
                dr("TBCHT10") = If(tcNam = 0, 0, Math.Round(nam10 / tcNam, 2))
                dr("TBCTL") = If(tcTL = 0, 0, Math.Round(tl / tcTL, 2))
                dr("Xep_loai") = XepLoai(CDbl(dr("TBCHT")))
                dr("So_mon_no") = no
                dt.Rows.Add(dr)
            Next
            Return dt
        End Function

        ''' <summary>
        ''' The order matters: HienThi pairs index i of this array with cot(i), so both must list
        ''' the grades in the same order.
        ''' </summary>
        Private Shared ReadOnly CacXepLoai As String() = {"Xuất sắc", "Giỏi", "Khá", "Trung bình", "Yếu", "Kém"}

        ''' <summary>Per class of the yearly summary: students, and per grade the count and share.</summary>
        Public Function PhanLoaiHocTap_Lop(ByVal dtDiem As DataTable, ByVal dsID_lop As String) As DataTable
            Dim kq As New DataTable
            kq.Columns.Add("Ten_lop")
            kq.Columns.Add("So_sv", GetType(Integer))
            For Each xl As String In CacXepLoai
                kq.Columns.Add(xl, GetType(Integer))
                kq.Columns.Add("% " & xl, GetType(Double))
            Next
            ' Rows are grouped by class name, so two classes sharing a name are counted together.
            For Each g In dtDiem.Rows.Cast(Of DataRow).GroupBy(Function(r) r("Ten_lop").ToString)
                Dim dr As DataRow = kq.NewRow
                dr("Ten_lop") = g.Key
                dr("So_sv") = g.Count
                For Each xl As String In CacXepLoai
                    ' The Xep_loai values compared here are those written by XepLoai, which
                    ' returns only names from CacXepLoai.
                    Dim n As Integer = g.Count(Function(r) r("Xep_loai").ToString = xl)
                    dr(xl) = n
                    ' Share in percent of the class, for example 7 of 40 students gives 17.5.
                    dr("% " & xl) = Math.Round(100 * n / g.Count, 2)
                Next
                kq.Rows.Add(dr)
            Next
            Return kq
        End Function

        ''' <summary>Per subject of the yearly summary (numeric M columns): students with a mark and the count per letter.</summary>
        Public Function PhanLoaiHocTap_Mon(ByVal dtDiem As DataTable) As DataTable
            Dim kq As New DataTable
            kq.Columns.Add("Ky_hieu")
            kq.Columns.Add("Ten_mon")
            kq.Columns.Add("So_sv", GetType(Integer))
            Dim cacDiem As String() = {"A", "B+", "B", "C+", "C", "D+", "D", "F"}
            For Each c As String In cacDiem
                kq.Columns.Add(c, GetType(Integer))
            Next
            For i As Integer = 0 To ESSMonHoc.Count - 1
                Dim cot As String = "M" & ESSMonHoc(i).ID_mon
                ' Subjects without an M column are skipped. Students with no mark that year hold
                ' DBNull and are left out of So_sv.
                If Not dtDiem.Columns.Contains(cot) Then Continue For
                Dim diem As List(Of Double) = dtDiem.Rows.Cast(Of DataRow).Where(Function(r) Not IsDBNull(r(cot))).Select(Function(r) CDbl(r(cot))).ToList
                Dim dr As DataRow = kq.NewRow
                dr("Ky_hieu") = ESSMonHoc(i).Ky_hieu
                dr("Ten_mon") = ESSMonHoc(i).Ten_mon
                dr("So_sv") = diem.Count
                For Each c As String In cacDiem
                    Dim chu As String = c
                    ' Each mark is turned back into a letter and counted under it. The copy chu
                    ' gives the lambda the current letter.
                    dr(c) = diem.Where(Function(v) QuyDoiDiemChu(v) = chu).Count
                Next
                kq.Rows.Add(dr)
            Next
            Return kq
        End Function

        ''' <summary>
        ''' Per class of programme ID_he in the year: students, subjects and credits studied, and the
        ''' number of students per grade of their year average.
        ''' </summary>
        Public Function HienThi_ESSPhanLoaiKetQuaHocTap_KhoiLuongGiangDay(ByVal ID_he As Integer, ByVal Nam_hoc As String) As DataTable
            ' The year comes from the exam, or from the registration when there is no exam.
            ' Subjects excluded from the average are dropped. ID_he is passed twice, once for each
            ' placeholder, and 0 selects every programme.
            Dim mon As DataTable = HocPhanSinhVien("IFNULL(t.Nam_hoc_thi, d.Nam_hoc) = ? AND t.TBCMH_Max IS NOT NULL AND NOT IFNULL(ct.Khong_tinh_TBCHT, 0)" &
                " AND d.ID_sv IN (SELECT ds.ID_sv FROM STU_DanhSach ds INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop WHERE l.ID_he = ? OR ? = 0)", Nam_hoc, ID_he, ID_he)
            ' One row per student and class membership. Grouping these by ID_lop gives each class
            ' its student list.
            Dim lop As DataTable = Connect.Query("SELECT ds.ID_sv, l.ID_lop, l.Ten_lop, l.Khoa_hoc, k.Ten_khoa FROM STU_DanhSach ds INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop" &
                " LEFT JOIN STU_Khoa k ON k.ID_khoa = l.ID_khoa WHERE l.ID_he = ? OR ? = 0", ID_he, ID_he)
            Dim kq As New DataTable
            For Each c As String In {"Ten_khoa", "Khoa_hoc", "Ten_lop"}
                kq.Columns.Add(c)
            Next
            For Each c As String In {"So_sv", "So_mon", "So_tin_chi", "SL_XS", "SL_Gioi", "SL_Kha", "SL_TB", "SL_Yeu", "SL_Kem"}
                kq.Columns.Add(c, GetType(Integer))
            Next
            For Each g In lop.Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("ID_lop")))
                Dim ids As List(Of Integer) = g.Select(Function(r) CInt(r("ID_sv"))).ToList
                Dim cua As List(Of DataRow) = mon.Rows.Cast(Of DataRow).Where(Function(r) ids.Contains(CInt(r("ID_sv")))).ToList
                Dim dr As DataRow = kq.NewRow
                dr("Ten_khoa") = g.First()("Ten_khoa") : dr("Khoa_hoc") = g.First()("Khoa_hoc") : dr("Ten_lop") = g.First()("Ten_lop")
                dr("So_sv") = ids.Count
                ' So_mon counts distinct subjects across the class. So_tin_chi sums credits over
                ' every row of cua, so a 3-credit subject on two students' rows adds 6.
                dr("So_mon") = cua.Select(Function(r) CInt(r("ID_mon"))).Distinct.Count
                dr("So_tin_chi") = CInt(cua.Sum(Function(r) CDbl(r("So_hoc_trinh"))))
                ' Each student's credit-weighted mean of Diem_so is graded. The divisor is at
                ' least 1 to avoid dividing by zero. For example, 3 on 2 credits and 4 on 3
                ' credits give 18 / 5 = 3.6, which is "Xuất sắc". Students with no rows in cua get
                ' no grade, so the counts can total less than So_sv.
                Dim xl As List(Of String) = cua.GroupBy(Function(r) CInt(r("ID_sv"))).Select(Function(s) XepLoai(s.Sum(Function(r) CDbl(r("Diem_so")) * CDbl(r("So_hoc_trinh"))) / Math.Max(s.Sum(Function(r) CDbl(r("So_hoc_trinh"))), 1))).ToList
                Dim cot As String() = {"SL_XS", "SL_Gioi", "SL_Kha", "SL_TB", "SL_Yeu", "SL_Kem"}
                For i As Integer = 0 To 5
                    Dim ten As String = CacXepLoai(i)
                    dr(cot(i)) = xl.Where(Function(x) x = ten).Count
                Next
                kq.Rows.Add(dr)
            Next
            Return kq
        End Function
    End Class
End Namespace
