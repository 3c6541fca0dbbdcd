Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>The part of area A1's credit-course class that the course tree (TreeViewMonTinChi) reads.</summary>
    Partial Public Class MonTinChi_Bussines
        Private mID_bm_quan_ly As Integer = 0
        Private mID_khoa_quan_ly As Integer = 0

        ''' <summary>Các học phần của kỳ đăng ký do bộ môn / khoa (khác 0) quản lý.</summary>
        Public Sub New(ByVal Ky_dang_ky As Integer, ByVal ID_Bomon As Integer, ByVal ID_khoa As Integer, ByVal Ten_mon As String)
            Me.New(Ky_dang_ky)
            mID_bm_quan_ly = ID_Bomon
            mID_khoa_quan_ly = ID_khoa
        End Sub

        ''' <summary>
        ''' Các học phần của kỳ đăng ký, mỗi dòng một phạm vi đăng ký (hệ, khoá, khoa; 0 = mọi), với khoa quản lý học phần.
        ''' </summary>
        Public Function DanhSachMonLopTinChi_TCT() As DataTable
            Return Connect.Query("SELECT IFNULL(pv.ID_he,0) AS ID_he, IFNULL(h.Ten_he,'Các hệ đào tạo') AS Ten_he, IFNULL(pv.Khoa_hoc,0) AS Khoa_hoc," &
                " IFNULL(pv.ID_khoa,0) AS ID_khoa, IFNULL(k.Ten_khoa,'Các khoa') AS Ten_khoa, mtc.ID_mon_tc, mtc.ID_mon, mh.Ten_mon, mh.Ky_hieu," &
                " mtc.Ky_hieu_lop_tc, IFNULL(mh.ID_khoa_nhap_diem,0) AS ID_khoa_quan_ly, IFNULL(kq.Ten_khoa,'') AS Ten_khoa_quan_ly" &
                " FROM PLAN_MonTinChi_TC mtc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon" &
                " LEFT JOIN PLAN_PhamViDangKy_TC pv ON pv.ID_mon_tc=mtc.ID_mon_tc LEFT JOIN STU_He h ON pv.ID_he=h.ID_he" &
                " LEFT JOIN STU_Khoa k ON pv.ID_khoa=k.ID_khoa LEFT JOIN STU_Khoa kq ON mh.ID_khoa_nhap_diem=kq.ID_khoa" &
                " WHERE mtc.Ky_dang_ky=? AND (?=0 OR mh.ID_bm=?) AND (?=0 OR mh.ID_khoa_nhap_diem=?)" &
                " ORDER BY ID_he, Khoa_hoc, ID_khoa, mh.Ten_mon, mtc.ID_mon_tc",
                Ky_dang_ky, mID_bm_quan_ly, mID_bm_quan_ly, mID_khoa_quan_ly, mID_khoa_quan_ly)
        End Function
    End Class
End Namespace
