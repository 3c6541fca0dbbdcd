Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Area E's part of the credit-course class: the survey screen's class list and summaries.</summary>
    Partial Public Class MonTinChi_Bussines

        ''' <summary>The credit classes of the registration period, named "subject (class n)".</summary>
        Public Function DanhSachMonLopTinChi_All() As DataTable
            Return Connect.Query("SELECT ltc.ID_lop_tc, CONCAT(mh.Ten_mon, ' (Lớp ', ltc.STT_lop, ')') AS Ten_lop_tc_mon" &
                " FROM PLAN_LopTinChi_TC ltc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc = mtc.ID_mon_tc" &
                " INNER JOIN MARK_MonHoc mh ON mtc.ID_mon = mh.ID_mon WHERE mtc.Ky_dang_ky = ? ORDER BY mh.Ten_mon, ltc.STT_lop", Ky_dang_ky)
        End Function

        ''' <summary>
        ''' Survey answers given between Tu_ngay and Den_ngay (whole days), one row per student:
        ''' the number of answers and their mean, for one credit class or for the classes a faculty's
        ''' students took in the term (Hoc_ky 0: any term of the year).
        ''' </summary>
        Private Function TongHopDanhGia(ByVal DieuKien As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Gia_tri As Integer,
                                        ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return Connect.Query("SELECT hs.Ma_sv, hs.Ho_ten, l.Ten_lop, k.Ten_khoa, COUNT(DISTINCT dg.ID_lop_tc) AS So_lop_danh_gia," &
                " COUNT(*) AS So_cau_tra_loi, ROUND(AVG(dg.Diem), 2) AS Diem_trung_binh, MAX(dg.Ngay_danh_gia) AS Ngay_danh_gia" &
                " FROM PLAN_KetQuaDanhGia_TC dg INNER JOIN PLAN_LopTinChi_TC ltc ON dg.ID_lop_tc = ltc.ID_lop_tc" &
                " INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc = mtc.ID_mon_tc INNER JOIN PLAN_HocKyDangKy_TC hk ON mtc.Ky_dang_ky = hk.Ky_dang_ky" &
                " INNER JOIN STU_HoSoSinhVien hs ON dg.ID_sv = hs.ID_sv INNER JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv" &
                " INNER JOIN STU_Lop l ON ds.ID_lop = l.ID_lop LEFT JOIN STU_Khoa k ON l.ID_khoa = k.ID_khoa" &
                " WHERE " & DieuKien & " = ? AND (? = 0 OR hk.Hoc_ky = ?) AND hk.Nam_hoc = ? AND DATE(dg.Ngay_danh_gia) BETWEEN ? AND ?" &
                " GROUP BY hs.ID_sv, hs.Ma_sv, hs.Ho_ten, l.Ten_lop, k.Ten_khoa ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten",
                Gia_tri, Hoc_ky, Hoc_ky, Nam_hoc, Tu_ngay.Date, Den_ngay.Date)
        End Function

        Public Function TONGHOP_KETQUA_DANHGIA_SINHVIEN_LOP_TC(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_lop_tc As Integer,
                                                              ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return TongHopDanhGia("dg.ID_lop_tc", Hoc_ky, Nam_hoc, ID_lop_tc, Tu_ngay, Den_ngay)
        End Function

        Public Function TONGHOP_KETQUA_DANHGIA_SINHVIEN(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer,
                                                       ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return TongHopDanhGia("l.ID_khoa", Hoc_ky, Nam_hoc, ID_khoa, Tu_ngay, Den_ngay)
        End Function
    End Class
End Namespace
