Imports ESSConnect

Namespace ESS.Bussines
    Partial Public Class DanhSachSinhVien_Bussines
        ''' <summary>Số sinh viên nam (ID_gioi_tinh 0) của các lớp.</summary>
        Public Function So_sv_nam(ByVal Chuyen_nganh2 As Boolean) As Integer
            ' Counts students with gender value 0 in the listed classes.
            Return DemGioiTinh(0)
        End Function

        ''' <summary>Số sinh viên nữ (ID_gioi_tinh 1) của các lớp.</summary>
        Public Function So_sv_nu(ByVal Chuyen_nganh2 As Boolean) As Integer
            Return DemGioiTinh(1)
        End Function

        ''' <summary>
        ''' Counts students whose STU_DanhSach class is in the comma-separated list mID_lop (matched
        ''' by FIND_IN_SET) and whose ID_gioi_tinh equals the argument; a student with rows in two
        ''' listed classes is counted twice.
        ''' </summary>
        Private Function DemGioiTinh(ByVal ID_gioi_tinh As Integer) As Integer
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON hs.ID_sv=ds.ID_sv" &
                                       " WHERE FIND_IN_SET(ds.ID_lop, ?) AND hs.ID_gioi_tinh=?", mID_lop, ID_gioi_tinh))
        End Function
    End Class
End Namespace
