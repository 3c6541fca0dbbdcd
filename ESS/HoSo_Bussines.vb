Imports ESSConnect

Namespace ESS.Bussines
    Partial Public Class HoSo_Bussines
        ''' <summary>Students whose code or name contains the text, with their class.</summary>
        Public Function TimKiem_SinhVien(ByVal Tu_khoa As String) As DataTable
            ' The keyword is wrapped in % on both sides and matched as a substring of either code
            ' or name, so an empty keyword matches every student. The left joins keep students
            ' with no class, whose Ten_lop is NULL. A student in several classes returns one row
            ' per class, and there are at most 500 rows.
            Return Connect.Query("SELECT hs.ID_sv, hs.Ma_sv, hs.Ho_ten, hs.Ngay_sinh, l.Ten_lop FROM STU_HoSoSinhVien hs" &
                " LEFT JOIN STU_DanhSach ds ON ds.ID_sv = hs.ID_sv LEFT JOIN STU_Lop l ON l.ID_lop = ds.ID_lop" &
                " WHERE hs.Ma_sv LIKE ? OR hs.Ho_ten LIKE ? ORDER BY hs.Ten, hs.Ho_ten LIMIT 500", "%" & Tu_khoa & "%", "%" & Tu_khoa & "%")
        End Function
    End Class
End Namespace
