Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Các lớp tín chỉ một sinh viên đã đăng ký trong một kỳ đăng ký và thời khoá biểu của chúng.</summary>
    Public Class PortalDangKyLopTinChi_Bussines
#Region "Constructor"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        ''' <summary>Lớp đã đăng ký (chưa huỷ); ID_lop_tcs (danh sách cách dấu phẩy) giới hạn thêm khi khác rỗng.</summary>
        Public Function DanhSachLopDaDangKy(ByVal ID_sv As Integer, ByVal Ky_dang_ky As Integer, ByVal ID_lop_tcs As String) As DataTable
            Return Connect.Query("SELECT ltc.ID_lop_tc, IFNULL(ltc.ID_lop_lt,0) AS ID_lop_lt, mtc.Ky_hieu_lop_tc, ltc.STT_lop, IFNULL(lt.STT_lop,0) AS STT_lop_lt," &
                " ds.So_tien, ds.Hoc_lai, mtc.So_hoc_trinh AS So_tin_chi, mh.Ky_hieu, mh.Ten_mon, mtc.So_hoc_trinh, gv.Ho_ten," &
                " ltc.So_sv_max - IFNULL(dk.So_sv,0) AS Con_trong" &
                " FROM STU_DanhSachLopTinChi ds INNER JOIN PLAN_LopTinChi_TC ltc ON ds.ID_lop_tc=ltc.ID_lop_tc" &
                " INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon" &
                " LEFT JOIN PLAN_LopTinChi_TC lt ON ltc.ID_lop_lt=lt.ID_lop_tc LEFT JOIN PLAN_GiaoVien gv ON ltc.ID_cb=gv.ID_cb" &
                " LEFT JOIN (SELECT ID_lop_tc, COUNT(*) AS So_sv FROM STU_DanhSachLopTinChi WHERE Huy_dang_ky=0 GROUP BY ID_lop_tc) dk ON dk.ID_lop_tc=ltc.ID_lop_tc" &
                " WHERE ds.ID_sv=? AND mtc.Ky_dang_ky=? AND ds.Huy_dang_ky=0 AND (?='' OR FIND_IN_SET(ds.ID_lop_tc, ?))" &
                " ORDER BY mh.Ky_hieu, ltc.ID_lop_lt", ID_sv, Ky_dang_ky, If(ID_lop_tcs, ""), If(ID_lop_tcs, ""))
        End Function

        ''' <summary>Thời khoá biểu các lớp đã đăng ký: ID_lop_tc, Thu (0 = thứ 2), Tiet (0 = tiết 1), So_tiet, Tu_ngay, Den_ngay, Ten_phong.</summary>
        Public Function TKBLopDaDangKy(ByVal ID_sv As Integer, ByVal Ky_dang_ky As Integer, ByVal ID_lop_tcs As String) As DataTable
            Return Connect.Query(SQL_TKB & " INNER JOIN STU_DanhSachLopTinChi ds ON ds.ID_lop_tc=tkb.ID_lop_tc" &
                " INNER JOIN PLAN_LopTinChi_TC ltc ON tkb.ID_lop_tc=ltc.ID_lop_tc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
                " WHERE ds.ID_sv=? AND mtc.Ky_dang_ky=? AND ds.Huy_dang_ky=0 AND (?='' OR FIND_IN_SET(ds.ID_lop_tc, ?)) ORDER BY tkb.Thu, tkb.Tiet",
                ID_sv, Ky_dang_ky, If(ID_lop_tcs, ""), If(ID_lop_tcs, ""))
        End Function

        ''' <summary>Thời khoá biểu của một lớp tín chỉ.</summary>
        Friend Function TKBLop(ByVal ID_lop_tc As Integer) As DataTable
            Return Connect.Query(SQL_TKB & " WHERE tkb.ID_lop_tc=? ORDER BY tkb.Thu, tkb.Tiet", ID_lop_tc)
        End Function

        Private Const SQL_TKB As String = "SELECT tkb.ID_lop_tc, tkb.Thu, tkb.Tiet, tkb.So_tiet, tkb.Tu_ngay, tkb.Den_ngay, ph.Ten_phong" &
            " FROM PLAN_ThoiKhoaBieu_TC tkb LEFT JOIN PLAN_PhongHoc ph ON tkb.ID_phong=ph.ID_phong"
#End Region
    End Class
End Namespace
