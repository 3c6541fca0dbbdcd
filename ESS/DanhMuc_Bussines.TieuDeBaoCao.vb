Imports ESSConnect

Namespace ESS.Bussines
    Partial Public Class DanhMuc_Bussines
        ''' <summary>Saves the report titles of a unit and user (their own row of SYS_BaoCaoTieuDe).</summary>
        Public Function UpdateTieuDe_BaoCao(ByVal ID_dv As String, ByVal UserID As Integer, ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String,
                                            ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String,
                                            ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String,
                                            ByVal Tieu_de_noi_ky As String) As Integer
            ' REPLACE INTO deletes any row that clashes on a primary or unique key and then
            ' inserts this one. As a result, all thirteen columns are rewritten on each save, and
            ' a column left out of the list would fall back to its default. The thirteen ? marks
            ' take the arguments in the listed column order, so swapping two arguments stores them
            ' in each other's columns.
            Return Connect.ExecuteSql("REPLACE INTO SYS_BaoCaoTieuDe (ID_dv, UserID, Tieu_de_ten_bo, Tieu_de_ten_truong, Tieu_de_chuc_danh1, Tieu_de_chuc_danh2," &
                " Tieu_de_chuc_danh3, Tieu_de_chuc_danh4, Tieu_de_nguoi_ky1, Tieu_de_nguoi_ky2, Tieu_de_nguoi_ky3, Tieu_de_nguoi_ky4, Tieu_de_noi_ky)" &
                " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", ID_dv, UserID, Tieu_de_ten_bo, Tieu_de_ten_truong, Tieu_de_chuc_danh1, Tieu_de_chuc_danh2,
                Tieu_de_chuc_danh3, Tieu_de_chuc_danh4, Tieu_de_nguoi_ky1, Tieu_de_nguoi_ky2, Tieu_de_nguoi_ky3, Tieu_de_nguoi_ky4, Tieu_de_noi_ky)
        End Function
    End Class
End Namespace
