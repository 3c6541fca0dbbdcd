Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Objects
    ''' <summary>Một quy định đăng ký tín chỉ sớm: hệ, khoa, khoá, kỳ, năm và khoảng ngày.</summary>
    Public Class ESSQuyDinhSoTinChiSom
        Public Property ID_he As Integer
        Public Property ID_khoa As Integer
        Public Property Khoa_hoc As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        ''' <summary>
        ''' Date.MinValue marks an unset date. NgayHoacNull saves it as NULL, and
        ''' GetQuyDinhSoTinChiSom leaves it in place when the column is NULL, so the unset state
        ''' survives a save and reload.
        ''' </summary>
        Public Property Tu_ngay As Date = Date.MinValue
        Public Property Den_ngay As Date = Date.MinValue
    End Class
End Namespace

Namespace ESS.Bussines
    Public Class QuyDinhSoTinChiSom_Bussines
#Region "Constructor"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        ''' <summary>
        ''' Ten joins programme name, intake and faculty name. Because of the LEFT JOINs and IFNULL,
        ''' a rule whose programme or faculty row is missing is still listed, with empty names
        ''' around " - Khoá ".
        ''' </summary>
        Public Function DanhSachQuyDinhSoTinChiSom() As DataTable
            Return Connect.Query("SELECT CONCAT(IFNULL(h.Ten_he,''), ' - Khoá ', q.Khoa_hoc, ' - ', IFNULL(k.Ten_khoa,'')) AS Ten," &
                " q.Tu_ngay, q.Den_ngay, q.ID_he, q.ID_khoa, q.Khoa_hoc, q.Hoc_ky, q.Nam_hoc" &
                " FROM PLAN_QuyDinhSoTinChiSom q LEFT JOIN STU_He h ON q.ID_he=h.ID_he LEFT JOIN STU_Khoa k ON q.ID_khoa=k.ID_khoa" &
                " ORDER BY q.Nam_hoc, q.Hoc_ky, q.ID_he, q.Khoa_hoc")
        End Function

        ''' <summary>
        ''' Checks the five-part key (programme, faculty, intake, term, year) that the get, update
        ''' and delete methods all match on.
        ''' </summary>
        Public Function CheckExist_QuyDinhSoTinChiSom(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Boolean
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Hoc_ky=? AND Nam_hoc=?",
                                       ID_he, ID_khoa, Khoa_hoc, Hoc_ky, Nam_hoc)) > 0
        End Function

        Public Function GetQuyDinhSoTinChiSom(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As ESSQuyDinhSoTinChiSom
            Dim dt As DataTable = Connect.Query("SELECT * FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Hoc_ky=? AND Nam_hoc=?",
                                                ID_he, ID_khoa, Khoa_hoc, Hoc_ky, Nam_hoc)
            ' The returned object is never Nothing. When no row matches, its IDs stay 0, Nam_hoc
            ' stays "" and the dates stay Date.MinValue, so callers detect "not found" from those
            ' defaults.
            Dim obj As New ESSQuyDinhSoTinChiSom
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                ' The key columns are assigned without a DBNull check, unlike the two dates below,
                ' so a NULL in any of them would fail the conversion here.
                obj.ID_he = r("ID_he") : obj.ID_khoa = r("ID_khoa") : obj.Khoa_hoc = r("Khoa_hoc")
                obj.Hoc_ky = r("Hoc_ky") : obj.Nam_hoc = r("Nam_hoc").ToString
                If Not IsDBNull(r("Tu_ngay")) Then obj.Tu_ngay = r("Tu_ngay")
                If Not IsDBNull(r("Den_ngay")) Then obj.Den_ngay = r("Den_ngay")
            End If
            Return obj
        End Function

        Public Function ThemMoi_ESSQuyDinhSoTinChiSom(ByVal obj As ESSQuyDinhSoTinChiSom) As Integer
            ' Each date passes through NgayHoacNull, so an unset date is written as NULL rather
            ' than as the minimum date value.
            Return Connect.ExecuteSql("INSERT INTO PLAN_QuyDinhSoTinChiSom(ID_he, ID_khoa, Khoa_hoc, Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay) VALUES (?,?,?,?,?,?,?)",
                                      obj.ID_he, obj.ID_khoa, obj.Khoa_hoc, obj.Hoc_ky, obj.Nam_hoc, NgayHoacNull(obj.Tu_ngay), NgayHoacNull(obj.Den_ngay))
        End Function

        Public Function CapNhat_ESSQuyDinhSoTinChiSom(ByVal obj As ESSQuyDinhSoTinChiSom) As Integer
            ' Only the two dates change. The key fields are used for matching and cannot be
            ' edited, so moving a rule to another programme or term needs a delete followed by an
            ' insert.
            Return Connect.ExecuteSql("UPDATE PLAN_QuyDinhSoTinChiSom SET Tu_ngay=?, Den_ngay=? WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Hoc_ky=? AND Nam_hoc=?",
                                      NgayHoacNull(obj.Tu_ngay), NgayHoacNull(obj.Den_ngay), obj.ID_he, obj.ID_khoa, obj.Khoa_hoc, obj.Hoc_ky, obj.Nam_hoc)
        End Function

        Public Function Xoa_ESSQuyDinhSoTinChiSom(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return Connect.ExecuteSql("DELETE FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=? AND ID_khoa=? AND Khoa_hoc=? AND Hoc_ky=? AND Nam_hoc=?",
                                      ID_he, ID_khoa, Khoa_hoc, Hoc_ky, Nam_hoc)
        End Function

        ''' <summary>Date.MinValue là ngày chưa chọn, lưu NULL.</summary>
        Friend Shared Function NgayHoacNull(ByVal d As Date) As Object
            ' Uses exact equality with Date.MinValue, so only the untouched default becomes
            ' DBNull.Value and any other date is stored as given. The method is Friend Shared so
            ' that QuyDinhSoTinChi_Bussines can reuse it.
            If d = Date.MinValue Then Return DBNull.Value
            Return d
        End Function
#End Region
    End Class
End Namespace
