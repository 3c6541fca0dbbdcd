Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Objects
    ''' <summary>Quy định đăng ký tín chỉ của một hệ, khoa, khoá trong một kỳ đăng ký: hai đợt ngày.</summary>
    Public Class ESSQuyDinhSoTinChi
        Public Property ID_he As Integer
        Public Property ID_khoa As Integer
        Public Property Khoa_hoc As Integer
        Public Property Ky_dang_ky As Integer
        ''' <summary>
        ''' Each rule holds two date windows (1 and 2). Any of the four dates left at Date.MinValue
        ''' counts as unset and is stored as NULL through Ngay.
        ''' </summary>
        Public Property Tu_ngay1 As Date = Date.MinValue
        Public Property Den_ngay1 As Date = Date.MinValue
        Public Property Tu_ngay2 As Date = Date.MinValue
        Public Property Den_ngay2 As Date = Date.MinValue
    End Class
End Namespace

Namespace ESS.Bussines
    Public Class QuyDinhSoTinChi_Bussines
#Region "Constructor"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        ''' <summary>
        ''' Builds the same display name as the early-registration list, sorted by registration
        ''' period, then programme, then intake.
        ''' </summary>
        Public Function DanhSachQuyDinhSoTinChi() As DataTable
            Dim dt As DataTable = Connect.Query("SELECT CONCAT(IFNULL(h.Ten_he,''), ' - Khoá ', q.Khoa_hoc, ' - ', IFNULL(k.Ten_khoa,'')) AS Ten," &
                " q.Tu_ngay1, q.Den_ngay1, q.Tu_ngay2, q.Den_ngay2, q.Khoa_hoc, q.ID_he, q.ID_khoa, q.Ky_dang_ky" &
                " FROM PLAN_QuyDinhSoTinChi q LEFT JOIN STU_He h ON q.ID_he=h.ID_he LEFT JOIN STU_Khoa k ON q.ID_khoa=k.ID_khoa" &
                " ORDER BY q.Ky_dang_ky, q.ID_he, q.Khoa_hoc")
            ' Adds a Boolean Chon column that defaults to False to every row. It is not a database
            ' column, so none of these methods ever save it.
            Dim col As New DataColumn("Chon", GetType(Boolean))
            col.DefaultValue = False
            dt.Columns.Add(col)
            ' The column must already be in the table before SetOrdinal can move it to position 0,
            ' which makes it the first column of the result.
            col.SetOrdinal(0)
            Return dt
        End Function

        ''' <summary>
        ''' The key has four parts, with Ky_dang_ky in place of the term and year used by the
        ''' early-registration rules.
        ''' </summary>
        Public Function CheckExist_QuyDinhSoTinChi(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal Ky_dang_ky As Integer) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_QuyDinhSoTinChi WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Ky_dang_ky=?",
                                       ID_he, ID_khoa, Khoa_hoc, Ky_dang_ky)) > 0
        End Function

        Public Function GetQuyDinhSoTinChi(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal Ky_dang_ky As Integer) As ESSQuyDinhSoTinChi
            Dim dt As DataTable = Connect.Query("SELECT * FROM PLAN_QuyDinhSoTinChi WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Ky_dang_ky=?",
                                                ID_he, ID_khoa, Khoa_hoc, Ky_dang_ky)
            ' As in GetQuyDinhSoTinChiSom, no match returns a default object with zero IDs and
            ' Date.MinValue dates, not Nothing.
            Dim obj As New ESSQuyDinhSoTinChi
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                ' The four key columns are read without a DBNull check. Only the dates below are
                ' guarded.
                obj.ID_he = r("ID_he") : obj.ID_khoa = r("ID_khoa") : obj.Khoa_hoc = r("Khoa_hoc") : obj.Ky_dang_ky = r("Ky_dang_ky")
                If Not IsDBNull(r("Tu_ngay1")) Then obj.Tu_ngay1 = r("Tu_ngay1")
                If Not IsDBNull(r("Den_ngay1")) Then obj.Den_ngay1 = r("Den_ngay1")
                If Not IsDBNull(r("Tu_ngay2")) Then obj.Tu_ngay2 = r("Tu_ngay2")
                If Not IsDBNull(r("Den_ngay2")) Then obj.Den_ngay2 = r("Den_ngay2")
            End If
            Return obj
        End Function

        Public Function ThemMoi_ESSQuyDinhSoTinChi(ByVal obj As ESSQuyDinhSoTinChi) As Integer
            ' All four dates go through Ngay, so each unset window end is written as NULL.
            Return Connect.ExecuteSql("INSERT INTO PLAN_QuyDinhSoTinChi(ID_he, ID_khoa, Khoa_hoc, Ky_dang_ky, Tu_ngay1, Den_ngay1, Tu_ngay2, Den_ngay2) VALUES (?,?,?,?,?,?,?,?)",
                                      obj.ID_he, obj.ID_khoa, obj.Khoa_hoc, obj.Ky_dang_ky, Ngay(obj.Tu_ngay1), Ngay(obj.Den_ngay1), Ngay(obj.Tu_ngay2), Ngay(obj.Den_ngay2))
        End Function

        Public Function CapNhat_ESSQuyDinhSoTinChi(ByVal obj As ESSQuyDinhSoTinChi) As Integer
            ' Only the two date windows change. The four key fields are match conditions and
            ' cannot be edited.
            Return Connect.ExecuteSql("UPDATE PLAN_QuyDinhSoTinChi SET Tu_ngay1=?, Den_ngay1=?, Tu_ngay2=?, Den_ngay2=? WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Ky_dang_ky=?",
                                      Ngay(obj.Tu_ngay1), Ngay(obj.Den_ngay1), Ngay(obj.Tu_ngay2), Ngay(obj.Den_ngay2), obj.ID_he, obj.ID_khoa, obj.Khoa_hoc, obj.Ky_dang_ky)
        End Function

        Public Function Xoa_ESSQuyDinhSoTinChi(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal Ky_dang_ky As Integer) As Integer
            Return Connect.ExecuteSql("DELETE FROM PLAN_QuyDinhSoTinChi WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Ky_dang_ky=?",
                                      ID_he, ID_khoa, Khoa_hoc, Ky_dang_ky)
        End Function

        ''' <summary>Mở đợt đăng ký: chỉ kỳ đăng ký được chọn cho sinh viên đăng ký.</summary>
        Public Function CapNhat_ESSChonDotDangKy(ByVal Ky_dang_ky As Integer) As Integer
            ' There is no WHERE clause, so every row of PLAN_HocKyDangKy_TC is rewritten. The
            ' comparison gives 1 for the row whose Ky_dang_ky equals the argument and 0 for all
            ' others. For example, with periods 3, 4 and 5 and argument 4, the rows become 0, 1,
            ' 0. An argument that matches no period clears them all.
            Return Connect.ExecuteSql("UPDATE PLAN_HocKyDangKy_TC SET Chon_dang_ky = (Ky_dang_ky = ?)", Ky_dang_ky)
        End Function

        ''' <summary>
        ''' Delegates to the shared helper so that both rule tables store unset dates in the same
        ''' way.
        ''' </summary>
        Private Function Ngay(ByVal d As Date) As Object
            Return QuyDinhSoTinChiSom_Bussines.NgayHoacNull(d)
        End Function
#End Region
    End Class
End Namespace
