Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Các đợt đăng ký tín chỉ (PLAN_HocKyDangKy_TC), mỗi đợt xác định bởi đợt, học kỳ, năm học.</summary>
    Public Class HocKyDangKy_Bussines
        ''' <summary>True khi đã có đợt (Dot, Hoc_ky, Nam_hoc).</summary>
        Public Function KiemTra_HocKyDangKy(ByVal obj As ESSHocKyDangKy) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_HocKyDangKy_TC WHERE Dot=? AND Hoc_ky=? AND Nam_hoc=?", obj.Dot, obj.Hoc_ky, obj.Nam_hoc)) > 0
        End Function

        ''' <summary>True khi đợt đã có học phần tín chỉ.</summary>
        Public Function KiemTra_HocKyDangKy_TonTai(ByVal obj As ESSHocKyDangKy) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_MonTinChi_TC mtc INNER JOIN PLAN_HocKyDangKy_TC hk ON mtc.Ky_dang_ky=hk.Ky_dang_ky" &
                                       " WHERE hk.Dot=? AND hk.Hoc_ky=? AND hk.Nam_hoc=?", obj.Dot, obj.Hoc_ky, obj.Nam_hoc)) > 0
        End Function

        Public Function ThemMoi_ESSHocKyDangKy(ByVal obj As ESSHocKyDangKy) As Integer
            obj.Ky_dang_ky = Connect.Insert("INSERT INTO PLAN_HocKyDangKy_TC (Dot, Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay, Ky_phu) VALUES (?,?,?,?,?,?)",
                                            obj.Dot, obj.Hoc_ky, obj.Nam_hoc, obj.Tu_ngay.Date, obj.Den_ngay.Date, obj.Ky_phu)
            Return obj.Ky_dang_ky
        End Function

        ''' <summary>Ghi thời gian và kỳ phụ của đợt (Dot, Hoc_ky, Nam_hoc).</summary>
        Public Function CapNhat_ESSHocKyDangKy(ByVal obj As ESSHocKyDangKy) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_HocKyDangKy_TC SET Tu_ngay=?, Den_ngay=?, Ky_phu=? WHERE Dot=? AND Hoc_ky=? AND Nam_hoc=?",
                                      obj.Tu_ngay.Date, obj.Den_ngay.Date, obj.Ky_phu, obj.Dot, obj.Hoc_ky, obj.Nam_hoc)
        End Function

        ''' <summary>Xoá đợt (Dot, Hoc_ky, Nam_hoc) cùng các học phần, lớp, phạm vi và thời khoá biểu của nó.</summary>
        Public Function Xoa_ESSHocKyDangKy_DaTonTai(ByVal obj As ESSHocKyDangKy) As Integer
            Dim Ky As Object = Connect.Scalar("SELECT Ky_dang_ky FROM PLAN_HocKyDangKy_TC WHERE Dot=? AND Hoc_ky=? AND Nam_hoc=?", obj.Dot, obj.Hoc_ky, obj.Nam_hoc)
            If Ky Is Nothing OrElse IsDBNull(Ky) Then Return 0
            Const MON As String = "(SELECT ID_mon_tc FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=?)"
            Connect.ExecuteSql("DELETE FROM PLAN_ThoiKhoaBieu_TC WHERE ID_lop_tc IN (SELECT ID_lop_tc FROM PLAN_LopTinChi_TC WHERE ID_mon_tc IN " & MON & ")", Ky)
            Connect.ExecuteSql("DELETE FROM PLAN_LopTinChi_TC WHERE ID_mon_tc IN " & MON, Ky)
            Connect.ExecuteSql("DELETE FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc IN " & MON, Ky)
            Connect.ExecuteSql("DELETE FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=?", Ky)
            Return Connect.ExecuteSql("DELETE FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=?", Ky)
        End Function
    End Class

    ''' <summary>Lớp tín chỉ gán cho lớp hành chính trong kỳ, và đăng ký cả lớp hành chính vào lớp tín chỉ.</summary>
    Public Class LopTinChiGanLopHanhChinh_Bussines
        ''' <summary>Các lớp tín chỉ (ID_lop_tc) của kỳ đã gán cho lớp hành chính.</summary>
        Public Function HienThi_ESSLopTinChiGanLopHanhChinh(ByVal Ky_dang_ky As Integer, ByVal ID_lop As Integer) As DataTable
            Return Connect.Query("SELECT g.ID_lop_tc, g.ID_lop FROM PLAN_LopTinChiGanLopHanhChinh_TC g INNER JOIN PLAN_LopTinChi_TC ltc ON g.ID_lop_tc=ltc.ID_lop_tc" &
                                 " INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc WHERE mtc.Ky_dang_ky=? AND g.ID_lop=?", Ky_dang_ky, ID_lop)
        End Function

        Public Function ThemMoi_ESSLopTinChiGanLopHanhChinh(ByVal ID_lop_tc As Integer, ByVal ID_lop As Integer) As Integer
            Return Connect.ExecuteSql("INSERT IGNORE INTO PLAN_LopTinChiGanLopHanhChinh_TC (ID_lop_tc, ID_lop) VALUES (?,?)", ID_lop_tc, ID_lop)
        End Function

        Public Function Xoa_ESSLopTinChiGanLopHanhChinh(ByVal ID_lop_tc As Integer, ByVal ID_lop As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM PLAN_LopTinChiGanLopHanhChinh_TC WHERE ID_lop_tc=? AND ID_lop=?", ID_lop_tc, ID_lop)
        End Function

        ''' <summary>Đăng ký mọi sinh viên của lớp hành chính (chưa đăng ký) vào lớp tín chỉ.</summary>
        Public Function Dangky_LopTinChiGanLopHanhChinh(ByVal Ky_dang_ky As Integer, ByVal ID_lop As Integer, ByVal ID_lop_tc As Integer) As Integer
            Return Connect.ExecuteSql("INSERT INTO STU_DanhSachLopTinChi (ID_sv, ID_lop_tc, Hoc_lai, Huy_dang_ky, Ly_do, Ngay_dang_ky)" &
                " SELECT ds.ID_sv, ?, 0, 0, '', NOW() FROM STU_DanhSach ds WHERE ds.ID_lop=?" &
                " AND NOT EXISTS (SELECT 1 FROM STU_DanhSachLopTinChi d WHERE d.ID_sv=ds.ID_sv AND d.ID_lop_tc=?)", ID_lop_tc, ID_lop, ID_lop_tc)
        End Function

        ''' <summary>Xoá đăng ký vào lớp tín chỉ của các sinh viên thuộc lớp hành chính.</summary>
        Public Function HuyDangky_LopTinChiGanLopHanhChinh(ByVal Ky_dang_ky As Integer, ByVal ID_lop As Integer, ByVal ID_lop_tc As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv IN (SELECT ID_sv FROM STU_DanhSach WHERE ID_lop=?)", ID_lop_tc, ID_lop)
        End Function
    End Class

    ''' <summary>Phòng học (PLAN_PhongHoc); Ten_phong là tên đặt hoặc số phòng-tên nhà.</summary>
    Public Class PhongHoc_Bussines
        Private Const SQL_PHONG As String = "SELECT ID_phong, IFNULL(Ten_phong, CONCAT(So_phong, '-', Ten_nha)) AS Ten_phong, So_phong, Ten_nha, ID_co_so, Suc_chua FROM PLAN_PhongHoc"

        Public Function DanhSachPhongHoc() As DataTable
            Return Connect.Query(SQL_PHONG & " ORDER BY So_phong, ID_phong")
        End Function

        ''' <summary>Danh sách chọn phòng: ID_phong, Ten_phong.</summary>
        Public Function DanhSachPhongHocList() As DataTable
            Return Connect.Query(SQL_PHONG & " ORDER BY Ten_phong")
        End Function
    End Class

    ''' <summary>Giảng viên (PLAN_GiaoVien) của khoa, bộ môn (0 = mọi).</summary>
    Public Class GiangVien_Bussines
        Private ReadOnly mID_khoa As Integer
        Private ReadOnly mID_bm As Integer

        Public Sub New(ByVal ID_khoa As Integer, ByVal ID_bm As Integer)
            mID_khoa = ID_khoa
            mID_bm = ID_bm
        End Sub

        ''' <summary>ID_cb, Ma_cb, Ho_ten của giảng viên thuộc khoa, bộ môn (0 = mọi).</summary>
        Public Function HienThi_ESSGiangVien_list(ByVal ID_khoa As Integer, ByVal ID_bm As Integer) As DataTable
            Return Connect.Query("SELECT ID_cb, Ma_cb, Ho_ten, ID_bm, ID_khoa FROM PLAN_GiaoVien WHERE (?<=0 OR ID_khoa=?) AND (?<=0 OR ID_bm=?) ORDER BY Ho_ten",
                                 ID_khoa, ID_khoa, ID_bm, ID_bm)
        End Function

        Public Function DanhSachPhanGiaoVien(ByVal ID_bm As Integer) As DataTable
            Return HienThi_ESSGiangVien_list(mID_khoa, ID_bm)
        End Function
    End Class

    Public Class GiaoVien_Bussines
        Public Function DanhSachGiaoVien() As DataTable
            Return New GiangVien_Bussines(0, 0).HienThi_ESSGiangVien_list(0, 0)
        End Function
    End Class
End Namespace
