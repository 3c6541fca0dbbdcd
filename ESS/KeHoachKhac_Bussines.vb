Imports ESS.Objects
Imports ESSConnect

Namespace ESS.Objects
    ''' <summary>Một kế hoạch khác (nghỉ lễ, thi, hoạt động …) trong một học kỳ, năm học.</summary>
    Public Class ESSKeHoachKhac
        ''' <summary>
        ''' Only GetKeHoachKhac fills ID from a row. The string properties start as empty text and
        ''' both dates start as today, so an object built without a database row carries these
        ''' values.
        ''' </summary>
        Public Property ID As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property ID_he As Integer
        Public Property Ky_hieu As String = ""
        Public Property Ten_ky_hieu As String = ""
        Public Property Pham_vi As String = ""
        Public Property Tu_ngay As Date = Date.Today
        Public Property Den_ngay As Date = Date.Today
        Public Property Hien_thi As Boolean = True
    End Class
End Namespace

Namespace ESS.Bussines
    Public Class KeHoachKhac_Bussines
#Region "Constructor"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        Public Function DanhSachKeHoachKhac() As DataTable
            ' Nam_hoc is compared as text, so years sort by their string form, then by Hoc_ky,
            ' then by start date.
            Return Connect.Query("SELECT ID, Hoc_ky, Nam_hoc, ID_he, Ky_hieu, Pham_vi, Tu_ngay, Den_ngay, Ten_ky_hieu, Hien_thi FROM PLAN_KeHoachKhac ORDER BY Nam_hoc, Hoc_ky, Tu_ngay")
        End Function

        Public Function CheckExisKeHoachKhac(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Ky_hieu As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As Boolean
            ' All six fields must match, and both dates are compared as dates only, the way insert
            ' and update store them. A plan with the same symbol and term but shifted dates does
            ' not count as existing.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_KeHoachKhac WHERE Hoc_ky=? AND Nam_hoc=? AND ID_he=? AND Ky_hieu=? AND Tu_ngay=? AND Den_ngay=?",
                                       Hoc_ky, Nam_hoc, ID_he, Ky_hieu, Tu_ngay.Date, Den_ngay.Date)) > 0
        End Function

        Public Function GetKeHoachKhac(ByVal ID As Integer) As ESSKeHoachKhac
            ' When no row has the ID, the empty table leaves the object with its default values
            ' and ID 0.
            Dim dt As DataTable = Connect.Query("SELECT * FROM PLAN_KeHoachKhac WHERE ID=?", ID)
            Dim obj As New ESSKeHoachKhac
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                ' Text columns go through ToString, so NULL becomes empty text. Numeric, date and
                ' Hien_thi columns are converted directly from the row value.
                obj.ID = r("ID") : obj.Hoc_ky = r("Hoc_ky") : obj.Nam_hoc = r("Nam_hoc").ToString
                obj.ID_he = r("ID_he") : obj.Ky_hieu = r("Ky_hieu").ToString : obj.Ten_ky_hieu = r("Ten_ky_hieu").ToString
                obj.Pham_vi = r("Pham_vi").ToString : obj.Tu_ngay = r("Tu_ngay") : obj.Den_ngay = r("Den_ngay")
                obj.Hien_thi = CBool(r("Hien_thi"))
            End If
            Return obj
        End Function

        Public Function ThemMoi_ESSKeHoachKhac(ByVal obj As ESSKeHoachKhac) As Integer
            ' The time part of both dates is dropped before storing. The result is whatever
            ' Connect.Insert returns for the new row.
            Return Connect.Insert("INSERT INTO PLAN_KeHoachKhac(Hoc_ky, Nam_hoc, ID_he, Ky_hieu, Ten_ky_hieu, Pham_vi, Tu_ngay, Den_ngay, Hien_thi) VALUES (?,?,?,?,?,?,?,?,?)",
                                  obj.Hoc_ky, obj.Nam_hoc, obj.ID_he, obj.Ky_hieu, obj.Ten_ky_hieu, obj.Pham_vi, obj.Tu_ngay.Date, obj.Den_ngay.Date, obj.Hien_thi)
        End Function

        Public Function CapNhat_ESSKeHoachKhac(ByVal obj As ESSKeHoachKhac, ByVal ID As Integer) As Integer
            ' The row changed is chosen by the ID argument; obj.ID is not read here.
            Return Connect.ExecuteSql("UPDATE PLAN_KeHoachKhac SET Hoc_ky=?, Nam_hoc=?, ID_he=?, Ky_hieu=?, Ten_ky_hieu=?, Pham_vi=?, Tu_ngay=?, Den_ngay=?, Hien_thi=? WHERE ID=?",
                                      obj.Hoc_ky, obj.Nam_hoc, obj.ID_he, obj.Ky_hieu, obj.Ten_ky_hieu, obj.Pham_vi, obj.Tu_ngay.Date, obj.Den_ngay.Date, obj.Hien_thi, ID)
        End Function

        Public Function Xoa_ESSKeHoachKhac(ByVal ID As Integer) As Integer
            ' Returns what Connect.ExecuteSql reports for the delete.
            Return Connect.ExecuteSql("DELETE FROM PLAN_KeHoachKhac WHERE ID=?", ID)
        End Function
#End Region
    End Class
End Namespace
