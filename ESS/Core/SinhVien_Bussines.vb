Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>The students of one or more classes (ID_lop may be a comma list).</summary>
    Public Class DanhSachSinhVien_Bussines
        Private ReadOnly mID_lop As String

        Public Sub New(ByVal ID_lop As String, ByVal Chuyen_nganh2 As Boolean)
            ' Kept as the comma list that FIND_IN_SET reads, for example "3,12" for two classes.
            mID_lop = CStr(ID_lop)
        End Sub

        ''' <summary>The students with their class and programme; Chon (unticked) is the grids' tick column.</summary>
        Private Function DanhSach(ByVal DieuKien As String) As DataTable
            ' DieuKien is pasted into the SQL text after the class filter and must start with AND;
            ' only mID_lop is bound as a parameter. A student listed in two of the classes gives
            ' one row per class. ID_gioi_tinh 0 shows as Nam and any other value as Nữ. The INNER
            ' JOINs drop students with no class entry.
            Dim dt As DataTable = Connect.Query("SELECT hs.*, IF(hs.ID_gioi_tinh = 0, 'Nam', 'Nữ') AS Gioi_tinh, hs.Noi_sinh AS Ten_tinh," &
                " ds.ID_lop, l.Ten_lop, l.ID_dt, l.Khoa_hoc, l.Nien_khoa, l.ID_he, l.ID_khoa, l.ID_chuyen_nganh," &
                " h.Ten_he, k.Ten_khoa, cn.Chuyen_nganh, n.Ten_nganh" &
                " FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv" &
                " INNER JOIN STU_Lop l ON ds.ID_lop = l.ID_lop LEFT JOIN STU_He h ON l.ID_he = h.ID_he" &
                " LEFT JOIN STU_Khoa k ON l.ID_khoa = k.ID_khoa LEFT JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh = cn.ID_chuyen_nganh" &
                " LEFT JOIN STU_Nganh n ON cn.ID_nganh = n.ID_nganh" &
                " WHERE FIND_IN_SET(ds.ID_lop, ?)" & DieuKien & " ORDER BY l.Ten_lop, hs.Ten, hs.Ho_ten", mID_lop)
            ' DefaultValue only covers rows added later, so the loop sets the rows already loaded.
            dt.Columns.Add("Chon", GetType(Boolean)).DefaultValue = False
            For Each r As DataRow In dt.Rows
                r("Chon") = False
            Next
            Return dt
        End Function

        Public Function Danh_sach_sinh_vien() As DataTable
            Return DanhSach("")
        End Function

        ''' <summary>Only students still studying (ID_trang_thai 0).</summary>
        Public Function Danh_sach_sinh_vien_Dang_Hoc() As DataTable
            Return DanhSach(" AND hs.ID_trang_thai = 0")
        End Function
    End Class

    Public Class HoSo_Bussines
        ''' <summary>The student's ID for a student code, 0 when there is none.</summary>
        Public Function GetID_SV(ByVal Ma_sv As String) As Integer
            ' Ma_sv is trimmed first, so surrounding spaces in the typed code do not stop a match.
            ' A null Ma_sv throws before the query runs.
            Dim o As Object = Connect.Scalar("SELECT ID_sv FROM STU_HoSoSinhVien WHERE Ma_sv = ?", Ma_sv.Trim)
            ' A Nothing result from Scalar gives 0; any other value goes through CInt.
            Return If(o Is Nothing, 0, CInt(o))
        End Function
    End Class

    Public Class ThongTinSinhVien_Bussines
        Private ReadOnly mThongTin As New ESSThongTinSinhVien

        Public Sub New(ByVal ID_sv As Integer, Optional ByVal Chuyen_nganh2 As Boolean = False)
            ' The INNER JOIN on STU_He, unlike the LEFT joins after it, drops a student whose
            ' class has no programme row, which leaves no rows.
            Dim dt As DataTable = Connect.Query("SELECT hs.*, l.ID_lop, l.Ten_lop, l.ID_dt, l.Khoa_hoc, l.Nien_khoa, h.Ten_he, k.Ten_khoa," &
                " cn.Chuyen_nganh, n.Ten_nganh FROM STU_HoSoSinhVien hs" &
                " INNER JOIN STU_DanhSach ds ON hs.ID_sv = ds.ID_sv INNER JOIN STU_Lop l ON ds.ID_lop = l.ID_lop" &
                " INNER JOIN STU_He h ON l.ID_he = h.ID_he LEFT JOIN STU_Khoa k ON l.ID_khoa = k.ID_khoa" &
                " LEFT JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh = cn.ID_chuyen_nganh LEFT JOIN STU_Nganh n ON cn.ID_nganh = n.ID_nganh" &
                " WHERE hs.ID_sv = ?", ID_sv)
            ' With no row the object keeps its defaults, ID_sv 0 and empty strings, so callers can
            ' test ID_sv for 0.
            If dt.Rows.Count = 0 Then Exit Sub
            ' A student in several classes gives several rows and only the first is read. Without
            ' an ORDER BY, which row comes first is not fixed.
            Dim r As DataRow = dt.Rows(0)
            With mThongTin
                .ID_sv = ID_sv
                .Ma_sv = r("Ma_sv").ToString
                .Ho_ten = r("Ho_ten").ToString
                ' A null birth date becomes Nothing, which is Date's default value.
                .Ngay_sinh = If(IsDBNull(r("Ngay_sinh")), Nothing, CDate(r("Ngay_sinh")))
                .Noi_sinh = r("Noi_sinh").ToString
                .ID_lop = CInt(r("ID_lop"))
                .Ten_lop = r("Ten_lop").ToString
                ' CInt fails on a null ID_dt or Khoa_hoc, while the text fields turn null into ""
                ' through ToString.
                .ID_dt = CInt(r("ID_dt"))
                .Khoa_hoc = CInt(r("Khoa_hoc"))
                .Nien_khoa = r("Nien_khoa").ToString
                .Ten_he = r("Ten_he").ToString
                .Ten_khoa = r("Ten_khoa").ToString
                .Chuyen_nganh = r("Chuyen_nganh").ToString
                .Ten_nganh = r("Ten_nganh").ToString
            End With
        End Sub

        ''' <summary>
        ''' Returns the same object each time, so changes a caller makes are seen by later reads.
        ''' </summary>
        Public ReadOnly Property ESSThongTinSinhVien As ESSThongTinSinhVien
            Get
                Return mThongTin
            End Get
        End Property
    End Class
End Namespace

Namespace ESS.Objects
    Public Class ESSThongTinSinhVien
        Public Property ID_sv As Integer
        Public Property Ma_sv As String = ""
        Public Property Ho_ten As String = ""
        Public Property Ngay_sinh As Date
        Public Property Noi_sinh As String = ""
        Public Property ID_lop As Integer
        Public Property Ten_lop As String = ""
        Public Property ID_dt As Integer
        Public Property Khoa_hoc As Integer
        Public Property Nien_khoa As String = ""
        Public Property Ten_he As String = ""
        Public Property Ten_khoa As String = ""
        Public Property Chuyen_nganh As String = ""
        ''' <summary>
        ''' The constructor above does not fill this, so it stays "".
        ''' </summary>
        Public Property Chuyen_nganh2 As String = ""
        Public Property Ten_nganh As String = ""
    End Class
End Namespace
