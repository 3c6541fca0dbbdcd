Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>Amount of each scholarship grade per training code and programme (STU_LoaiHocBong).</summary>
    Public Class LoaiHocBong_Bussines
        Inherits DanhMuc_Bussines

        ''' <summary>The types; Ma_dt_hb repeats the training code a new type is added under.</summary>
        Public Function HienThi_PhanLoaiHocBong() As DataTable
            ' FORMAT(HB_HT, 0) returns text rounded to no decimals with thousands separators, so
            ' 1500000.4 becomes "1,500,000" and this column is a display string. The inner joins
            ' drop any type whose ID_he or grade is missing from those tables.
            Return Connect.Query("SELECT lh.Ma_dt, lh.Ma_dt AS Ma_dt_hb, lh.ID_he, h.Ten_he, lh.ID_xep_loai_hb, x.Ten_xep_loai, FORMAT(lh.HB_HT, 0) AS HB_HT, lh.Phan_tram" &
                                 " FROM STU_LoaiHocBong lh INNER JOIN STU_He h ON h.ID_he = lh.ID_he" &
                                 " INNER JOIN STU_XepLoaiHocBong x ON x.ID_xep_loai_hb = lh.ID_xep_loai_hb ORDER BY lh.Ma_dt, lh.ID_he, lh.ID_xep_loai_hb")
        End Function

        Public Function CheckExist_LoaiHocBong(ByVal Ma_dt As String, ByVal ID_he As Integer, ByVal ID_xep_loai_hb As Integer) As Boolean
            ' The triple Ma_dt, ID_he, ID_xep_loai_hb identifies a type. Insert, update and delete
            ' all address rows by it.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_LoaiHocBong WHERE Ma_dt = ? AND ID_he = ? AND ID_xep_loai_hb = ?", Ma_dt, ID_he, ID_xep_loai_hb)) > 0
        End Function

        Public Function ThemMoi_ESSLoaiHocBong(ByVal obj As ESSLoaiHocBong) As Integer
            ' No existence check happens here; CheckExist_LoaiHocBong tests the same triple.
            ' Phan_tram is not written.
            Return Connect.ExecuteSql("INSERT INTO STU_LoaiHocBong (Ma_dt, ID_he, ID_xep_loai_hb, HB_HT) VALUES (?,?,?,?)", obj.Ma_dt, obj.ID_he, obj.ID_xep_loai_hb, obj.HB_HT)
        End Function

        ''' <summary>Updates the type stored under Ma_dt, ID_he_cu and ID_xep_loai_hb_cu, moving it to obj's programme and grade.</summary>
        Public Function CapNhat_ESSLoaiHocBong(ByVal obj As ESSLoaiHocBong, ByVal ID_he_cu As Integer, ByVal ID_xep_loai_hb_cu As Integer) As Integer
            ' Ma_dt is never changed. The old programme and grade are passed separately because
            ' the new values in obj may differ from the ones that locate the row.
            Return Connect.ExecuteSql("UPDATE STU_LoaiHocBong SET ID_he = ?, ID_xep_loai_hb = ?, HB_HT = ? WHERE Ma_dt = ? AND ID_he = ? AND ID_xep_loai_hb = ?", obj.ID_he, obj.ID_xep_loai_hb, obj.HB_HT, obj.Ma_dt, ID_he_cu, ID_xep_loai_hb_cu)
        End Function

        Public Function Xoa_ESSLoaiHocBong(ByVal Ma_dt As String, ByVal ID_he As Integer, ByVal ID_xep_loai_hb As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM STU_LoaiHocBong WHERE Ma_dt = ? AND ID_he = ? AND ID_xep_loai_hb = ?", Ma_dt, ID_he, ID_xep_loai_hb)
        End Function
    End Class
End Namespace
