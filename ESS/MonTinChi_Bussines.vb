Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' Các học phần tín chỉ của một kỳ đăng ký (PLAN_MonTinChi_TC), mỗi học phần với phạm vi đăng ký
    ''' (PLAN_PhamViDangKy_TC) và các lớp tín chỉ (PLAN_LopTinChi_TC). Danh sách học phần được nạp theo
    ''' thứ tự ID_mon_tc; idx_mon là vị trí trong danh sách (từ 0).
    ''' </summary>
    Partial Public Class MonTinChi_Bussines
        Private ReadOnly mds As New List(Of ESSMonTinChi)
        Private mKy_dang_ky As Integer = 0
        Private mDot As Integer = 0
        Private mHoc_ky As Integer = 0
        Private mNam_hoc As String = ""
        Private mTu_ngay As Date = Date.Today
        Private mDen_ngay As Date = Date.Today
        Private mKy_phu As Boolean = False

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal Ky_dang_ky As Integer)
            mKy_dang_ky = Ky_dang_ky
            Dim dt As DataTable = Connect.Query("SELECT Dot, Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay, Ky_phu FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=?", Ky_dang_ky)
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                mDot = r("Dot") : mHoc_ky = r("Hoc_ky") : mNam_hoc = r("Nam_hoc").ToString : mKy_phu = CBool(r("Ky_phu"))
                If Not IsDBNull(r("Tu_ngay")) Then mTu_ngay = r("Tu_ngay")
                If Not IsDBNull(r("Den_ngay")) Then mDen_ngay = r("Den_ngay")
            End If
            NapDanhSach()
        End Sub

        Private Sub NapDanhSach()
            Dim dtMon As DataTable = Connect.Query("SELECT mtc.*, mh.Ky_hieu, mh.Ten_mon FROM PLAN_MonTinChi_TC mtc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon" &
                                                   " WHERE mtc.Ky_dang_ky=? ORDER BY mtc.ID_mon_tc", mKy_dang_ky)
            Dim dtLop As DataTable = Connect.Query("SELECT ltc.* FROM PLAN_LopTinChi_TC ltc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
                                                   " WHERE mtc.Ky_dang_ky=? ORDER BY ltc.ID_lop_lt, ltc.STT_lop, ltc.ID_lop_tc", mKy_dang_ky)
            Dim dtPV As DataTable = Connect.Query("SELECT pv.* FROM PLAN_PhamViDangKy_TC pv INNER JOIN PLAN_MonTinChi_TC mtc ON pv.ID_mon_tc=mtc.ID_mon_tc WHERE mtc.Ky_dang_ky=?", mKy_dang_ky)
            For Each r As DataRow In dtMon.Rows
                Dim obj As New ESSMonTinChi With {.ID_mon_tc = r("ID_mon_tc"), .Ky_dang_ky = r("Ky_dang_ky"), .ID_mon = r("ID_mon"),
                    .Ky_hieu = r("Ky_hieu").ToString, .Ten_mon = r("Ten_mon").ToString, .Ky_hieu_lop_tc = r("Ky_hieu_lop_tc").ToString,
                    .So_hoc_trinh = r("So_hoc_trinh"), .He_so = r("He_so"), .So_tien = r("So_tien"), .Ly_thuyet = r("Ly_thuyet"),
                    .Thuc_hanh = r("Thuc_hanh"), .Bai_tap = r("Bai_tap"), .Bai_tap_lon = r("Bai_tap_lon"), .Locked = CBool(r("Locked"))}
                For Each p As DataRow In dtPV.Select("ID_mon_tc=" & obj.ID_mon_tc)
                    obj.dsPhamViDangKy.Add(New ESSPhamViDangKy With {.ID_mon_tc = obj.ID_mon_tc, .ID_he = p("ID_he"), .ID_khoa = p("ID_khoa"),
                        .ID_nganh = p("ID_nganh"), .ID_chuyen_nganh = p("ID_chuyen_nganh"), .Khoa_hoc = p("Khoa_hoc")})
                Next
                For Each l As DataRow In dtLop.Select("ID_mon_tc=" & obj.ID_mon_tc, "ID_lop_lt, STT_lop, ID_lop_tc")
                    obj.dsLopTinChi.Add(New ESSLopTinChi With {.ID_lop_tc = l("ID_lop_tc"), .ID_mon_tc = obj.ID_mon_tc, .ID_lop_lt = l("ID_lop_lt"),
                        .STT_lop = l("STT_lop"), .So_sv_min = l("So_sv_min"), .So_sv_max = l("So_sv_max"),
                        .Tu_ngay = If(IsDBNull(l("Tu_ngay")), mTu_ngay, l("Tu_ngay")), .Den_ngay = If(IsDBNull(l("Den_ngay")), mDen_ngay, l("Den_ngay")),
                        .Ca_hoc = l("Ca_hoc"), .So_tiet_tuan = l("So_tiet_tuan"), .Nhom_dang_ky = l("Nhom_dang_ky").ToString,
                        .ID_phong = l("ID_phong"), .ID_cb = l("ID_cb")})
                Next
                mds.Add(obj)
            Next
        End Sub
#End Region

#Region "Property"
        Public ReadOnly Property Ky_dang_ky As Integer
            Get
                Return mKy_dang_ky
            End Get
        End Property

        Public ReadOnly Property Dot As Integer
            Get
                Return mDot
            End Get
        End Property

        Public ReadOnly Property Hoc_ky As Integer
            Get
                Return mHoc_ky
            End Get
        End Property

        Public ReadOnly Property Nam_hoc As String
            Get
                Return mNam_hoc
            End Get
        End Property

        Public ReadOnly Property Tu_ngay As Date
            Get
                Return mTu_ngay
            End Get
        End Property

        Public ReadOnly Property Den_ngay As Date
            Get
                Return mDen_ngay
            End Get
        End Property

        ''' <summary>True khi đợt là kỳ phụ.</summary>
        Public ReadOnly Property Ky_phu As Boolean
            Get
                Return mKy_phu
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mds.Count
            End Get
        End Property

        Public Function ESSMonTinChi(ByVal idx As Integer) As Global.ESS.Objects.ESSMonTinChi
            Return mds(idx)
        End Function

        Public Function get_ESSMonTinChi(ByVal idx As Integer) As Global.ESS.Objects.ESSMonTinChi
            Return mds(idx)
        End Function

        Public Sub Add(ByVal obj As Global.ESS.Objects.ESSMonTinChi)
            mds.Add(obj)
        End Sub

        Public Sub Remove(ByVal idx As Integer)
            mds.RemoveAt(idx)
        End Sub
#End Region

#Region "Danh sách"
        ''' <summary>
        ''' Các học phần của kỳ, một dòng cho mỗi phạm vi đăng ký: idx_mon, ID_mon_tc, ID_mon, Ky_hieu, Ten_mon,
        ''' Ky_hieu_lop_tc, So_hoc_trinh, He_so, So_lop_tc (số lớp lý thuyết), So_tiet, Ly_thuyet, Thuc_hanh, Bai_tap,
        ''' Bai_tap_lon, Locked, Chon và ID_he, ID_khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc của phạm vi.
        ''' </summary>
        Public Function DanhSachMonTinChi() As DataTable
            Dim dt As DataTable = Connect.Query("SELECT mtc.ID_mon_tc, mtc.ID_mon, mh.Ky_hieu, mh.Ten_mon, mtc.Ky_hieu_lop_tc, mtc.So_hoc_trinh, mtc.He_so," &
                " (SELECT COUNT(*) FROM PLAN_LopTinChi_TC l WHERE l.ID_mon_tc=mtc.ID_mon_tc AND l.ID_lop_lt=0) AS So_lop_tc," &
                " mtc.Ly_thuyet + mtc.Thuc_hanh + mtc.Bai_tap + mtc.Bai_tap_lon AS So_tiet, mtc.Ly_thuyet, mtc.Thuc_hanh, mtc.Bai_tap, mtc.Bai_tap_lon, mtc.Locked," &
                " IFNULL(pv.ID_he,0) AS ID_he, IFNULL(pv.ID_khoa,0) AS ID_khoa, IFNULL(pv.ID_nganh,0) AS ID_nganh," &
                " IFNULL(pv.ID_chuyen_nganh,0) AS ID_chuyen_nganh, IFNULL(pv.Khoa_hoc,0) AS Khoa_hoc" &
                " FROM PLAN_MonTinChi_TC mtc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon LEFT JOIN PLAN_PhamViDangKy_TC pv ON pv.ID_mon_tc=mtc.ID_mon_tc" &
                " WHERE mtc.Ky_dang_ky=? ORDER BY mh.Ten_mon, mtc.ID_mon_tc", mKy_dang_ky)
            dt.Columns.Add("Chon", GetType(Boolean)).DefaultValue = False
            dt.Columns.Add("idx_mon", GetType(Integer))
            For Each r As DataRow In dt.Rows
                r("Chon") = False
                r("idx_mon") = Tim_idx_mon(r("ID_mon_tc"))
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        Private Function Tim_idx_mon(ByVal ID_mon_tc As Integer) As Integer
            Return mds.FindIndex(Function(m) m.ID_mon_tc = ID_mon_tc)
        End Function

        ''' <summary>
        ''' Các học phần trong chương trình đào tạo của phạm vi chọn (0 = mọi), để tạo học phần tín chỉ: khối kiến thức
        ''' (Kien_thuc &gt; 0), kỳ thứ (Ky_thu &gt; 0), chỉ bắt buộc (Bat_buoc = 1) hoặc chỉ tự chọn (Tu_chon = 1). Các cột
        ''' So_lop, So_top, Cap_tiet_LT, Cap_tiet_TH, So_sv_min, So_sv_max, So_tiet_tuan, Ky_hieu_lop là giá trị đầu để nhập.
        ''' </summary>
        Public Function HienThi_ESSDanhSachMonTinChi(ByVal Kien_thuc As Integer, ByVal Ky_thu As Integer, ByVal Bat_buoc As Integer, ByVal Tu_chon As Integer,
                                                     ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal ID_nganh As Integer, ByVal ID_chuyen_nganh As Integer,
                                                     ByVal Khoa_hoc As Integer) As DataTable
            Dim dt As DataTable = Connect.Query("SELECT mh.ID_mon, mh.Ky_hieu, mh.Ten_mon, ct.So_hoc_trinh, MAX(ct.So_hoc_trinh) AS He_so, MAX(ct.Tu_chon) AS Tu_chon," &
                " MAX(ct.Ly_thuyet) AS Ly_thuyet, MAX(ct.Thuc_hanh) AS Thuc_hanh, MAX(ct.Bai_tap) AS Bai_tap, MAX(ct.Bai_tap_lon) AS Bai_tap_lon," &
                " MAX(ct.Ly_thuyet + ct.Thuc_hanh + ct.Bai_tap + ct.Bai_tap_lon) AS So_tiet, MAX(IFNULL(kt.Ten_kien_thuc,'')) AS Ten_kien_thuc" &
                " FROM PLAN_ChuongTrinhDaoTaoChiTiet ct INNER JOIN PLAN_ChuongTrinhDaoTao dt ON ct.ID_dt=dt.ID_dt INNER JOIN MARK_MonHoc mh ON ct.ID_mon=mh.ID_mon" &
                " LEFT JOIN STU_ChuyenNganh cn ON dt.ID_chuyen_nganh=cn.ID_chuyen_nganh LEFT JOIN PLAN_ChuongTrinhDaoTaoKienThuc kt ON ct.ID_kien_thuc=kt.ID_kien_thuc" &
                " WHERE (?<=0 OR ct.ID_kien_thuc=?) AND (?<=0 OR ct.Ky_thu=?) AND (?<>1 OR ct.Tu_chon=0) AND (?<>1 OR ct.Tu_chon=1)" &
                " AND (?<=0 OR dt.ID_he=?) AND (?<=0 OR dt.ID_khoa=?) AND (?<=0 OR cn.ID_nganh=?) AND (?<=0 OR dt.ID_chuyen_nganh=?) AND (?<=0 OR dt.Khoa_hoc=?)" &
                " GROUP BY mh.ID_mon, mh.Ky_hieu, mh.Ten_mon, ct.So_hoc_trinh ORDER BY mh.Ten_mon",
                Kien_thuc, Kien_thuc, Ky_thu, Ky_thu, Bat_buoc, Tu_chon, ID_he, ID_he, ID_khoa, ID_khoa, ID_nganh, ID_nganh,
                ID_chuyen_nganh, ID_chuyen_nganh, Khoa_hoc, Khoa_hoc)
            Dim ts As New ThamSoHeThong_Bussines
            Dim Min As Integer = Val(ts.Doc_tham_so("So_sv_min")), Max As Integer = Val(ts.Doc_tham_so("So_sv_max"))
            dt.Columns.Add("Chon", GetType(Integer)).DefaultValue = 0
            For Each c As String In {"So_sv", "So_lop", "So_top", "Cap_tiet_LT", "Cap_tiet_TH", "So_sv_min", "So_sv_max", "So_tiet_tuan"}
                dt.Columns.Add(c, GetType(Integer)).DefaultValue = 0
            Next
            dt.Columns.Add("Ky_hieu_lop", GetType(String))
            For Each r As DataRow In dt.Rows
                r("Chon") = 0 : r("So_sv") = 0 : r("So_lop") = 1 : r("So_top") = 0 : r("Cap_tiet_LT") = 1 : r("Cap_tiet_TH") = 0
                r("So_sv_min") = Min : r("So_sv_max") = Max : r("So_tiet_tuan") = CInt(r("So_hoc_trinh")) : r("Ky_hieu_lop") = r("Ky_hieu")
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>
        ''' Lớp tín chỉ của các học phần trong kỳ thuộc bộ môn (0 = mọi) để phân giảng viên: idx_mon, idx_lop là vị trí
        ''' trong danh sách học phần và trong danh sách lớp của học phần; ID_cb, Ho_ten, Ten_mon, So_hoc_trinh, Ten_lop_tc, Ca_hoc.
        ''' </summary>
        Public Function DanhSachPhanGiaoVien(ByVal ID_bm As Integer) As DataTable
            Dim dtBm As DataTable = Connect.Query("SELECT mh.ID_mon, IFNULL(mh.ID_bm,0) AS ID_bm FROM MARK_MonHoc mh")
            Dim dtCb As DataTable = Connect.Query("SELECT ID_cb, Ho_ten FROM PLAN_GiaoVien")
            Dim dt As New DataTable
            For Each c As String In {"idx_mon", "idx_lop", "ID_cb"}
                dt.Columns.Add(c, GetType(Integer))
            Next
            For Each c As String In {"Ho_ten", "Ten_mon", "So_hoc_trinh", "Ten_lop_tc", "Ca_hoc"}
                dt.Columns.Add(c, GetType(String))
            Next
            For i As Integer = 0 To mds.Count - 1
                Dim m As ESSMonTinChi = mds(i)
                Dim bm() As DataRow = dtBm.Select("ID_mon=" & m.ID_mon)
                If ID_bm > 0 AndAlso (bm.Length = 0 OrElse CInt(bm(0)("ID_bm")) <> ID_bm) Then Continue For
                For j As Integer = 0 To m.dsLopTinChi.Count - 1
                    Dim l As ESSLopTinChi = m.dsLopTinChi.ESSLopTinChi(j)
                    Dim cb() As DataRow = dtCb.Select("ID_cb=" & l.ID_cb)
                    dt.Rows.Add(i, j, l.ID_cb, If(cb.Length > 0, cb(0)("Ho_ten").ToString, ""), m.Ten_mon, m.So_hoc_trinh,
                                Ten_lop_tc(m, l), If(l.Ca_hoc >= 0, l.Ca_hoc.ToString, ""))
                Next
            Next
            Return dt
        End Function

        ''' <summary>Tên lớp tín chỉ: ký hiệu lớp (Nxx) hoặc ký hiệu lớp (Nxx.THyy) với nhóm thực hành.</summary>
        Private Function Ten_lop_tc(ByVal m As ESSMonTinChi, ByVal l As ESSLopTinChi) As String
            If l.ID_lop_lt = 0 Then Return m.Ky_hieu_lop_tc & " (N" & l.STT_lop.ToString("00") & ")"
            For j As Integer = 0 To m.dsLopTinChi.Count - 1
                If m.dsLopTinChi.ESSLopTinChi(j).ID_lop_tc = l.ID_lop_lt Then
                    Return m.Ky_hieu_lop_tc & " (N" & m.dsLopTinChi.ESSLopTinChi(j).STT_lop.ToString("00") & ".TH" & l.STT_lop.ToString("00") & ")"
                End If
            Next
            Return m.Ky_hieu_lop_tc & " (TH" & l.STT_lop.ToString("00") & ")"
        End Function

        ''' <summary>
        ''' Số tiết mỗi tuần của kỳ ở từng phòng học trong ca học: ID_phong, Ten_phong và một cột "T&lt;tuần&gt;" cho mỗi tuần
        ''' (tuần tính từ chủ nhật, như các cột tuần trên lưới).
        ''' </summary>
        Public Function ThongKePhanPhongHoc(ByVal Ca_hoc As Integer) As DataTable
            Dim dt As DataTable = Connect.Query("SELECT ID_phong, IFNULL(Ten_phong, CONCAT(So_phong, '-', Ten_nha)) AS Ten_phong FROM PLAN_PhongHoc ORDER BY So_phong, ID_phong")
            Dim dtSk As DataTable = Connect.Query("SELECT tkb.ID_phong, tkb.Thu, tkb.So_tiet, ltc.Tu_ngay, ltc.Den_ngay FROM PLAN_ThoiKhoaBieu_TC tkb" &
                " INNER JOIN PLAN_LopTinChi_TC ltc ON tkb.ID_lop_tc=ltc.ID_lop_tc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc" &
                " WHERE mtc.Ky_dang_ky=? AND tkb.Ca_hoc=? AND tkb.ID_phong>0 AND tkb.Thu>=0", mKy_dang_ky, Ca_hoc)
            Dim d As Date = mTu_ngay.Date
            While d <= mDen_ngay.Date
                Dim Cot As String = "T" & DatePart(DateInterval.WeekOfYear, d, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                Dim Thu_hai As Date = d.AddDays(-((CInt(d.DayOfWeek) + 6) Mod 7))
                If Not dt.Columns.Contains(Cot) Then dt.Columns.Add(Cot, GetType(Integer))
                For Each r As DataRow In dt.Rows
                    Dim Tong As Integer = 0
                    For Each s As DataRow In dtSk.Select("ID_phong=" & r("ID_phong"))
                        Dim Ngay As Date = Thu_hai.AddDays(CInt(s("Thu")))
                        If Ngay >= d AndAlso Ngay <= mDen_ngay.Date AndAlso Ngay >= CDate(s("Tu_ngay")).Date AndAlso Ngay <= CDate(s("Den_ngay")).Date Then Tong += CInt(s("So_tiet"))
                    Next
                    r(Cot) = Tong
                Next
                d = Thu_hai.AddDays(7)
            End While
            Return dt
        End Function
#End Region

#Region "Kiểm tra"
        ''' <summary>True khi học phần (môn, số tín chỉ) đã được tạo trong kỳ.</summary>
        Public Function KiemTra_MonTinChi(ByVal Ky_dang_ky As Integer, ByVal ID_mon As Integer, ByVal So_hoc_trinh As Double) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND ID_mon=? AND So_hoc_trinh=?", Ky_dang_ky, ID_mon, So_hoc_trinh)) > 0
        End Function

        ''' <summary>True khi ký hiệu lớp tín chỉ đã được đặt cho một học phần của kỳ.</summary>
        Public Function KiemTra_MonTinChi_Ten(ByVal Ky_dang_ky As Integer, ByVal Ky_hieu_lop_tc As String) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND Ky_hieu_lop_tc=?", Ky_dang_ky, Ky_hieu_lop_tc)) > 0
        End Function

        ''' <summary>True khi ký hiệu lớp tín chỉ đã được đặt cho một học phần khác của kỳ.</summary>
        Public Function KiemTra_MonTinChi_TenUpdate(ByVal ID_mon_tc As Integer, ByVal Ky_dang_ky As Integer, ByVal Ky_hieu_lop_tc As String) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND Ky_hieu_lop_tc=? AND ID_mon_tc<>?", Ky_dang_ky, Ky_hieu_lop_tc, ID_mon_tc)) > 0
        End Function

        ''' <summary>Vị trí học phần (ký hiệu môn, ký hiệu lớp, số tín chỉ) trong danh sách; -1 khi chưa có.</summary>
        Public Function Tim_idx(ByVal Ky_hieu As String, ByVal Ky_hieu_lop_tc As String, ByVal So_hoc_trinh As Integer) As Integer
            Return mds.FindIndex(Function(m) String.Equals(m.Ky_hieu, Ky_hieu, StringComparison.OrdinalIgnoreCase) AndAlso
                                     String.Equals(m.Ky_hieu_lop_tc, Ky_hieu_lop_tc, StringComparison.OrdinalIgnoreCase) AndAlso CInt(m.So_hoc_trinh) = So_hoc_trinh)
        End Function

        ''' <summary>Vị trí lớp (số thứ tự, lớp lý thuyết cha; 0 = lớp lý thuyết) trong các lớp của học phần idx_mon; -1 khi chưa có.</summary>
        Public Function Tim_lop_tc_idx(ByVal idx_mon As Integer, ByVal STT_lop As Integer, Optional ByVal ID_lop_lt As Integer = 0) As Integer
            Dim ds As ESSLopTinChis = mds(idx_mon).dsLopTinChi
            For j As Integer = 0 To ds.Count - 1
                If ds.ESSLopTinChi(j).STT_lop = STT_lop AndAlso ds.ESSLopTinChi(j).ID_lop_lt = ID_lop_lt Then Return j
            Next
            Return -1
        End Function

        ''' <summary>Vị trí nhóm thực hành số STT_lop của lớp lý thuyết ID_lop_lt; -1 khi chưa có.</summary>
        Public Function Tim_lop_th_tc_idx(ByVal idx_mon As Integer, ByVal STT_lop As Integer, ByVal ID_lop_lt As Integer) As Integer
            Return Tim_lop_tc_idx(idx_mon, STT_lop, ID_lop_lt)
        End Function
#End Region

#Region "Cập nhật"
        Public Function ThemMoi_ESSMonTinChi(ByVal obj As Global.ESS.Objects.ESSMonTinChi) As Integer
            obj.ID_mon_tc = Connect.Insert("INSERT INTO PLAN_MonTinChi_TC (Ky_dang_ky, ID_mon, Ky_hieu_lop_tc, So_hoc_trinh, He_so, So_tien, Ly_thuyet, Thuc_hanh, Bai_tap, Bai_tap_lon)" &
                " VALUES (?,?,?,?,?,?,?,?,?,?)", obj.Ky_dang_ky, obj.ID_mon, obj.Ky_hieu_lop_tc, obj.So_hoc_trinh, obj.He_so, obj.So_tien,
                obj.Ly_thuyet, obj.Thuc_hanh, obj.Bai_tap, obj.Bai_tap_lon)
            Return obj.ID_mon_tc
        End Function

        ''' <summary>Ghi ký hiệu lớp tín chỉ và hệ số (TCHP) của học phần.</summary>
        Public Function CapNhat_ESSMonTinChi(ByVal obj As Global.ESS.Objects.ESSMonTinChi, ByVal ID_mon_tc As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE PLAN_MonTinChi_TC SET Ky_hieu_lop_tc=?, He_so=? WHERE ID_mon_tc=?", obj.Ky_hieu_lop_tc, obj.He_so, ID_mon_tc)
        End Function

        ''' <summary>Xoá học phần cùng các lớp còn lại của nó và thời khoá biểu của chúng.</summary>
        Public Function Xoa_ESSMonTinChi(ByVal ID_mon_tc As Integer) As Integer
            Connect.ExecuteSql("DELETE FROM PLAN_ThoiKhoaBieu_TC WHERE ID_lop_tc IN (SELECT ID_lop_tc FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?)", ID_mon_tc)
            Connect.ExecuteSql("DELETE FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", ID_mon_tc)
            Return Connect.ExecuteSql("DELETE FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", ID_mon_tc)
        End Function

        Public Function KhoaMo_MonTinChi(ByVal Locked As Boolean, ByVal ID_mon_tc As Integer) As Integer
            Connect.ExecuteSql("UPDATE PLAN_LopTinChi_TC SET Locked=? WHERE ID_mon_tc=?", Locked, ID_mon_tc)
            Return Connect.ExecuteSql("UPDATE PLAN_MonTinChi_TC SET Locked=? WHERE ID_mon_tc=?", Locked, ID_mon_tc)
        End Function

        Public Function ThemMoi_ESSPhamViDangKy(ByVal obj As ESSPhamViDangKy) As Integer
            Return Connect.Insert("INSERT INTO PLAN_PhamViDangKy_TC (ID_mon_tc, ID_he, ID_khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc) VALUES (?,?,?,?,?,?)",
                                  obj.ID_mon_tc, obj.ID_he, obj.ID_khoa, obj.ID_nganh, obj.ID_chuyen_nganh, obj.Khoa_hoc)
        End Function

        ''' <summary>Thay phạm vi đăng ký của học phần bằng phạm vi obj.</summary>
        Public Function CapNhat_ESSPhamViDangKy(ByVal obj As ESSPhamViDangKy, ByVal ID_mon_tc As Integer) As Integer
            Xoa_ESSPhamViDangKy(ID_mon_tc)
            obj.ID_mon_tc = ID_mon_tc
            Return ThemMoi_ESSPhamViDangKy(obj)
        End Function

        Public Function Xoa_ESSPhamViDangKy(ByVal ID_mon_tc As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=?", ID_mon_tc)
        End Function

        Public Function ThemMoi_ESSLopTinChi(ByVal obj As ESSLopTinChi) As Integer
            obj.ID_lop_tc = Connect.Insert("INSERT INTO PLAN_LopTinChi_TC (ID_mon_tc, ID_lop_lt, STT_lop, So_sv_min, So_sv_max, Tu_ngay, Den_ngay, Ca_hoc, So_tiet_tuan, Nhom_dang_ky, ID_phong, ID_cb)" &
                " VALUES (?,?,?,?,?,?,?,?,?,?,?,?)", obj.ID_mon_tc, obj.ID_lop_lt, obj.STT_lop, obj.So_sv_min, obj.So_sv_max, obj.Tu_ngay, obj.Den_ngay,
                obj.Ca_hoc, obj.So_tiet_tuan, If(obj.Nhom_dang_ky, ""), obj.ID_phong, obj.ID_cb)
            Return obj.ID_lop_tc
        End Function

        ''' <summary>Ghi giảng viên của lớp (phân giảng viên), lên cả các cặp tiết của lớp.</summary>
        Public Function CapNhat_ESSLopTinChi(ByVal obj As ESSLopTinChi, ByVal ID_lop_tc As Integer) As Integer
            Connect.ExecuteSql("UPDATE PLAN_ThoiKhoaBieu_TC SET ID_cb=? WHERE ID_lop_tc=?", obj.ID_cb, ID_lop_tc)
            Return Connect.ExecuteSql("UPDATE PLAN_LopTinChi_TC SET ID_cb=? WHERE ID_lop_tc=?", obj.ID_cb, ID_lop_tc)
        End Function

        ''' <summary>Ghi các giá trị sửa trên lưới lớp (không đổi lớp cha ID_lop_lt); ngày học lên cả các cặp tiết của lớp.</summary>
        Public Function CapNhat_ESSLopTinChiEdit(ByVal obj As ESSLopTinChi, ByVal ID_lop_tc As Integer) As Integer
            Connect.ExecuteSql("UPDATE PLAN_ThoiKhoaBieu_TC SET Tu_ngay=?, Den_ngay=? WHERE ID_lop_tc=?", obj.Tu_ngay, obj.Den_ngay, ID_lop_tc)
            Return Connect.ExecuteSql("UPDATE PLAN_LopTinChi_TC SET STT_lop=?, So_sv_min=?, So_sv_max=?, Tu_ngay=?, Den_ngay=?, ID_phong=?, ID_cb=?, Ca_hoc=?, So_tiet_tuan=?" &
                " WHERE ID_lop_tc=?", obj.STT_lop, obj.So_sv_min, obj.So_sv_max, obj.Tu_ngay, obj.Den_ngay, obj.ID_phong, obj.ID_cb, obj.Ca_hoc, obj.So_tiet_tuan, ID_lop_tc)
        End Function

        ''' <summary>Xoá lớp tín chỉ cùng các nhóm thực hành của nó và các cặp tiết của chúng.</summary>
        Public Function Xoa_ESSLopTinChi(ByVal ID_lop_tc As Integer) As Integer
            Connect.ExecuteSql("DELETE FROM PLAN_ThoiKhoaBieu_TC WHERE ID_lop_tc IN (SELECT ID_lop_tc FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=? OR ID_lop_lt=?)", ID_lop_tc, ID_lop_tc)
            Return Connect.ExecuteSql("DELETE FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=? OR ID_lop_lt=?", ID_lop_tc, ID_lop_tc)
        End Function
#End Region

#Region "Phạm vi đăng ký theo lớp hành chính"
        Private Const SQL_LOP_TC As String = "SELECT 0 AS Chon, ltc.ID_lop_tc, mtc.ID_mon_tc, mtc.Ky_hieu_lop_tc, mh.Ky_hieu, mh.Ten_mon, mtc.So_hoc_trinh," &
            " ltc.STT_lop, ltc.ID_lop_lt, IFNULL(pv.ID_he,0) AS ID_he, IFNULL(pv.Khoa_hoc,0) AS Khoa_hoc, IFNULL(pv.ID_khoa,0) AS ID_khoa," &
            " IFNULL(pv.ID_nganh,0) AS ID_nganh, IFNULL(pv.ID_chuyen_nganh,0) AS ID_chuyen_nganh" &
            " FROM PLAN_LopTinChi_TC ltc INNER JOIN PLAN_MonTinChi_TC mtc ON ltc.ID_mon_tc=mtc.ID_mon_tc INNER JOIN MARK_MonHoc mh ON mtc.ID_mon=mh.ID_mon" &
            " LEFT JOIN PLAN_PhamViDangKy_TC pv ON pv.ID_mon_tc=mtc.ID_mon_tc"

        ''' <summary>Lớp tín chỉ của kỳ mà chương trình đào tạo ID_dt (0 = mọi) có học phần, để phân cho lớp hành chính.</summary>
        Public Function HienThi_ESStkbPhamViDangKyLopPhanBo_DanhSach(ByVal Ky_dang_ky As Integer, ByVal ID_dt As Integer) As DataTable
            Return Connect.Query(SQL_LOP_TC & " WHERE mtc.Ky_dang_ky=? AND (?=0 OR mtc.ID_mon IN (SELECT ID_mon FROM PLAN_ChuongTrinhDaoTaoChiTiet WHERE ID_dt=?))" &
                " ORDER BY mh.Ten_mon, ltc.ID_lop_lt, ltc.STT_lop", Ky_dang_ky, ID_dt, ID_dt)
        End Function

        ''' <summary>Lớp tín chỉ của kỳ đã phân cho lớp hành chính ID_lop.</summary>
        Public Function HienThi_ESStkbPhamViDangKyLopChon_DanhSach(ByVal Ky_dang_ky As Integer, ByVal ID_lop As Integer) As DataTable
            Return Connect.Query(SQL_LOP_TC.Replace("SELECT 0 AS Chon,", "SELECT 0 AS Chon, pl.ID_lop,") &
                " INNER JOIN PLAN_PhamViDangKyLop_TC pl ON pl.ID_lop_tc=ltc.ID_lop_tc WHERE mtc.Ky_dang_ky=? AND pl.ID_lop=? ORDER BY mh.Ten_mon, ltc.STT_lop", Ky_dang_ky, ID_lop)
        End Function

        Public Function CheckExist_tkbPhamViDangKyLop(ByVal ID_lop_tc As Integer, ByVal ID_lop As Integer) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_PhamViDangKyLop_TC WHERE ID_lop_tc=? AND ID_lop=?", ID_lop_tc, ID_lop)) > 0
        End Function

        Public Function ThemMoi_ESStkbPhamViDangKyLop(ByVal ID_lop_tc As Integer, ByVal ID_lop As Integer) As Integer
            Return Connect.ExecuteSql("INSERT INTO PLAN_PhamViDangKyLop_TC (ID_lop_tc, ID_lop) VALUES (?,?)", ID_lop_tc, ID_lop)
        End Function

        Public Function Xoa_ESStkbPhamViDangKyLop(ByVal ID_lop_tc As Integer, ByVal ID_lop As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM PLAN_PhamViDangKyLop_TC WHERE ID_lop_tc=? AND ID_lop=?", ID_lop_tc, ID_lop)
        End Function
#End Region
    End Class
End Namespace
