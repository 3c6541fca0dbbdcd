Imports ESSConnect

Namespace ESS.Bussines
    Partial Public Class DanhMuc_Bussines
        ''' <summary>Số chỗ còn trống của mỗi lớp tín chỉ của kỳ: sĩ số tối đa trừ số sinh viên đăng ký chưa huỷ.</summary>
        Public Function CapNhatChoTrong_LopTinCHi(ByVal Ky_dang_ky As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_LopTinChi_TC ltc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
                " SET ltc.Con_trong = ltc.So_sv_max - (SELECT COUNT(*) FROM STU_DanhSachLopTinChi d WHERE d.ID_lop_tc=ltc.ID_lop_tc AND d.Huy_dang_ky=0)" &
                " WHERE mtc.Ky_dang_ky=?", Ky_dang_ky)
        End Function

        ''' <summary>
        ''' Xoá các đăng ký trong kỳ vào học phần có môn tiên quyết (Loai_rang_buoc = 1 trong chương trình đào tạo của sinh
        ''' viên) mà sinh viên chưa đạt (chưa có TBCMH &gt;= 5).
        ''' </summary>
        Public Function Xoa_HP_TienQuyet(ByVal Ky_dang_ky As Integer) As Integer
            Return Connect.ExecuteSql("DELETE d FROM STU_DanhSachLopTinChi d INNER JOIN PLAN_LopTinChi_TC ltc ON d.ID_lop_tc=ltc.ID_lop_tc" &
                " INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc INNER JOIN STU_DanhSach s ON s.ID_sv=d.ID_sv" &
                " INNER JOIN STU_Lop l ON s.ID_lop=l.ID_lop INNER JOIN PLAN_ChuongTrinhDaoTaoChiTiet ct ON ct.ID_dt=l.ID_dt AND ct.ID_mon=mtc.ID_mon" &
                " WHERE mtc.Ky_dang_ky=? AND ct.Loai_rang_buoc=1 AND ct.ID_mon_rb>0 AND NOT EXISTS (SELECT 1 FROM MARK_Diem_TC dm" &
                " INNER JOIN MARK_DiemThi_TC dt ON dt.ID_diem=dm.ID_diem WHERE dm.ID_sv=d.ID_sv AND dm.ID_mon=ct.ID_mon_rb AND dt.TBCMH>=5)", Ky_dang_ky)
        End Function
    End Class
End Namespace
