Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>
    ''' Exams of a registration period (MARK_ToChucThi_TC), their rooms (MARK_PhongThi_TC) and the
    ''' students sitting them (MARK_ToChucThiChiTiet_TC): candidate numbers, envelopes (Tui_so),
    ''' code numbers (So_phach), re-mark and deferral flags.
    ''' </summary>
    Public Class TochucThi_Bussines
        Inherits DanhMuc_Bussines

        Private mID_thi As Integer = 0
        Private ReadOnly arrToChucThi As New List(Of ESSTochucThi)

        ''' <summary>Student columns of an exam list; ct = the exam row of the student.</summary>
        Private Const SV_COT As String =
            "ct.ID_ds_thi, ct.ID_thi, ct.ID_sv, sv.Ma_sv, sv.Ho_ten, sv.Ngay_sinh, l.Ten_lop, l.ID_khoa, k.Ten_khoa," &
            " ct.ID_phong_thi, COALESCE(pt.Ten_phong,'') AS Ten_phong, ct.So_bao_danh, ct.Tui_so, ct.So_phach," &
            " ct.Phuc_khao, ct.Hoan_thi, ct.Ghi_chu_thi"
        Private Const SV_JOIN As String =
            " INNER JOIN STU_HoSoSinhVien sv ON sv.ID_sv = ct.ID_sv" &
            " LEFT JOIN STU_Lop l ON l.ID_lop = (SELECT MIN(d.ID_lop) FROM STU_DanhSach d WHERE d.ID_sv = ct.ID_sv)" &
            " LEFT JOIN STU_Khoa k ON k.ID_khoa = l.ID_khoa" &
            " LEFT JOIN MARK_PhongThi_TC pt ON pt.ID_phong_thi = ct.ID_phong_thi"
        Private Const THI_COT As String =
            "t.ID_thi, t.Ky_dang_ky, t.Hoc_ky, t.Nam_hoc, t.ID_mon, m.Ky_hieu, m.Ten_mon, t.Lan_thi, t.Dot_thi," &
            " t.Ngay_thi, t.Gio_thi, t.Buoi, t.CaThi, t.Locked, COALESCE(t.ID_he,0) AS ID_he, COALESCE(h.Ten_he,'') AS Ten_he," &
            " COALESCE(t.ID_khoa,0) AS ID_khoa, COALESCE(k.Ten_khoa,'') AS Ten_khoa"
        Private Const THI_JOIN As String =
            " INNER JOIN MARK_MonHoc m ON m.ID_mon = t.ID_mon" &
            " LEFT JOIN STU_He h ON h.ID_he = t.ID_he" &
            " LEFT JOIN STU_Khoa k ON k.ID_khoa = t.ID_khoa"

#Region "Constructor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal ID_thi As Integer)
            Me.New(ID_thi, True)
        End Sub

        ''' <summary>Loads the exam ID_thi, with its re-mark requests when DocPhucKhao is set.</summary>
        Public Sub New(ByVal ID_thi As Integer, ByVal DocPhucKhao As Boolean)
            mID_thi = ID_thi
            Dim dt As DataTable = Connect.Query("SELECT * FROM MARK_ToChucThi_TC WHERE ID_thi = ?", ID_thi)
            For Each r As DataRow In dt.Rows
                Dim obj As New ESSTochucThi With {.ID_thi = r("ID_thi"), .ID_mon = r("ID_mon"), .Hoc_ky = r("Hoc_ky"),
                                                 .Nam_hoc = r("Nam_hoc").ToString, .Lan_thi = r("Lan_thi"), .Dot_thi = r("Dot_thi")}
                If DocPhucKhao Then
                    For Each p As DataRow In Connect.Query("SELECT * FROM MARK_PhucKhao_TC WHERE ID_thi = ?", ID_thi).Rows
                        obj.dsPhucKhao.Add(New ESSPhucKhao With {.ID_phuc_khao = p("ID_phuc_khao"), .ID_ds_thi = p("ID_ds_thi"), .ID_sv = p("ID_sv"),
                                                                 .Diem1 = p("Diem1"), .Diem2 = p("Diem2"), .Ghi_chu = p("Ghi_chu").ToString})
                    Next
                End If
                arrToChucThi.Add(obj)
            Next
        End Sub
#End Region

#Region "Properties"
        Public ReadOnly Property Count As Integer
            Get
                Return arrToChucThi.Count
            End Get
        End Property

        Public Function get_ToChucThi(ByVal idx As Integer) As ESSTochucThi
            Return arrToChucThi(idx)
        End Function
#End Region

#Region "Exams"
        ''' <summary>The exam this object was made for.</summary>
        Public Function DanhSachMonToChucThi() As DataTable
            Return Connect.Query("SELECT " & THI_COT & " FROM MARK_ToChucThi_TC t" & THI_JOIN & " WHERE t.ID_thi = ?", mID_thi)
        End Function

        ''' <summary>Exams of a term, narrowed to a programme and a period when they are above 0.</summary>
        Public Function DanhSachMonToChucThi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Ky_dang_ky As Integer) As DataTable
            Return Connect.Query("SELECT " & THI_COT & " FROM MARK_ToChucThi_TC t" & THI_JOIN &
                                 " WHERE t.Hoc_ky = ? AND t.Nam_hoc = ? AND (? <= 0 OR t.ID_he = ?) AND (? <= 0 OR t.Ky_dang_ky = ?)" &
                                 " ORDER BY m.Ten_mon, t.Lan_thi, t.Dot_thi", Hoc_ky, Nam_hoc, ID_he, ID_he, Ky_dang_ky, Ky_dang_ky)
        End Function

        ''' <summary>Terms with exams: value "Hoc_ky|Nam_hoc" and caption, latest first.</summary>
        Public Function DanhSachHocKy() As DataTable
            Return Connect.Query("SELECT DISTINCT CONCAT(Hoc_ky, '|', Nam_hoc) AS Ky_nam, CONCAT('Học kỳ ', Hoc_ky, ' - ', Nam_hoc) AS Ten_ky, Hoc_ky, Nam_hoc" &
                                 " FROM MARK_ToChucThi_TC ORDER BY Nam_hoc DESC, Hoc_ky DESC")
        End Function

        ''' <summary>Registration periods of the term holding exams (of the programme when ID_he is above 0).</summary>
        Public Function DanhSachKyDangKy(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer) As DataTable
            Return Connect.Query("SELECT DISTINCT t.Ky_dang_ky, h.Dot AS Ten_dot_dk, h.Ky_phu FROM MARK_ToChucThi_TC t INNER JOIN PLAN_HocKyDangKy_TC h ON h.Ky_dang_ky = t.Ky_dang_ky" &
                                 " WHERE t.Hoc_ky = ? AND t.Nam_hoc = ? AND (? <= 0 OR t.ID_he = ?) ORDER BY h.Dot", Hoc_ky, Nam_hoc, ID_he, ID_he)
        End Function

        Public Function SoSinhVien_ToChucThi(ByVal ID_thi As Integer) As Integer
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ?", ID_thi))
        End Function

        ''' <summary>
        ''' One row per exam and envelope (Tui_so 0: students not yet packed) for the envelope tree.
        ''' Without Tat_ca only the exams of the faculty ID_khoa are taken (when it is above 0).
        ''' </summary>
        Public Function DanhSachMonToChucThi_TheoTui_All(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_Bomon As Integer,
                                                         ByVal ID_khoa As Integer, ByVal Tat_ca As Boolean, ByVal Ky_dang_ky As Integer) As DataTable
            Return Connect.Query("SELECT DISTINCT " & THI_COT & ", COALESCE(ct.Tui_so,0) AS Tui_so FROM MARK_ToChucThi_TC t" & THI_JOIN &
                                 " LEFT JOIN MARK_ToChucThiChiTiet_TC ct ON ct.ID_thi = t.ID_thi" &
                                 " WHERE t.Hoc_ky = ? AND t.Nam_hoc = ? AND (? <= 0 OR t.Ky_dang_ky = ?) AND (? OR ? <= 0 OR t.ID_khoa = ?)" &
                                 " ORDER BY ID_he, ID_khoa, m.Ten_mon, t.ID_mon, t.Lan_thi, t.Dot_thi, Tui_so",
                                 Hoc_ky, Nam_hoc, Ky_dang_ky, Ky_dang_ky, Tat_ca, ID_khoa, ID_khoa)
        End Function

        Public Function KhoaMo_ToChucThi(ByVal ID_thi As Integer, ByVal Locked As Boolean) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_ToChucThi_TC SET Locked = ? WHERE ID_thi = ?", Locked, ID_thi)
        End Function

        ''' <summary>
        ''' A make-up round (Dot_thi = Dot_moi) of the subject for the students whose exam in round
        ''' Dot_thi of the period was deferred; returns the new exam's ID (0 when nobody was deferred).
        ''' </summary>
        Public Function ThemMoi_ToChucThi_ThiBu(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_dang_ky As Integer, ByVal ID_mon As Integer,
                                                ByVal Dot_thi As Integer, ByVal Dot_moi As Integer, ByVal Ngay_thi As Date, ByVal Gio_thi As String) As Integer
            Dim dt As DataTable = Connect.Query("SELECT ct.ID_sv, t.ID_he, t.ID_khoa, t.Lan_thi FROM MARK_ToChucThiChiTiet_TC ct INNER JOIN MARK_ToChucThi_TC t ON t.ID_thi = ct.ID_thi" &
                                                " WHERE t.Hoc_ky = ? AND t.Nam_hoc = ? AND t.Ky_dang_ky = ? AND t.ID_mon = ? AND t.Dot_thi = ? AND ct.Hoan_thi = 1",
                                                Hoc_ky, Nam_hoc, Ky_dang_ky, ID_mon, Dot_thi)
            If dt.Rows.Count = 0 Then Return 0
            Dim r0 As DataRow = dt.Rows(0)
            Dim ID_thi As Integer = Connect.Insert("INSERT INTO MARK_ToChucThi_TC (Ky_dang_ky, Hoc_ky, Nam_hoc, ID_he, ID_khoa, ID_mon, Lan_thi, Dot_thi, Ngay_thi, Gio_thi)" &
                                                   " VALUES (?,?,?,?,?,?,?,?,?,?)", Ky_dang_ky, Hoc_ky, Nam_hoc, r0("ID_he"), r0("ID_khoa"), ID_mon, r0("Lan_thi"), Dot_moi, Ngay_thi, Gio_thi)
            For Each r As DataRow In dt.Rows
                Connect.ExecuteSql("INSERT IGNORE INTO MARK_ToChucThiChiTiet_TC (ID_thi, ID_sv) VALUES (?,?)", ID_thi, r("ID_sv"))
            Next
            Return ID_thi
        End Function
#End Region

#Region "Students"
        ''' <summary>Adds the unticked Chon column and the grouping caption of a student list.</summary>
        Private Shared Function ThemCotChon(ByVal dt As DataTable) As DataTable
            dt.Columns.Add("Chon", GetType(Boolean)).DefaultValue = False
            If dt.Columns.Contains("Ma_sv") AndAlso Not dt.Columns.Contains("Ho_ten_Group") Then dt.Columns.Add("Ho_ten_Group", GetType(String))
            For Each r As DataRow In dt.Rows
                r("Chon") = False
                If dt.Columns.Contains("Ho_ten_Group") Then r("Ho_ten_Group") = r("Ma_sv").ToString & " - " & r("Ho_ten").ToString
            Next
            Return dt
        End Function

        ''' <summary>Every student of every exam of the period, with days left to ask for a re-mark.</summary>
        Public Function DanhSachSinhVien_ToChucThi(ByVal Ky_dang_ky As Integer) As DataTable
            Return ThemCotChon(Connect.Query("SELECT " & SV_COT & ", t.ID_mon, m.Ky_hieu, m.Ten_mon, t.Dot_thi, t.Lan_thi, t.Ngay_thi, t.Buoi, t.CaThi, t.Gio_thi," &
                                             " DATEDIFF(t.Han_phuc_khao, CURDATE()) AS So_ngay_con_PK" &
                                             " FROM MARK_ToChucThiChiTiet_TC ct INNER JOIN MARK_ToChucThi_TC t ON t.ID_thi = ct.ID_thi" &
                                             " INNER JOIN MARK_MonHoc m ON m.ID_mon = t.ID_mon" & SV_JOIN &
                                             " WHERE t.Ky_dang_ky = ? ORDER BY sv.Ma_sv, t.Ngay_thi, m.Ten_mon", Ky_dang_ky))
        End Function

        ''' <summary>Students of the period with two or more exams on the same day and session.</summary>
        Public Function DanhSachSinhVien_TrungLichThi(ByVal Ky_dang_ky As Integer) As DataTable
            Dim dt As DataTable = DanhSachSinhVien_ToChucThi(Ky_dang_ky)
            Dim trung = dt.AsEnumerable().GroupBy(Function(r) r("ID_sv").ToString & "|" & r("Ngay_thi").ToString & "|" & r("Buoi").ToString & "|" & r("CaThi").ToString) _
                          .Where(Function(g) g.Count() > 1).SelectMany(Function(g) g).ToList()
            Dim kq As DataTable = dt.Clone()
            For Each r As DataRow In trung
                kq.ImportRow(r)
            Next
            Return kq
        End Function

        ''' <summary>Envelopes of the exam: Tui_so and its caption.</summary>
        Public Function DanhSachTuiThi(ByVal ID_thi As Integer) As DataTable
            Return Connect.Query("SELECT DISTINCT Tui_so, CONCAT('Túi ', Tui_so) AS Ten_tui FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND Tui_so > 0 ORDER BY Tui_so", ID_thi)
        End Function

        Public Function DanhSachSinhVienTheoTuiThi(ByVal ID_thi As Integer, ByVal Tui_so As Integer) As DataTable
            Return ThemCotChon(Connect.Query("SELECT " & SV_COT & " FROM MARK_ToChucThiChiTiet_TC ct" & SV_JOIN &
                                             " WHERE ct.ID_thi = ? AND ct.Tui_so = ? ORDER BY ct.So_phach, ct.So_bao_danh", ID_thi, Tui_so))
        End Function

        ''' <summary>The students of the exam not yet in an envelope (deferred ones left out).</summary>
        Public Function DanhSachSinhVienDongTuiThi(ByVal ID_thi As Integer) As DataView
            Return ThemCotChon(Connect.Query("SELECT " & SV_COT & ", ct.ID_ds_thi AS OrderBy FROM MARK_ToChucThiChiTiet_TC ct" & SV_JOIN &
                                             " WHERE ct.ID_thi = ? AND ct.Tui_so = 0 AND ct.Hoan_thi = 0 ORDER BY ct.ID_phong_thi, ct.So_bao_danh", ID_thi)).DefaultView
        End Function

        ''' <summary>Saves one student's code number, envelope (kept when Nothing) and room (kept when 0).</summary>
        Public Function CapNhat_ESSTochucThiChiTiet_SoPhach(ByVal ID_thi As Integer, ByVal ID_sv As Integer, ByVal ID_phong_thi As Integer,
                                                           ByVal So_phach As String, ByVal Tui_so As Object) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET So_phach = ?, Tui_so = COALESCE(?, Tui_so), ID_phong_thi = IF(? > 0, ?, ID_phong_thi)" &
                                      " WHERE ID_thi = ? AND ID_sv = ?", So_phach, Tui_so, ID_phong_thi, ID_phong_thi, ID_thi, ID_sv)
        End Function

        ''' <summary>Empties an envelope: its students go back to the packing list without code numbers.</summary>
        Public Function XoaTuiThi(ByVal ID_thi As Integer, ByVal Tui_so As Integer) As Integer
            Return Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET Tui_so = 0, So_phach = NULL WHERE ID_thi = ? AND Tui_so = ?", ID_thi, Tui_so)
        End Function

        ''' <summary>
        ''' Packs the chosen students (dtChon, ordered by room) one envelope per room of dtPhong,
        ''' envelopes numbered from Tu_tui, code numbers Tien_to + number from So_phach_tu; with
        ''' Quay_lai (no run-on) every envelope's numbers start again from So_phach_tu.
        ''' </summary>
        Public Sub DongTuiThi_Automatic_PhongThi(ByVal dtPhong As DataTable, ByVal dtChon As DataTable, ByVal ID_thi As Integer, ByVal So_phach_tu As Integer,
                                                 ByVal Tien_to As String, ByVal Tu_tui As Integer, ByVal Quay_lai As Boolean)
            Dim dsPhong As New List(Of Integer)
            For Each r As DataRow In dtPhong.Rows
                dsPhong.Add(CInt(r("ID_phong_thi")))
            Next
            For Each r As DataRow In dtChon.Rows
                If Not dsPhong.Contains(CInt(r("ID_phong_thi"))) Then dsPhong.Add(CInt(r("ID_phong_thi")))
            Next
            Dim Tui_so As Integer = Tu_tui
            Dim So_phach As Integer = So_phach_tu
            Using cn = Connect.GetConnection(), tr = cn.BeginTransaction()
                For Each ID_phong_thi As Integer In dsPhong
                    Dim rows = dtChon.Select("ID_phong_thi = " & ID_phong_thi)
                    If rows.Length = 0 Then Continue For
                    If Quay_lai Then So_phach = So_phach_tu
                    For Each r As DataRow In rows
                        Using cmd As New MySqlConnector.MySqlCommand("UPDATE MARK_ToChucThiChiTiet_TC SET Tui_so = @tui, So_phach = @phach WHERE ID_thi = @thi AND ID_sv = @sv", cn, tr)
                            cmd.Parameters.AddWithValue("@tui", Tui_so)
                            cmd.Parameters.AddWithValue("@phach", Tien_to & Format(So_phach, "00"))
                            cmd.Parameters.AddWithValue("@thi", ID_thi)
                            cmd.Parameters.AddWithValue("@sv", r("ID_sv"))
                            cmd.ExecuteNonQuery()
                        End Using
                        So_phach += 1
                    Next
                    Tui_so += 1
                Next
                tr.Commit()
            End Using
        End Sub
#End Region

#Region "Rooms"
        Public Function DanhSachPhongThi(ByVal ID_thi As Integer) As DataTable
            Return Connect.Query("SELECT pt.ID_phong_thi, pt.ID_thi, pt.ID_phong, pt.Ten_phong, pt.So_sv, t.Buoi AS Ca_thi, t.CaThi AS Nhom_tiet, t.Gio_thi, t.Locked," &
                                 " COALESCE(t.ID_he,0) AS ID_he, COALESCE(t.ID_khoa,0) AS ID_khoa" &
                                 " FROM MARK_PhongThi_TC pt INNER JOIN MARK_ToChucThi_TC t ON t.ID_thi = pt.ID_thi WHERE pt.ID_thi = ? ORDER BY pt.ID_phong_thi", ID_thi)
        End Function

        ''' <summary>Rooms to seat the exam in (PLAN_PhongHoc), those it uses first with their numbers of students.</summary>
        Public Function DanhSachPhongChon(ByVal ID_thi As Integer) As DataTable
            Return Connect.Query("SELECT p.ID_phong AS ID_phong_thi, p.ID_phong, p.So_phong AS Ten_phong, COALESCE(pt.So_sv, 0) AS So_sv" &
                                 " FROM PLAN_PhongHoc p LEFT JOIN MARK_PhongThi_TC pt ON pt.ID_phong = p.ID_phong AND pt.ID_thi = ?" &
                                 " ORDER BY pt.ID_phong_thi IS NULL, pt.ID_phong_thi, p.So_phong", ID_thi)
        End Function

        ''' <summary>
        ''' Replaces the exam's rooms with dtPhong (ID_phong, Ten_phong, So_sv) and seats its
        ''' students in name order, So_sv to a room, numbering the candidates from 1.
        ''' </summary>
        Public Sub PhanPhongThi(ByVal ID_thi As Integer, ByVal dtPhong As DataTable)
            Dim dtSV As DataTable = Connect.Query("SELECT ct.ID_ds_thi FROM MARK_ToChucThiChiTiet_TC ct INNER JOIN STU_HoSoSinhVien sv ON sv.ID_sv = ct.ID_sv" &
                                                  " WHERE ct.ID_thi = ? ORDER BY sv.Ten, sv.Ho_ten, sv.Ma_sv", ID_thi)
            Connect.ExecuteSql("DELETE FROM MARK_PhongThi_TC WHERE ID_thi = ?", ID_thi)
            Dim i As Integer = 0
            For Each p As DataRow In dtPhong.Rows
                Dim So_sv As Integer = If(IsNumeric(p("So_sv").ToString), CInt(p("So_sv")), 0)
                If So_sv <= 0 Then Continue For
                Dim ID_phong_thi As Integer = Connect.Insert("INSERT INTO MARK_PhongThi_TC (ID_thi, ID_phong, Ten_phong, So_sv) VALUES (?,?,?,?)",
                                                             ID_thi, If(p.Table.Columns.Contains("ID_phong"), p("ID_phong"), 0), p("Ten_phong").ToString, So_sv)
                For k As Integer = 1 To So_sv
                    If i >= dtSV.Rows.Count Then Exit For
                    Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET ID_phong_thi = ?, So_bao_danh = ? WHERE ID_ds_thi = ?", ID_phong_thi, i + 1, dtSV.Rows(i)("ID_ds_thi"))
                    i += 1
                Next
            Next
        End Sub
#End Region

#Region "Re-marks"
        ''' <summary>The re-mark requests of the exam, in the columns of the re-mark dialog.</summary>
        Public Function DanhSachSinhVienPhucKhao(ByVal ID_thi As Integer) As DataTable
            Return Connect.Query("SELECT ct.ID_sv, ct.So_bao_danh, sv.Ma_sv, sv.Ho_ten, sv.Ngay_sinh, l.ID_khoa, k.Ten_khoa, l.Ten_lop, t.ID_mon, m.Ten_mon," &
                                 " pk.ID_phuc_khao, pk.ID_thi, pk.ID_ds_thi, pk.Diem1, pk.Diem2, pk.Ghi_chu" &
                                 " FROM MARK_PhucKhao_TC pk INNER JOIN MARK_ToChucThiChiTiet_TC ct ON ct.ID_ds_thi = pk.ID_ds_thi" &
                                 " INNER JOIN MARK_ToChucThi_TC t ON t.ID_thi = pk.ID_thi INNER JOIN MARK_MonHoc m ON m.ID_mon = t.ID_mon" &
                                 Replace(SV_JOIN, " LEFT JOIN MARK_PhongThi_TC pt ON pt.ID_phong_thi = ct.ID_phong_thi", "") &
                                 " WHERE pk.ID_thi = ? ORDER BY ct.So_bao_danh", ID_thi)
        End Function

        ''' <summary>Saves the rows of the re-mark dialog: new ones (ID_phuc_khao 0) are added.</summary>
        Public Sub CapNhat_ESSPhucKhao(ByVal dt As DataTable)
            For Each r As DataRow In dt.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                If CInt(r("ID_phuc_khao")) = 0 Then
                    r("ID_phuc_khao") = Connect.Insert("INSERT INTO MARK_PhucKhao_TC (ID_thi, ID_ds_thi, ID_sv, Diem1, Diem2, Ghi_chu) VALUES (?,?,?,?,?,?)",
                                                       r("ID_thi"), r("ID_ds_thi"), r("ID_sv"), r("Diem1"), r("Diem2"), r("Ghi_chu").ToString)
                Else
                    Connect.ExecuteSql("UPDATE MARK_PhucKhao_TC SET Diem1 = ?, Diem2 = ?, Ghi_chu = ? WHERE ID_phuc_khao = ?",
                                       r("Diem1"), r("Diem2"), r("Ghi_chu").ToString, r("ID_phuc_khao"))
                End If
            Next
        End Sub
#End Region

        ''' <summary>The last Do_dai characters of a number padded with zeros ("000015", 4 gives "0015").</summary>
        Public Function CatSoVanBang(ByVal So As String, ByVal Do_dai As Integer) As String
            Return Cat_Xau(So, Do_dai)
        End Function
    End Class
End Namespace
