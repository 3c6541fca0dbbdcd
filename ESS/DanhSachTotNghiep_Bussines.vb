Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Graduates (MARK_DanhSachTotNghiep): the list of a programme or round, the statistics by
    ''' programme and major, and the diploma number, register number and lock of each graduate.
    ''' </summary>
    Public Class DanhSachTotNghiep_Bussines

#Region "Danh sach"
        ''' <summary>
        ''' Graduates of the programme ID_dt (0: any), year Nam_hoc ("": any) and round Lan_thu (0: any),
        ''' with the student, programme and class details the grids and the diploma layouts (f_*) read.
        ''' </summary>
        Public Function DanhSachSinhVien_TotNghiep(ByVal ID_dt As Integer, Optional ByVal Nam_hoc As String = "",
                                                   Optional ByVal Lan_thu As Integer = 0) As DataTable
            Dim dt As DataTable = Connect.Query("SELECT tn.ID_sv AS ID_SV, tn.ID_dt, p.ID_he, hs.Ma_sv, hs.Ho_ten, hs.Ngay_sinh," &
                " YEAR(hs.Ngay_sinh) AS Nam_sinh, IF(hs.ID_gioi_tinh = 1, 'Nữ', 'Nam') AS Gioi_tinh, h.Ten_he, k.Ten_khoa, p.Khoa_hoc," &
                " n.Ten_nganh, p.ID_chuyen_nganh, cn.Chuyen_nganh, hs.Noi_sinh AS Ten_tinh, l.Ten_lop, l.Nien_khoa, NULL AS Ngay_nhap_hoc," &
                " tn.Lan_thu, tn.Nam_hoc, tn.So_QD, tn.Ngay_QD, tn.So_hieu, tn.So_vao_so, tn.TBCHT, tn.TBCHT10, tn.XEP_hang, tn.`Lock`," &
                " hs.Ho_ten AS f_hotenvn, DATE_FORMAT(hs.Ngay_sinh, '%d/%m/%Y') AS f_ngaysinh, IF(hs.ID_gioi_tinh = 1, 'Nữ', 'Nam') AS f_phai," &
                " h.Ten_he AS f_hedt, n.Ten_nganh AS f_nganhdt, tn.XEP_hang AS f_xeploai, tn.So_vao_so AS f_sovaoso, tn.So_hieu AS f_so_hieu" &
                " FROM MARK_DanhSachTotNghiep tn INNER JOIN STU_HoSoSinhVien hs ON tn.ID_sv = hs.ID_sv" &
                " INNER JOIN PLAN_ChuongTrinhDaoTao p ON tn.ID_dt = p.ID_dt INNER JOIN STU_He h ON p.ID_he = h.ID_he" &
                " LEFT JOIN STU_Khoa k ON p.ID_khoa = k.ID_khoa LEFT JOIN STU_ChuyenNganh cn ON p.ID_chuyen_nganh = cn.ID_chuyen_nganh" &
                " LEFT JOIN STU_Nganh n ON cn.ID_nganh = n.ID_nganh" &
                " LEFT JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv LEFT JOIN STU_Lop l ON ds.ID_lop = l.ID_lop" &
                " WHERE (? = 0 OR tn.ID_dt = ?) AND (? = '' OR tn.Nam_hoc = ?) AND (? = 0 OR tn.Lan_thu = ?)" &
                " ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", ID_dt, ID_dt, Nam_hoc, Nam_hoc, Lan_thu, Lan_thu)
            Return ThemCotChon(dt)
        End Function

        ''' <summary>The graduation review rounds with their level, untick.</summary>
        Public Function DanhSachLanXetTotNghiep() As DataTable
            Return ThemCotChon(Connect.Query("SELECT lx.ID_xet_tot_nghiep, lx.Lan_xet, lx.Nam_xet_tot_nghiep, h.Ten_he, lx.Mo_ta" &
                " FROM MARK_XetTotNghiep_LanXet lx LEFT JOIN STU_He h ON lx.ID_he = h.ID_he ORDER BY lx.Nam_xet_tot_nghiep DESC, lx.Lan_xet"))
        End Function

        ''' <summary>Graduates by programme, faculty, major, year and round, counted by classification.</summary>
        Public Function Mark_TotNghiep_ThongKe() As DataTable
            Return Connect.Query("SELECT h.Ten_he, k.Ten_khoa, n.Ten_nganh, cn.Chuyen_nganh, tn.Nam_hoc, tn.Lan_thu, COUNT(*) AS Tong_so," &
                " SUM(tn.ID_xep_hang = 1) AS Xuat_sac, SUM(tn.ID_xep_hang = 2) AS Gioi, SUM(tn.ID_xep_hang = 3) AS Kha," &
                " SUM(tn.ID_xep_hang = 4) AS Trung_binh_kha, SUM(tn.ID_xep_hang = 5) AS Trung_binh" &
                " FROM MARK_DanhSachTotNghiep tn INNER JOIN PLAN_ChuongTrinhDaoTao p ON tn.ID_dt = p.ID_dt" &
                " INNER JOIN STU_He h ON p.ID_he = h.ID_he LEFT JOIN STU_Khoa k ON p.ID_khoa = k.ID_khoa" &
                " LEFT JOIN STU_ChuyenNganh cn ON p.ID_chuyen_nganh = cn.ID_chuyen_nganh LEFT JOIN STU_Nganh n ON cn.ID_nganh = n.ID_nganh" &
                " GROUP BY h.Ten_he, k.Ten_khoa, n.Ten_nganh, cn.Chuyen_nganh, tn.Nam_hoc, tn.Lan_thu" &
                " ORDER BY h.Ten_he, k.Ten_khoa, n.Ten_nganh, cn.Chuyen_nganh, tn.Nam_hoc, tn.Lan_thu")
        End Function
#End Region

#Region "Cap nhat"
        Public Function CapNhat_SoHieu(ByVal So_hieu As String, ByVal ID_sv As Integer, ByVal ID_dt As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_DanhSachTotNghiep SET So_hieu = ? WHERE ID_sv = ? AND ID_dt = ?", So_hieu, ID_sv, ID_dt)
        End Function

        Public Function CapNhat_SoVaoSo(ByVal So_vao_so As String, ByVal ID_sv As Integer, ByVal ID_dt As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_DanhSachTotNghiep SET So_vao_so = ? WHERE ID_sv = ? AND ID_dt = ?", So_vao_so, ID_sv, ID_dt)
        End Function

        Public Function CapNhat_KHoa(ByVal ID_sv As Integer, ByVal Lock As Boolean, ByVal ID_dt As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_DanhSachTotNghiep SET `Lock` = ? WHERE ID_sv = ? AND ID_dt = ?", Lock, ID_sv, ID_dt)
        End Function
#End Region
    End Class

    ''' <summary>The graduation review list of a student: its lock, whatever the programme.</summary>
    Public Class DanhSachXetTotNghiep_Bussines
        Public Function CapNhat_KHoa(ByVal ID_sv As Integer, ByVal Lock As Boolean) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_DanhSachTotNghiep SET `Lock` = ? WHERE ID_sv = ?", Lock, ID_sv)
        End Function
    End Class

    ''' <summary>Registrations for the graduation review (imported from a sheet).</summary>
    Public Class DanhSachLuanVanThiNoTotNghiep_Bussines
        ''' <summary>Adds the student's registration, or renews its approvals when there is one.</summary>
        Public Function CapNhat_XetTotNghiep_DangKy_Them(ByVal obj As ESS.Objects.ESSDanhSachLuanVanThiNoTotNghiep) As Integer
            Return Connect.ExecuteSql("INSERT INTO MARK_XetTotNghiep_DangKy (ID_sv, CoVan_duyet, SinhVien_duyet, Ngay_dang_ky) VALUES (?, ?, ?, NOW())" &
                " ON DUPLICATE KEY UPDATE CoVan_duyet = VALUES(CoVan_duyet), SinhVien_duyet = VALUES(SinhVien_duyet)",
                obj.ID_sv, obj.CoVan_duyet, obj.SinhVien_duyet)
        End Function
    End Class

    ''' <summary>Students following a second major: the second programmes, for the major tree.</summary>
    Public Class DanhSachNganh2_Bussines
        ''' <summary>The second-major programmes that have students, grouped by level and intake.</summary>
        Public Function DanhSachChuyenNganh_Nganh2() As DataTable
            Return Connect.Query("SELECT DISTINCT p.ID_dt, p.ID_he, h.Ten_he, p.Khoa_hoc, p.ID_chuyen_nganh, cn.Chuyen_nganh" &
                " FROM STU_DanhSachNganh2 n2 INNER JOIN PLAN_ChuongTrinhDaoTao p ON n2.ID_dt = p.ID_dt" &
                " INNER JOIN STU_He h ON p.ID_he = h.ID_he LEFT JOIN STU_ChuyenNganh cn ON p.ID_chuyen_nganh = cn.ID_chuyen_nganh" &
                " ORDER BY p.ID_he, p.Khoa_hoc, cn.Chuyen_nganh")
        End Function
    End Class
End Namespace
