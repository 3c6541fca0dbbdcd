Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Lớp tín chỉ của một kỳ đăng ký: danh sách, thống kê đăng ký, huỷ lớp, chuyển sinh viên giữa các lớp.</summary>
    Public Class LopTinChi_Bussines
        Private mID_lop_tc As Integer = 0

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal ID_lop_tc As Integer)
            mID_lop_tc = ID_lop_tc
        End Sub
#End Region

#Region "Danh sách"
        ''' <summary>Tên lớp tín chỉ: ký hiệu lớp (Nxx) hoặc ký hiệu lớp (Nxx.THyy) với nhóm thực hành.</summary>
        Friend Const TEN_LOP_TC As String =
            "CONCAT(mtc.Ky_hieu_lop_tc, ' (N', IF(IFNULL(ltc.ID_lop_lt,0)=0, LPAD(ltc.STT_lop,2,'0'), CONCAT(LPAD(lt.STT_lop,2,'0'), '.TH', LPAD(ltc.STT_lop,2,'0'))), ')')"
        Friend Const TU_LOP_TC As String =
            " FROM PLAN_LopTinChi_TC ltc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
            " INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon INNER JOIN PLAN_HocKyDangKy_TC hk ON mtc.Ky_dang_ky=hk.Ky_dang_ky" &
            " LEFT JOIN PLAN_LopTinChi_TC lt ON ltc.ID_lop_lt=lt.ID_lop_tc" &
            " LEFT JOIN (SELECT ID_lop_tc, COUNT(*) AS So_sv FROM STU_DanhSachLopTinChi WHERE Huy_dang_ky=0 GROUP BY ID_lop_tc) dk ON dk.ID_lop_tc=ltc.ID_lop_tc"

        ''' <summary>
        ''' Các lớp tín chỉ của một kỳ đăng ký, mỗi dòng một lớp theo một phạm vi đăng ký của học phần (ID_he, Khoa_hoc,
        ''' ID_khoa, ID_nganh, ID_chuyen_nganh; 0 = mọi). idx_mon là thứ tự học phần theo ID_mon_tc (từ 0); Lop_dang_ky là
        ''' các lớp hành chính được đăng ký lớp đó.
        ''' </summary>
        Public Function DanhSachLopHocPhanTinChi(ByVal Ky_dang_ky As Integer) As DataTable
            Dim dt As DataTable = Connect.Query("SELECT CAST(0 AS UNSIGNED) AS Chon, mtc.ID_mon_tc, ltc.ID_lop_tc, mtc.ID_mon," &
                " DENSE_RANK() OVER (ORDER BY mtc.ID_mon_tc) - 1 AS idx_mon, mtc.Locked, mh.Ky_hieu, mh.Ten_mon, mtc.Ky_hieu_lop_tc," &
                " " & TEN_LOP_TC & " AS Ten_lop_tc, mtc.So_hoc_trinh AS So_tin_chi, ltc.STT_lop, mtc.He_so, ltc.So_sv_min, ltc.So_sv_max," &
                " ca.Ten_ca, ph.Ten_phong, (SELECT GROUP_CONCAT(l.Ten_lop ORDER BY l.Ten_lop SEPARATOR ', ') FROM PLAN_PhamViDangKyLop_TC pl" &
                " INNER JOIN STU_Lop l ON pl.ID_lop=l.ID_lop WHERE pl.ID_lop_tc=ltc.ID_lop_tc) AS Lop_dang_ky," &
                " IFNULL(pv.ID_he,0) AS ID_he, IFNULL(pv.Khoa_hoc,0) AS Khoa_hoc, IFNULL(pv.ID_khoa,0) AS ID_khoa," &
                " IFNULL(pv.ID_nganh,0) AS ID_nganh, IFNULL(pv.ID_chuyen_nganh,0) AS ID_chuyen_nganh" &
                TU_LOP_TC & " LEFT JOIN PLAN_CaHoc ca ON ltc.Ca_hoc=ca.Ca LEFT JOIN PLAN_PhongHoc ph ON ltc.ID_phong=ph.ID_phong" &
                " LEFT JOIN PLAN_PhamViDangKy_TC pv ON pv.ID_mon_tc=mtc.ID_mon_tc" &
                " WHERE mtc.Ky_dang_ky=? ORDER BY mh.Ten_mon, mtc.ID_mon_tc, ltc.ID_lop_lt, ltc.STT_lop", Ky_dang_ky)
            Return DanhSachLopTinChi_Bussines.CotChon(dt)
        End Function

        ''' <summary>
        ''' Số sinh viên đăng ký từng lớp tín chỉ trong học kỳ, năm học; khi đã chọn hệ (trên cây lớp) chỉ các lớp có
        ''' phạm vi đăng ký phủ hệ, khoa, khoá, chuyên ngành đã chọn.
        ''' </summary>
        Public Function HienThi_ESSLopSVDangKyTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_khoa As Integer,
                                                     ByVal Khoa_hoc As Integer, ByVal ID_chuyen_nganh As Integer, ByVal ID_lops As String) As DataTable
            Dim dt As DataTable = Connect.Query("SELECT CAST(0 AS UNSIGNED) AS Chon, ltc.ID_lop_tc, mtc.ID_mon_tc, hk.Dot, mh.Ky_hieu, mh.Ten_mon," &
                " " & TEN_LOP_TC & " AS Ten_lop, mtc.So_hoc_trinh AS So_tin_chi, ltc.So_sv_min, ltc.So_sv_max, IFNULL(dk.So_sv,0) AS So_sv_dang_ky," &
                " CAST(ltc.Huy_lop AS SIGNED) AS Huy_lop, IFNULL(ltc.Ly_do,'') AS Ly_do, gv.Ma_cb, gv.Ho_ten" &
                TU_LOP_TC & " LEFT JOIN PLAN_GiaoVien gv ON ltc.ID_cb=gv.ID_cb" &
                " WHERE hk.Hoc_ky=? AND hk.Nam_hoc=? AND (?=0 OR EXISTS (SELECT 1 FROM PLAN_PhamViDangKy_TC pv WHERE pv.ID_mon_tc=mtc.ID_mon_tc AND pv.ID_he IN (0, ?)" &
                " AND (?=0 OR pv.ID_khoa IN (0, ?)) AND (?=0 OR pv.Khoa_hoc IN (0, ?)) AND (?=0 OR pv.ID_chuyen_nganh IN (0, ?))))" &
                " ORDER BY mh.Ten_mon, ltc.ID_lop_lt, ltc.STT_lop",
                Hoc_ky, Nam_hoc, ID_he, ID_he, ID_khoa, ID_khoa, Khoa_hoc, Khoa_hoc, ID_chuyen_nganh, ID_chuyen_nganh)
            Return DanhSachLopTinChi_Bussines.CotChon(dt)
        End Function

        ''' <summary>Kỳ đăng ký đang mở cho sinh viên đăng ký (Cho đăng ký ở quy định đăng ký), 0 khi chưa mở.</summary>
        Public Function Ky_dang_ky_dang_mo() As Integer
            Dim o As Object = Connect.Scalar("SELECT MAX(Ky_dang_ky) FROM PLAN_HocKyDangKy_TC WHERE Chon_dang_ky=1")
            Return If(o Is Nothing OrElse IsDBNull(o), 0, CInt(o))
        End Function

        ''' <summary>Kỳ đăng ký của một đợt trong học kỳ, năm học (0 khi không có).</summary>
        Public Function Ky_dang_ky(ByVal Dot As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Dim o As Object = Connect.Scalar("SELECT Ky_dang_ky FROM PLAN_HocKyDangKy_TC WHERE Dot=? AND Hoc_ky=? AND Nam_hoc=?", Dot, Hoc_ky, Nam_hoc)
            Return If(o Is Nothing OrElse IsDBNull(o), 0, CInt(o))
        End Function

        ''' <summary>Thời khoá biểu (Thứ x (Ta-b) phòng) và giảng viên của một lớp tín chỉ.</summary>
        Public Sub TKB_Lop_tin_chi(ByVal ID_lop_tc As Integer, ByRef TKB As String, ByRef ID_cb As Integer)
            TKB = ""
            For Each r As DataRow In (New PortalDangKyLopTinChi_Bussines).TKBLop(ID_lop_tc).Rows
                TKB &= IIf(TKB = "", "", "; ") & IIf(CInt(r("Thu")) <= 5, "Thứ " & (CInt(r("Thu")) + 2), "Chủ nhật") &
                       " (T" & (CInt(r("Tiet")) + 1) & "-" & (CInt(r("Tiet")) + CInt(r("So_tiet"))) & ") " & r("Ten_phong").ToString
            Next
            Dim o As Object = Connect.Scalar("SELECT ID_cb FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=?", ID_lop_tc)
            ID_cb = If(o Is Nothing OrElse IsDBNull(o), 0, CInt(o))
        End Sub
#End Region

#Region "Cập nhật"
        Public Function CapNhat_ESSHuyLop(ByVal ID_lop_tc As Integer, ByVal Huy_lop As Integer, ByVal Ly_do As String) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_LopTinChi_TC SET Huy_lop=?, Ly_do=? WHERE ID_lop_tc=?", Huy_lop, Ly_do, ID_lop_tc)
        End Function

        ''' <summary>
        ''' Chuyển mọi đăng ký còn hiệu lực của lớp tín chỉ ID_lop_tc_tu sang lớp ID_lop_tc_den cùng học phần;
        ''' sinh viên đã có trong lớp đến thì đăng ký ở lớp đi bị huỷ.
        ''' </summary>
        Public Function Chuyen_Lop(ByVal Ky_dang_ky As Integer, ByVal ID_mon_tc As Integer, ByVal ID_lop_tc_tu As Integer, ByVal ID_lop_tc_den As Integer,
                                   ByVal TKB As String, ByVal ID_cb As Integer) As Integer
            Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET Huy_dang_ky=1 WHERE ID_lop_tc=? AND Huy_dang_ky=0" &
                               " AND ID_sv IN (SELECT ID_sv FROM (SELECT ID_sv FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=?) d)", ID_lop_tc_tu, ID_lop_tc_den)
            Return Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET ID_lop_tc=? WHERE ID_lop_tc=? AND Huy_dang_ky=0", ID_lop_tc_den, ID_lop_tc_tu)
        End Function
#End Region
    End Class
End Namespace
