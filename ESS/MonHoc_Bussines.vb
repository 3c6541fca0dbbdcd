Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Objects
    ''' <summary>A subject (MARK_MonHoc).</summary>
    Public Class ESSMonHoc
        ''' <summary>
        ''' String properties default to empty text. Integer properties left at 0 stand for a NULL
        ''' column in GetMonHoc.
        ''' </summary>
        Public Property ID_mon As Integer
        Public Property Ky_hieu As String = ""
        Public Property Ten_mon As String = ""
        Public Property Ten_tieng_anh As String = ""
        Public Property ID_he As Integer
        Public Property ID_bm As Integer
        Public Property ID_nhom_hp As Integer
    End Class
End Namespace

Namespace ESS.Bussines
    ''' <summary>Subjects (MARK_MonHoc) and the output-standard (TOEIC) statistics of a subject.</summary>
    Public Class MonHoc_Bussines
#Region "Môn học"
        Public Function DanhSachMonHoc() As DataTable
            ' Returns every column of every subject, ordered by symbol.
            Return Connect.Query("SELECT * FROM MARK_MonHoc ORDER BY Ky_hieu")
        End Function

        Public Function GetMonHoc(ByVal ID_mon As Integer) As ESSMonHoc
            Dim obj As New ESSMonHoc
            Dim dt As DataTable = Connect.Query("SELECT * FROM MARK_MonHoc WHERE ID_mon = ?", ID_mon)
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                ' ID_mon comes from the argument, not the row. When no row matches, the object
                ' keeps its defaults and ID_mon stays 0.
                obj.ID_mon = ID_mon
                obj.Ky_hieu = r("Ky_hieu").ToString
                obj.Ten_mon = r("Ten_mon").ToString
                obj.Ten_tieng_anh = r("Ten_tieng_anh").ToString
                ' Nullable integer columns become 0 instead of failing the conversion.
                obj.ID_he = If(IsDBNull(r("ID_he")), 0, CInt(r("ID_he")))
                obj.ID_bm = If(IsDBNull(r("ID_bm")), 0, CInt(r("ID_bm")))
                obj.ID_nhom_hp = If(IsDBNull(r("ID_nhom_hp")), 0, CInt(r("ID_nhom_hp")))
            End If
            Return obj
        End Function

        Public Function CheckExistKyHieu(ByVal Ky_hieu As String, ByVal ID_he As Integer) As Boolean
            ' Only symbol plus ID_he is checked, so the same symbol may exist under another ID_he.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM MARK_MonHoc WHERE Ky_hieu = ? AND ID_he = ?", Ky_hieu, ID_he)) > 0
        End Function

        Public Function ThemMoi_ESSMonHoc(ByVal obj As ESSMonHoc) As Integer
            Return Connect.Insert("INSERT INTO MARK_MonHoc (Ky_hieu, Ten_mon, Ten_tieng_anh, ID_he, ID_bm, ID_nhom_hp) VALUES (?, ?, ?, ?, ?, ?)",
                obj.Ky_hieu, obj.Ten_mon, obj.Ten_tieng_anh, obj.ID_he, obj.ID_bm, obj.ID_nhom_hp)
        End Function

        ''' <summary>
        ''' The row is chosen by the ID_mon argument; obj.ID_mon is ignored.
        ''' </summary>
        Public Function CapNhat_ESSMonHoc(ByVal obj As ESSMonHoc, ByVal ID_mon As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_MonHoc SET Ky_hieu = ?, Ten_mon = ?, Ten_tieng_anh = ?, ID_he = ?, ID_bm = ?, ID_nhom_hp = ? WHERE ID_mon = ?",
                obj.Ky_hieu, obj.Ten_mon, obj.Ten_tieng_anh, obj.ID_he, obj.ID_bm, obj.ID_nhom_hp, ID_mon)
        End Function

        Public Function Xoa_ESSMonHoc(ByVal ID_mon As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM MARK_MonHoc WHERE ID_mon = ?", ID_mon)
        End Function
#End Region

#Region "Chuẩn đầu ra"
        ''' <summary>
        ''' The students of the classes (comma list) with their best mark in the subject (TBCMH,
        ''' NULL when they have none).
        ''' </summary>
        Private Function DiemMon(ByVal ID_mon As Integer, ByVal dsID_lop As String) As DataTable
            ' The correlated subquery takes the highest TBCMH across all of the student's marks in
            ' the subject, so a later better attempt counts. A student with no mark gets NULL. A
            ' student in several listed classes appears once per class.
            Return Connect.Query("SELECT hs.ID_sv, hs.Ma_sv, hs.Ho_ten, hs.Ngay_sinh, l.ID_lop, l.Ten_lop, l.Khoa_hoc, k.Ten_khoa, h.Ten_he," &
                " (SELECT MAX(t.TBCMH) FROM MARK_Diem_TC d INNER JOIN MARK_DiemThi_TC t ON t.ID_diem = d.ID_diem WHERE d.ID_sv = hs.ID_sv AND d.ID_mon = ?) AS TBCMH" &
                " FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON ds.ID_sv = hs.ID_sv INNER JOIN STU_Lop l ON l.ID_lop = ds.ID_lop" &
                " LEFT JOIN STU_Khoa k ON k.ID_khoa = l.ID_khoa LEFT JOIN STU_He h ON h.ID_he = l.ID_he" &
                " WHERE FIND_IN_SET(ds.ID_lop, ?) ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", ID_mon, dsID_lop)
        End Function

        Private Function Loc(ByVal ID_mon As Integer, ByVal dsID_lop As String, ByVal f As Func(Of DataRow, Boolean)) As DataTable
            Dim dt As DataTable = DiemMon(ID_mon, dsID_lop)
            ' The loop runs over a copied list, so Delete cannot disturb the enumeration.
            ' AcceptChanges below then removes the rows marked deleted, and the caller sees only
            ' the rows the filter kept.
            For Each r As DataRow In dt.Rows.Cast(Of DataRow).ToList
                If Not f(r) Then r.Delete()
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>Per class: students, those who passed (mark at least Tu_diem), failed and have no mark.</summary>
        Public Function ThongKe_MonChuan_DauRa_TOEIC(ByVal ID_mon As Integer, ByVal Tu_diem As Double, ByVal dsID_lop As String) As DataTable
            Dim kq As New DataTable
            ' The four descriptive columns are untyped and become strings. The counts are Integer
            ' and the rate is Double.
            For Each c As String In {"Ten_he", "Ten_khoa", "Khoa_hoc", "Ten_lop"}
                kq.Columns.Add(c)
            Next
            For Each c As String In {"So_sv", "So_dat", "So_khong_dat", "So_chua_hoc"}
                kq.Columns.Add(c, GetType(Integer))
            Next
            kq.Columns.Add("Ty_le_dat", GetType(Double))
            ' Classes are grouped by ID_lop from the student rows. A listed class with no students
            ' produces no row, so each group has at least one student.
            For Each g In DiemMon(ID_mon, dsID_lop).Rows.Cast(Of DataRow).GroupBy(Function(r) CInt(r("ID_lop")))
                Dim dr As DataRow = kq.NewRow
                For Each c As String In {"Ten_he", "Ten_khoa", "Khoa_hoc", "Ten_lop"}
                    dr(c) = g.First()(c)
                Next
                dr("So_sv") = g.Count
                ' So_dat, So_khong_dat and So_chua_hoc split the group exactly. With Tu_diem 450
                ' and marks 500, 450, 300 and NULL, they are 2, 1 and 1; 450 passes because the
                ' test is >=.
                dr("So_dat") = g.Count(Function(r) Not IsDBNull(r("TBCMH")) AndAlso CDbl(r("TBCMH")) >= Tu_diem)
                dr("So_khong_dat") = g.Count(Function(r) Not IsDBNull(r("TBCMH")) AndAlso CDbl(r("TBCMH")) < Tu_diem)
                dr("So_chua_hoc") = g.Count(Function(r) IsDBNull(r("TBCMH")))
                ' The rate is a fraction, not a percent, rounded to four places. 2 of 4 gives 0.5,
                ' and 1 of 3 gives 0.3333. VB / yields a Double here even though both operands are
                ' integers.
                dr("Ty_le_dat") = Math.Round(CInt(dr("So_dat")) / g.Count, 4)
                kq.Rows.Add(dr)
            Next
            Return kq
        End Function

        Public Function DanhSachSihVien_DatMonChuan_DauRa_TOEIC(ByVal ID_mon As Integer, ByVal Tu_diem As Double, ByVal dsID_lop As String) As DataTable
            ' Keeps only the rows counted as So_dat in the statistics.
            Return Loc(ID_mon, dsID_lop, Function(r) Not IsDBNull(r("TBCMH")) AndAlso CDbl(r("TBCMH")) >= Tu_diem)
        End Function

        Public Function DanhSachSihVien_KhongDatMonChuan_DauRa_TOEIC(ByVal ID_mon As Integer, ByVal Tu_diem As Double, ByVal dsID_lop As String) As DataTable
            ' Keeps only students who have a mark below Tu_diem; students with no mark are
            ' excluded.
            Return Loc(ID_mon, dsID_lop, Function(r) Not IsDBNull(r("TBCMH")) AndAlso CDbl(r("TBCMH")) < Tu_diem)
        End Function

        Public Function DanhSachSihVien_ChuaHocMonChuan_DauRa_TOEIC(ByVal ID_mon As Integer, ByVal Tu_diem As Double, ByVal dsID_lop As String) As DataTable
            ' Tu_diem is not used, because only a missing mark matters here.
            Return Loc(ID_mon, dsID_lop, Function(r) IsDBNull(r("TBCMH")))
        End Function

        ''' <summary>Students who have not reached Tu_diem yet, with or without a mark.</summary>
        Public Function DanhSachSihVien_ChuaDatMonChuan_DauRa_TOEIC(ByVal ID_mon As Integer, ByVal Tu_diem As Double, ByVal dsID_lop As String) As DataTable
            ' The union of the two lists above: students with no mark plus students below Tu_diem.
            Return Loc(ID_mon, dsID_lop, Function(r) IsDBNull(r("TBCMH")) OrElse CDbl(r("TBCMH")) < Tu_diem)
        End Function
#End Region
    End Class
End Namespace
