Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Conduct scores (STU_DiemRenLuyen) of the students of some classes (a comma list of ID_lop, "0" for every class),
    ''' or of one student when Theo_sinh_vien is set, summed up per term, year or whole course.
    ''' </summary>
    Public Class DiemRenLuyen_Bussines
        ''' <summary>
        ''' WHERE filter chosen in the constructor. Every query in TongHop starts with it, so its
        ''' single placeholder is always bound to mGia_tri, which is the first query parameter.
        ''' </summary>
        Private ReadOnly mDieuKien As String
        Private ReadOnly mGia_tri As String

        Public Sub New(ByVal ID_lops As Object, Optional ByVal Theo_sinh_vien As Boolean = False)
            mGia_tri = CStr(ID_lops)
            ' With Theo_sinh_vien set, the list is matched against student IDs. Otherwise "0"
            ' gives "? = '0'", which holds for every row once "0" is bound, so all classes pass.
            ' Any other value is matched as a comma list of class IDs.
            mDieuKien = If(Theo_sinh_vien, "FIND_IN_SET(hs.ID_sv, ?)", If(mGia_tri = "0", "? = '0'", "FIND_IN_SET(ds.ID_lop, ?)"))
        End Sub

        ''' <summary>Grade of a 100-point conduct score.</summary>
        Public Shared Function Xep_loai(ByVal Diem As Double) As String
            ' Bands are tested from the top down, so each score lands in the first band it
            ' reaches. For example, 79.9 fails the 80 test and gives "Khá", and 34 falls through
            ' to "Kém".
            If Diem >= 90 Then Return "Xuất sắc"
            If Diem >= 80 Then Return "Tốt"
            If Diem >= 65 Then Return "Khá"
            If Diem >= 50 Then Return "Trung bình"
            If Diem >= 35 Then Return "Yếu"
            Return "Kém"
        End Function

        ''' <summary>One row per student: the term scores in the chosen range and their mean.</summary>
        Private Function TongHop(ByVal DieuKien_ky As String, ByVal ParamArray args() As Object) As DataTable
            ' The parameter order must follow the order of the placeholders in the SQL. mDieuKien
            ' comes before DieuKien_ky, so mGia_tri goes first and the range values follow.
            Dim all As New List(Of Object) From {mGia_tri}
            all.AddRange(args)
            ' The two term columns pivot rows by Hoc_ky with MAX, and Tong_diem is the plain mean
            ' of every matching term row. Over several years, Tong_diem_ky1 is therefore the
            ' highest first-term score.
            Dim dt As DataTable = Connect.Query("SELECT hs.ID_sv AS ID_SV, hs.Ma_sv, hs.Ho_ten, hs.Ngay_sinh, l.Ten_lop," &
                " MAX(CASE WHEN r.Hoc_ky = 1 THEN r.Tong_diem END) AS Tong_diem_ky1," &
                " MAX(CASE WHEN r.Hoc_ky = 2 THEN r.Tong_diem END) AS Tong_diem_ky2," &
                " AVG(r.Tong_diem) AS Tong_diem" &
                " FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv INNER JOIN STU_Lop l ON ds.ID_lop = l.ID_lop" &
                " INNER JOIN STU_DiemRenLuyen r ON r.ID_sv = hs.ID_sv" &
                " WHERE " & mDieuKien & DieuKien_ky &
                " GROUP BY hs.ID_sv, hs.Ma_sv, hs.Ho_ten, hs.Ngay_sinh, l.Ten_lop ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", all.ToArray)
            dt.Columns.Add("Diem_quy_doi", GetType(Double))
            dt.Columns.Add("Xep_loai", GetType(String))
            For Each r As DataRow In dt.Rows
                Dim d As Double = CDbl(r("Tong_diem"))
                r("Tong_diem") = d
                ' Converts the 100-point score to the 4-point scale, for example 82 / 25 = 3.28.
                r("Diem_quy_doi") = Math.Round(d / 25, 2)
                r("Xep_loai") = Xep_loai(d)
            Next
            Return dt
        End Function

        Public Function TongHop_DiemRenLuyenKhoa() As DataTable
            ' An empty range keeps every term of every year, so the mean covers the whole course.
            Return TongHop("")
        End Function

        Public Function TongHop_DiemRenLuyenKy(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
            ' Only that term of that year is kept, so each student has one row and Tong_diem
            ' equals that term's score.
            Return TongHop(" AND r.Hoc_ky = ? AND r.Nam_hoc = ?", Hoc_ky, Nam_hoc)
        End Function

        Public Function TongHop_DiemRenLuyenNam(ByVal Nam_hoc As String) As DataTable
            Return TongHop(" AND r.Nam_hoc = ?", Nam_hoc)
        End Function
    End Class
End Namespace
