Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Thời khoá biểu của một kỳ đăng ký: các cặp tiết (sự kiện) của lớp tín chỉ trong PLAN_ThoiKhoaBieu_TC, với
    ''' Thu 0 = thứ 2, Tiet 0 = tiết 1 và -1 = chưa xếp. idx_sk là mã (ID) của cặp tiết. Các sự kiện ngoại khoá đặt
    ''' trên thời khoá biểu lớp, giảng viên hay phòng được giữ lại đến khi gọi SuKienNgoaiKhoa_Save.
    ''' </summary>
    Public Class Scheduling_Bussines
        Private ReadOnly mKy_dang_ky As Integer
        Private ReadOnly mdsNgoaiKhoa As New List(Of Object())

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal Ky_dang_ky As Integer)
            mKy_dang_ky = Ky_dang_ky
        End Sub

        Public ReadOnly Property Ky_dang_ky As Integer
            Get
                Return mKy_dang_ky
            End Get
        End Property
#End Region

#Region "Danh sách"
        ''' <summary>
        ''' Một dòng cho mỗi cặp tiết của lớp: lịch hiển thị (Thu 2..8, Tu_tiet, Den_tiet từ 1; trống khi chưa xếp),
        ''' phòng, giảng viên, ca (CaID) và thông tin lớp, học phần, phạm vi đăng ký.
        ''' </summary>
        Private Const SQL_LOP As String = "SELECT 0 AS Chon, tkb.ID AS idx_sk, tkb.ID, ltc.ID_lop_tc, ltc.ID_mon_tc, ltc.ID_lop_lt, ltc.STT_lop," &
            " CONCAT(mtc.Ky_hieu_lop_tc, ' (N', IF(ltc.ID_lop_lt=0, LPAD(ltc.STT_lop,2,'0'), CONCAT(LPAD(lt.STT_lop,2,'0'), '.TH', LPAD(ltc.STT_lop,2,'0'))), ')') AS Ten_lop_tc," &
            " mh.Ky_hieu, mh.Ten_mon, mtc.So_hoc_trinh, ltc.So_sv_min, ltc.So_sv_max, tkb.Ca_hoc AS CaID," &
            " IF(tkb.Thu<0, NULL, tkb.Thu+2) AS Thu, IF(tkb.Tiet<0, NULL, tkb.Tiet+1) AS Tu_tiet, IF(tkb.Tiet<0, NULL, tkb.Tiet+tkb.So_tiet) AS Den_tiet," &
            " tkb.So_tiet, tkb.ID_phong, tkb.ID_cb, ltc.So_tiet_tuan, ltc.Tu_ngay, ltc.Den_ngay, mtc.Locked, tkb.Loai_tiet," &
            " IFNULL(IFNULL(ph.Ten_phong, CONCAT(ph.So_phong, '-', ph.Ten_nha)),'') AS Ten_phong, IFNULL(gv.Ho_ten,'') AS Ho_ten," &
            " IF(tkb.Thu<0, '', CONCAT('Thứ ', tkb.Thu+2, ' (T', tkb.Tiet+1, '-', tkb.Tiet+tkb.So_tiet, ')')) AS Thoi_gian, 0 AS Hoc_lai, ltc.Con_trong," &
            " IFNULL(pv.ID_he,0) AS ID_he, IFNULL(pv.Khoa_hoc,0) AS Khoa_hoc, IFNULL(pv.ID_khoa,0) AS ID_khoa, IFNULL(pv.ID_nganh,0) AS ID_nganh," &
            " IFNULL(pv.ID_chuyen_nganh,0) AS ID_chuyen_nganh" &
            " FROM PLAN_LopTinChi_TC ltc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon" &
            " INNER JOIN PLAN_ThoiKhoaBieu_TC tkb ON tkb.ID_lop_tc=ltc.ID_lop_tc LEFT JOIN PLAN_LopTinChi_TC lt ON ltc.ID_lop_lt=lt.ID_lop_tc" &
            " LEFT JOIN PLAN_PhongHoc ph ON tkb.ID_phong=ph.ID_phong LEFT JOIN PLAN_GiaoVien gv ON tkb.ID_cb=gv.ID_cb" &
            " LEFT JOIN (SELECT ID_mon_tc, MIN(ID_he) AS ID_he, MIN(Khoa_hoc) AS Khoa_hoc, MIN(ID_khoa) AS ID_khoa, MIN(ID_nganh) AS ID_nganh," &
            " MIN(ID_chuyen_nganh) AS ID_chuyen_nganh FROM PLAN_PhamViDangKy_TC GROUP BY ID_mon_tc) pv ON pv.ID_mon_tc=mtc.ID_mon_tc"
        Private Const THU_TU As String = " ORDER BY mh.Ten_mon, ltc.ID_lop_lt, ltc.STT_lop, tkb.ID"

        ''' <summary>Mỗi lớp chưa có cặp tiết nào được thêm một cặp tiết chưa xếp lịch, để xếp được trên lưới.</summary>
        Private Sub ThemCapTietTrong(ByVal Dieu_kien As String, ByVal ParamArray args() As Object)
            Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, ID_phong, ID_cb, Ca_hoc, Loai_tiet, Tu_ngay, Den_ngay)" &
                " SELECT ltc.ID_lop_tc, ltc.ID_phong, ltc.ID_cb, ltc.Ca_hoc, IF(ltc.ID_lop_lt=0,0,1), ltc.Tu_ngay, ltc.Den_ngay FROM PLAN_LopTinChi_TC ltc" &
                " INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
                " WHERE " & Dieu_kien & " AND NOT EXISTS (SELECT 1 FROM PLAN_ThoiKhoaBieu_TC t WHERE t.ID_lop_tc=ltc.ID_lop_tc)", args)
        End Sub

        ''' <summary>Các cặp tiết của lớp lý thuyết của học phần.</summary>
        Public Function DanhSachLopTinChi(ByVal ID_mon_tc As Integer) As DataTable
            ThemCapTietTrong("ltc.ID_mon_tc=? AND ltc.ID_lop_lt=0", ID_mon_tc)
            Return Connect.Query(SQL_LOP & " WHERE ltc.ID_mon_tc=? AND ltc.ID_lop_lt=0" & THU_TU, ID_mon_tc)
        End Function

        ''' <summary>
        ''' Các cặp tiết của mọi lớp tín chỉ của kỳ có phạm vi hệ, khoá (0 = mọi), để gán cho lớp hành chính: Thu, Tu_tiet
        ''' tính từ 0 (-1 = chưa xếp) và Den_tiet là tiết sau tiết cuối.
        ''' </summary>
        Public Function DanhSachLopTinChi(ByVal ID_he As Integer, ByVal Khoa_hoc As Integer) As DataTable
            ThemCapTietTrong("mtc.Ky_dang_ky=?", mKy_dang_ky)
            Return LichTu0(Connect.Query(SQL_LOP & " WHERE mtc.Ky_dang_ky=? AND (?<=0 OR pv.ID_he=?) AND (?<=0 OR pv.Khoa_hoc=?)" & THU_TU,
                                         mKy_dang_ky, ID_he, ID_he, Khoa_hoc, Khoa_hoc))
        End Function

        Private Shared Function LichTu0(ByVal dt As DataTable) As DataTable
            For Each r As DataRow In dt.Rows
                Dim Xep As Boolean = Not IsDBNull(r("Thu"))
                r("Thu") = If(Xep, CInt(r("Thu")) - 2, -1)
                r("Tu_tiet") = If(Xep, CInt(r("Tu_tiet")) - 1, -1)
                r("Den_tiet") = If(Xep, CInt(r("Den_tiet")), -1)
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>Các cặp tiết của nhóm thực hành thuộc lớp lý thuyết.</summary>
        Public Function DanhSachNhomTinChi(ByVal ID_lop_tc As Integer) As DataTable
            ThemCapTietTrong("ltc.ID_lop_lt=?", ID_lop_tc)
            Return Connect.Query(SQL_LOP & " WHERE ltc.ID_lop_lt=?" & THU_TU, ID_lop_tc)
        End Function

        ''' <summary>Các cặp tiết (như DanhSachLopTinChi theo hệ, khoá) của các lớp tín chỉ có trong cột ID_lop_tc của dt.</summary>
        Public Function DanhSachLopTinChiGanLopHanhChinh(ByVal dt As DataTable) As DataTable
            Dim ds As String = String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r("ID_lop_tc").ToString))
            Return LichTu0(Connect.Query(SQL_LOP & " WHERE FIND_IN_SET(ltc.ID_lop_tc, ?)" & THU_TU, ds))
        End Function

        ''' <summary>Các cặp tiết của kỳ theo lớp tín chỉ (Loai 0), giảng viên (1) hay phòng (2) có mã ID (0 = mọi).</summary>
        Public Function DanhSachSuKien(ByVal Loai As Integer, ByVal ID As Integer) As DataTable
            Dim Cot As String = {"ltc.ID_lop_tc", "tkb.ID_cb", "tkb.ID_phong"}(Loai)
            Return Connect.Query(SQL_LOP & " WHERE mtc.Ky_dang_ky=? AND (?=0 OR " & Cot & "=?)" & THU_TU, mKy_dang_ky, ID, ID)
        End Function

        ''' <summary>
        ''' Thời khoá biểu tuần của lớp tín chỉ (Loai 0), giảng viên (1) hay phòng (2): một dòng mỗi tiết (Tiet 1..),
        ''' cột "Thứ 2".."Chủ nhật" ghi các cặp tiết đã xếp và các sự kiện ngoại khoá.
        ''' </summary>
        Public Function ThoiKhoaBieu(ByVal Loai As Integer, ByVal ID As Integer) As DataTable
            Dim tkb As New DataTable
            tkb.Columns.Add("Tiet", GetType(Integer))
            Dim Thu() As String = {"Thứ 2", "Thứ 3", "Thứ 4", "Thứ 5", "Thứ 6", "Thứ 7", "Chủ nhật"}
            For Each t As String In Thu
                tkb.Columns.Add(t, GetType(String))
            Next
            For i As Integer = 1 To 15
                tkb.Rows.Add(i)
            Next
            Dim Ghi = Sub(Thu_sk As Integer, Tiet As Integer, So_tiet As Integer, Noi_dung As String)
                          For k As Integer = Tiet To Math.Min(Tiet + Math.Max(So_tiet, 1) - 1, 14)
                              Dim o As Object = tkb.Rows(k)(Thu_sk + 1)
                              tkb.Rows(k)(Thu_sk + 1) = If(IsDBNull(o), "", o.ToString & "; ") & Noi_dung
                          Next
                      End Sub
            For Each r As DataRow In DanhSachSuKien(Loai, ID).Rows
                If Not IsDBNull(r("Thu")) AndAlso Not IsDBNull(r("Tu_tiet")) AndAlso CInt(r("Thu")) - 2 <= 6 Then
                    Ghi(CInt(r("Thu")) - 2, CInt(r("Tu_tiet")) - 1, CInt(r("So_tiet")), r("Ten_lop_tc") & " " & r("Ten_phong") & " " & r("Ho_ten"))
                End If
            Next
            For Each r As DataRow In Connect.Query("SELECT Thu, Tiet, So_tiet, Noi_dung FROM PLAN_SuKienNgoaiKhoa_TC WHERE Ky_dang_ky=? AND Loai=? AND (?=0 OR ID_doi_tuong=?)",
                                                   mKy_dang_ky, Loai, ID, ID).Rows
                Ghi(CInt(r("Thu")), CInt(r("Tiet")), CInt(r("So_tiet")), r("Noi_dung").ToString)
            Next
            Return tkb
        End Function
#End Region

#Region "Xếp lịch"
        ''' <summary>
        ''' Kiểm tra cặp tiết idx_sk đặt vào thứ, từ tiết đến tiết (từ 0), phòng, giảng viên với các cặp tiết khác của kỳ có
        ''' ngày học giao nhau: trùng phòng trả về 1, trùng giảng viên trả về 2 (Thong_bao nói lớp trùng), không trùng trả về 0.
        ''' </summary>
        Public Function KiemTraTKB(ByVal idx_sk As Integer, ByVal Ca_hoc As Integer, ByVal Thu As Integer, ByVal Tu_tiet As Integer, ByVal Den_tiet As Integer,
                                   ByVal ID_phong As Integer, ByVal ID_cb As Integer, ByRef Thong_bao As String) As Integer
            Thong_bao = ""
            If Thu < 0 OrElse Tu_tiet < 0 OrElse Den_tiet < Tu_tiet Then Return 0
            Dim dt As DataTable = Connect.Query("SELECT t.ID_phong, t.ID_cb, CONCAT(mtc.Ky_hieu_lop_tc, ' (N', ltc.STT_lop, ')') AS Ten_lop FROM PLAN_ThoiKhoaBieu_TC t" &
                " INNER JOIN PLAN_LopTinChi_TC ltc ON t.ID_lop_tc=ltc.ID_lop_tc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
                " INNER JOIN PLAN_ThoiKhoaBieu_TC s ON s.ID=? INNER JOIN PLAN_LopTinChi_TC ls ON s.ID_lop_tc=ls.ID_lop_tc" &
                " WHERE mtc.Ky_dang_ky=? AND t.ID<>? AND t.Thu=? AND t.Tiet>=0 AND t.Tiet<=? AND t.Tiet+t.So_tiet-1>=?" &
                " AND ltc.Tu_ngay<=ls.Den_ngay AND ltc.Den_ngay>=ls.Tu_ngay AND ((?>0 AND t.ID_phong=?) OR (?>0 AND t.ID_cb=?))",
                idx_sk, mKy_dang_ky, idx_sk, Thu, Den_tiet, Tu_tiet, ID_phong, ID_phong, ID_cb, ID_cb)
            For Each r As DataRow In dt.Rows
                If ID_phong > 0 AndAlso CInt(r("ID_phong")) = ID_phong Then
                    Thong_bao = "Trùng phòng học với lớp " & r("Ten_lop").ToString & " !"
                    Return 1
                End If
            Next
            If dt.Rows.Count > 0 Then
                Thong_bao = "Trùng lịch giảng viên với lớp " & dt.Rows(0)("Ten_lop").ToString & " !"
                Return 2
            End If
            Return 0
        End Function

        ''' <summary>Ghi ca, thứ, từ tiết đến tiết (từ 0; -1 = chưa xếp), phòng, giảng viên của cặp tiết.</summary>
        Public Function UpdateTKB(ByVal idx_sk As Integer, ByVal Ca_hoc As Integer, ByVal Thu As Integer, ByVal Tu_tiet As Integer, ByVal Den_tiet As Integer,
                                  ByVal ID_phong As Integer, ByVal ID_cb As Integer) As Integer
            Dim Xep As Boolean = Thu >= 0 AndAlso Tu_tiet >= 0 AndAlso Den_tiet >= Tu_tiet
            Return Connect.ExecuteSql("UPDATE PLAN_ThoiKhoaBieu_TC SET Ca_hoc=?, Thu=?, Tiet=?, So_tiet=?, ID_phong=?, ID_cb=?, Da_xep_lich=? WHERE ID=?",
                                      Ca_hoc, Thu, Tu_tiet, If(Xep, Den_tiet - Tu_tiet + 1, 0), ID_phong, ID_cb, Xep, idx_sk)
        End Function

        Public Function UpdateTKB_Phong(ByVal idx_sk As Integer, ByVal ID_phong As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_ThoiKhoaBieu_TC SET ID_phong=? WHERE ID=?", ID_phong, idx_sk)
        End Function

        Public Function UpdateTKB_CanBo(ByVal idx_sk As Integer, ByVal ID_cb As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_ThoiKhoaBieu_TC SET ID_cb=? WHERE ID=?", ID_cb, idx_sk)
        End Function

        ''' <summary>Thêm một cặp tiết cho lớp (ngày học lấy theo lớp); trả về idx_sk của nó.</summary>
        Public Function SuKiensTinChi_InsertDB(ByVal sk As ESSSu_kien) As Integer
            sk.ID = Connect.Insert("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, ID_phong, ID_cb, Ca_hoc, Thu, Tiet, So_tiet, Loai_tiet, Da_xep_lich, Tu_ngay, Den_ngay)" &
                " SELECT ?,?,?,?,?,?,?,?,?, Tu_ngay, Den_ngay FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=?", sk.ID_lop_tc, sk.ID_phong, sk.ID_cb, CInt(sk.Ca_hoc),
                CInt(sk.Thu), sk.Tiet, sk.So_tiet, CInt(sk.Loai_tiet), sk.Da_xep_lich, sk.ID_lop_tc)
            Return sk.ID
        End Function

        ''' <summary>Ghi số tiết của cặp tiết; Chua_xep = True khi cặp tiết chưa có đến tiết.</summary>
        Public Function SuKiensTinChi_UpdateDB(ByVal idx_sk As Integer, ByVal So_tiet As Integer, ByVal Chua_xep As Boolean) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_ThoiKhoaBieu_TC SET So_tiet=?, Da_xep_lich=? WHERE ID=?", So_tiet, Not Chua_xep, idx_sk)
        End Function

        Public Function SuKiensTinChi_Remove(ByVal idx_sk As Integer, ByVal ID As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM PLAN_ThoiKhoaBieu_TC WHERE ID=? OR ID=?", idx_sk, ID)
        End Function
#End Region

#Region "Sự kiện ngoại khoá"
        Public Sub dat_sk_nk_lop(ByVal ID_lop_tc As Integer, ByVal Thu As Integer, ByVal Tiet As Integer, ByVal So_tiet As Integer, ByVal Noi_dung As String)
            mdsNgoaiKhoa.Add({0, ID_lop_tc, Thu, Tiet, So_tiet, Noi_dung})
        End Sub

        Public Sub dat_sk_nk_gv(ByVal ID_cb As Integer, ByVal Thu As Integer, ByVal Tiet As Integer, ByVal So_tiet As Integer, ByVal Noi_dung As String)
            mdsNgoaiKhoa.Add({1, ID_cb, Thu, Tiet, So_tiet, Noi_dung})
        End Sub

        Public Sub dat_sk_nk_phong(ByVal ID_phong As Integer, ByVal Thu As Integer, ByVal Tiet As Integer, ByVal So_tiet As Integer, ByVal Noi_dung As String)
            mdsNgoaiKhoa.Add({2, ID_phong, Thu, Tiet, So_tiet, Noi_dung})
        End Sub

        ''' <summary>Ghi các sự kiện ngoại khoá đã đặt vào kỳ.</summary>
        Public Sub SuKienNgoaiKhoa_Save()
            For Each sk As Object() In mdsNgoaiKhoa
                Connect.ExecuteSql("INSERT INTO PLAN_SuKienNgoaiKhoa_TC (Ky_dang_ky, Loai, ID_doi_tuong, Thu, Tiet, So_tiet, Noi_dung) VALUES (?,?,?,?,?,?,?)",
                                   mKy_dang_ky, sk(0), sk(1), sk(2), sk(3), sk(4), sk(5))
            Next
            mdsNgoaiKhoa.Clear()
        End Sub
#End Region
    End Class
End Namespace
