Imports ESSConnect

Namespace ESS.Bussines
    Partial Public Class Diem_Bussines
        ''' <summary>Các thành phần điểm để chọn (cột Chon chưa đánh dấu).</summary>
        Public Function DanhSachThanhPhanChon() As DataTable
            Return DanhSachLopTinChi_Bussines.CotChon(Connect.Query("SELECT CAST(0 AS UNSIGNED) AS Chon, ID_thanh_phan, Ky_hieu, Ten_thanh_phan, Ty_le FROM MARK_ThanhPhanDiem ORDER BY ID_thanh_phan"))
        End Function
    End Class
End Namespace
