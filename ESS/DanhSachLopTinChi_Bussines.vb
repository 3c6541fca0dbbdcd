Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Objects
    ''' <summary>Một đăng ký của sinh viên vào lớp tín chỉ (STU_DanhSachLopTinChi).</summary>
    Public Class ESSDanhSachLopTinChi
        Public Property ID As Integer
        Public Property ID_sv As Integer
        Public Property ID_lop_tc As Integer
        Public Property Hoc_lai As Integer
        Public Property Huy_dang_ky As Boolean
        Public Property Ly_do As String = ""
        Public Property Rut_bot_hoc_phan As Boolean
        Public Property Chuyen_nganh2 As Boolean
    End Class
End Namespace

Namespace ESS.Bussines
    ''' <summary>Danh sách sinh viên đăng ký lớp tín chỉ: xem, thêm, chuyển, huỷ và xoá đăng ký.</summary>
    Public Class DanhSachLopTinChi_Bussines
        Private mID_mon_tc As Integer = 0
        Private mID_lop_tc As Integer = 0
        Private mUserName As String = ""

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal ID_mon_tc As Integer, ByVal ID_lop_tc As Integer, ByVal UserName As String, ByVal ID_phong As Integer)
            mID_mon_tc = ID_mon_tc
            mID_lop_tc = ID_lop_tc
            mUserName = UserName
        End Sub
#End Region

#Region "Danh sách"
        Private Const SQL_SINH_VIEN As String =
            "SELECT CAST(0 AS UNSIGNED) AS Chon, ds.ID, ds.ID_lop_tc, hs.ID_sv, hs.Ma_sv, hs.Ho_ten, hs.Ho_dem, hs.Ten, hs.Ngay_sinh," &
            " CASE WHEN hs.ID_gioi_tinh=1 THEN 'Nữ' ELSE 'Nam' END AS Gioi_tinh, hs.Noi_sinh, l.Ten_lop, cn.Chuyen_nganh, k.Ten_khoa," &
            " ds.ID_bien_lai, ds.Hoc_lai" &
            " FROM STU_DanhSachLopTinChi ds INNER JOIN STU_HoSoSinhVien hs ON ds.ID_sv=hs.ID_sv" &
            " LEFT JOIN STU_DanhSach dsl ON hs.ID_sv=dsl.ID_sv LEFT JOIN STU_Lop l ON dsl.ID_lop=l.ID_lop" &
            " LEFT JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh=cn.ID_chuyen_nganh LEFT JOIN STU_Khoa k ON l.ID_khoa=k.ID_khoa"

        ''' <summary>
        ''' Sinh viên còn đăng ký (chưa huỷ) trong lớp tín chỉ; khi chưa chọn lớp (ID_lop_tc=0) là mọi lớp của học phần.
        ''' </summary>
        Public Function Danh_sach_sinh_vien() As DataTable
            Dim dt As DataTable
            If mID_lop_tc > 0 Then
                dt = Connect.Query(SQL_SINH_VIEN & " WHERE ds.ID_lop_tc=? AND ds.Huy_dang_ky=0 ORDER BY hs.Ten, hs.Ho_dem", mID_lop_tc)
            Else
                dt = Connect.Query(SQL_SINH_VIEN & " INNER JOIN PLAN_LopTinChi_TC ltc ON ds.ID_lop_tc=ltc.ID_lop_tc" &
                                   " WHERE ltc.ID_mon_tc=? AND ds.Huy_dang_ky=0 ORDER BY hs.Ten, hs.Ho_dem", mID_mon_tc)
            End If
            Return CotChon(dt)
        End Function

        ''' <summary>Cột Chon kiểu Boolean để lưới đánh dấu được.</summary>
        Friend Shared Function CotChon(ByVal dt As DataTable) As DataTable
            Dim kq As DataTable = dt.Clone
            kq.Columns("Chon").DataType = GetType(Boolean)
            For Each r As DataRow In dt.Rows
                kq.ImportRow(r)
            Next
            For Each r As DataRow In kq.Rows
                r("Chon") = False
            Next
            kq.AcceptChanges()
            Return kq
        End Function

        ''' <summary>Sinh viên đăng ký các lớp tín chỉ được đánh dấu (danh sách ID cách nhau dấu phẩy) của một kỳ đăng ký.</summary>
        Public Function HienThi_ESSDanhSachSinhVienLopTinChi_DanhSach_Chon(ByVal Ky_dang_ky As Integer, ByVal dsID_lop_tc As String) As DataTable
            Return Connect.Query("SELECT CONCAT(mtc.Ky_hieu_lop_tc, ' (N', LPAD(ltc.STT_lop, 2, '0'), ')') AS Nhom, mh.Ky_hieu, mtc.So_hoc_trinh AS So_tin_chi," &
                " hs.Ma_sv, hs.Ho_dem, hs.Ten, hs.Ngay_sinh, l.Ten_lop, cn.Chuyen_nganh" &
                " FROM STU_DanhSachLopTinChi ds INNER JOIN PLAN_LopTinChi_TC ltc ON ds.ID_lop_tc=ltc.ID_lop_tc" &
                " INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon" &
                " INNER JOIN STU_HoSoSinhVien hs ON ds.ID_sv=hs.ID_sv LEFT JOIN STU_DanhSach dsl ON hs.ID_sv=dsl.ID_sv" &
                " LEFT JOIN STU_Lop l ON dsl.ID_lop=l.ID_lop LEFT JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh=cn.ID_chuyen_nganh" &
                " WHERE mtc.Ky_dang_ky=? AND FIND_IN_SET(ds.ID_lop_tc, ?) AND ds.Huy_dang_ky=0" &
                " ORDER BY mh.Ky_hieu, ltc.STT_lop, hs.Ten, hs.Ho_dem", Ky_dang_ky, dsID_lop_tc)
        End Function

        ''' <summary>
        ''' Các lớp tín chỉ (chưa huỷ) của một kỳ đăng ký cho cây lớp tín chỉ, theo học phần; Khoa_hoc, Ten_he lấy từ
        ''' phạm vi đăng ký đầu tiên của học phần.
        ''' </summary>
        Public Function DanhSachLopTinChi_KyDangKy(ByVal Ky_dang_ky As Integer) As DataTable
            Return Connect.Query("SELECT ltc.ID_mon_tc, ltc.ID_lop_tc, mtc.ID_mon, mh.Ky_hieu, mh.Ten_mon, mtc.So_hoc_trinh," &
                " " & LopTinChi_Bussines.TEN_LOP_TC & " AS Ten_lop_tc, ph.Ten_phong, ltc.So_sv_max - IFNULL(dk.So_sv,0) AS Con_trong," &
                " IFNULL(mh.ID_khoa_nhap_diem,0) AS ID_khoa, k.Ten_khoa, IFNULL(pv.Khoa_hoc,0) AS Khoa_hoc, IFNULL(h.Ten_he,'') AS Ten_he" &
                LopTinChi_Bussines.TU_LOP_TC & " LEFT JOIN PLAN_PhongHoc ph ON ltc.ID_phong=ph.ID_phong LEFT JOIN STU_Khoa k ON mh.ID_khoa_nhap_diem=k.ID_khoa" &
                " LEFT JOIN (SELECT ID_mon_tc, MIN(ID_he) AS ID_he, MIN(Khoa_hoc) AS Khoa_hoc FROM PLAN_PhamViDangKy_TC GROUP BY ID_mon_tc) pv ON pv.ID_mon_tc=mtc.ID_mon_tc" &
                " LEFT JOIN STU_He h ON pv.ID_he=h.ID_he" &
                " WHERE mtc.Ky_dang_ky=? AND IFNULL(ltc.Huy_lop,0)=0 ORDER BY mh.Ten_mon, mtc.ID_mon_tc, ltc.ID_lop_lt, ltc.STT_lop", Ky_dang_ky)
        End Function

        ''' <summary>Sinh viên có đăng ký xét tốt nghiệp đã được cố vấn và sinh viên duyệt (làm luận văn, thi tốt nghiệp).</summary>
        Public Function DanhSachSinhVien_DangKyTotNghiep() As DataTable
            Return Connect.Query("SELECT hs.ID_sv, hs.Ma_sv, hs.Ho_ten FROM MARK_XetTotNghiep_DangKy dk INNER JOIN STU_HoSoSinhVien hs ON dk.ID_sv=hs.ID_sv" &
                                 " WHERE dk.CoVan_duyet=1 AND dk.SinhVien_duyet=1 ORDER BY hs.Ten, hs.Ho_ten")
        End Function

        ''' <summary>Đăng ký (kể cả đã huỷ) của sinh viên trong lớp tín chỉ.</summary>
        Public Function DanhSachLopTinChi_TonTai(ByVal ID_lop_tc As Integer, ByVal ID_sv As Integer) As DataTable
            Return Connect.Query("SELECT * FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv=?", ID_lop_tc, ID_sv)
        End Function

        Public Function KiemTraTonTai_ESSDanhSachLopTinChi_Import(ByVal ID_sv As Integer, ByVal ID_lop_tc As Integer) As Boolean
            Return DanhSachLopTinChi_TonTai(ID_lop_tc, ID_sv).Rows.Count > 0
        End Function
#End Region

#Region "Cập nhật"
        Public Function ThemMoi_ESSDanhSachLopTinChi(ByVal obj As ESSDanhSachLopTinChi) As Integer
            Return Connect.Insert("INSERT INTO STU_DanhSachLopTinChi(ID_sv, ID_lop_tc, Hoc_lai, Huy_dang_ky, Ly_do, Rut_bot_hoc_phan, Chuyen_nganh2, Ngay_dang_ky, User_name)" &
                                  " VALUES (?,?,?,?,?,?,?,NOW(),?)",
                                  obj.ID_sv, obj.ID_lop_tc, obj.Hoc_lai, obj.Huy_dang_ky, If(obj.Ly_do, ""), obj.Rut_bot_hoc_phan, obj.Chuyen_nganh2, mUserName)
        End Function

        Public Function ThemMoi_ESSDanhSachLopTinChi_Import(ByVal obj As ESSDanhSachLopTinChi) As Integer
            Return ThemMoi_ESSDanhSachLopTinChi(obj)
        End Function

        ''' <summary>Đăng ký lại một sinh viên đã có trong lớp: bỏ huỷ, bỏ rút.</summary>
        Public Function CapNhat_ESSLopTinChi_TheoSinhVien(ByVal ID_sv As Integer, ByVal ID_lop_tc As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET Huy_dang_ky=0, Rut_bot_hoc_phan=0, Ly_do='' WHERE ID_sv=? AND ID_lop_tc=?", ID_sv, ID_lop_tc)
        End Function

        Public Function CapNhat_HuyDangKyHocPhan(ByVal ID_sv As Integer, ByVal ID_lop_tc As Integer, ByVal Huy_dang_ky As Boolean) As Integer
            Return Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET Huy_dang_ky=? WHERE ID_sv=? AND ID_lop_tc=?", Huy_dang_ky, ID_sv, ID_lop_tc)
        End Function

        Public Function Xoa_ESSDanhSachLopTinChi_Mon(ByVal ID_sv As Integer, ByVal ID_lop_tc As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM STU_DanhSachLopTinChi WHERE ID_sv=? AND ID_lop_tc=?", ID_sv, ID_lop_tc)
        End Function
#End Region
    End Class
End Namespace
