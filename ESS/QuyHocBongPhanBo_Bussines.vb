Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>
    ''' Allocations of a fund (STU_QuyHocBongPhanBo) and their classes (STU_QuyHocBongPhanBoLop),
    ''' limited to allocations holding a class of dsID_lop (every one when it is empty).
    ''' </summary>
    Public Class QuyHocBongPhanBo_Bussines
        Inherits DanhMuc_Bussines

        ''' <summary>
        ''' mID_hb scopes the listing and is the fund that every new allocation is inserted under.
        ''' mdsID_lop is the comma-separated class filter.
        ''' </summary>
        Private ReadOnly mID_hb As Integer
        Private ReadOnly mdsID_lop As String

#Region "Constructor"
        Public Sub New(ByVal ID_hb As Integer, ByVal dsID_lop As String)
            mID_hb = ID_hb
            ' Nothing becomes "", so the SQL "? = ''" test switches the class filter off instead
            ' of comparing against NULL.
            mdsID_lop = If(dsID_lop, "")
        End Sub
#End Region

#Region "Allocations"
        Public Function DanhSach_QuyHocBongPhanBo() As DataTable
            ' mdsID_lop is bound twice: once for the empty test and once for FIND_IN_SET. For
            ' example, with "5,7" an allocation holding classes 7 and 9 is listed, but one holding
            ' only 9 is not. FIND_IN_SET needs the list without spaces.
            Return Connect.Query("SELECT p.* FROM STU_QuyHocBongPhanBo p WHERE p.ID_hb = ? AND (? = '' OR EXISTS (SELECT 1 FROM STU_QuyHocBongPhanBoLop pl" &
                                 " WHERE pl.ID_phan_bo = p.ID_phan_bo AND FIND_IN_SET(pl.ID_lop, ?))) ORDER BY p.ID_phan_bo", mID_hb, mdsID_lop, mdsID_lop)
        End Function

        Public Function HienThi_ESSQuyHocBongPhanBo(ByVal ID_phan_bo As Integer) As ESSQuyHocBongPhanBo
            ' When no row matches, the default object is returned rather than Nothing.
            Dim obj As New ESSQuyHocBongPhanBo
            Dim dt As DataTable = Connect.Query("SELECT * FROM STU_QuyHocBongPhanBo WHERE ID_phan_bo = ?", ID_phan_bo)
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                obj.ID_phan_bo = r("ID_phan_bo") : obj.ID_hb = r("ID_hb") : obj.Ten_phan_bo = r("Ten_phan_bo").ToString
                obj.So_tien = r("So_tien") : obj.So_xuat = r("So_xuat")
            End If
            Return obj
        End Function

        ''' <summary>The classes of the allocation as "id,id,...".</summary>
        Public Function Lop_Phan_Bo(ByVal ID_phan_bo As Integer) As String
            Dim dt As DataTable = Connect.Query("SELECT ID_lop FROM STU_QuyHocBongPhanBoLop WHERE ID_phan_bo = ? ORDER BY ID_lop", ID_phan_bo)
            ' Joins the IDs in ID_lop order, for example classes 12 and 3 give "3,12". It returns
            ' "" when there are none, and this is the format CapNhat_Lop_Phan_Bo accepts back.
            Return String.Join(",", dt.AsEnumerable().Select(Function(r) r("ID_lop").ToString))
        End Function

        Public Function ThemMoi_ESSQuyHocBongPhanBo(ByVal obj As ESSQuyHocBongPhanBo) As Integer
            ' The fund comes from mID_hb, so obj.ID_hb is ignored on insert.
            Return Connect.Insert("INSERT INTO STU_QuyHocBongPhanBo (ID_hb, Ten_phan_bo, So_tien, So_xuat) VALUES (?,?,?,?)", mID_hb, obj.Ten_phan_bo, obj.So_tien, obj.So_xuat)
        End Function

        Public Function CapNhat_ESSQuyHocBongPhanBo(ByVal obj As ESSQuyHocBongPhanBo) As Integer
            ' ID_hb is not updated, so an allocation always stays with its fund.
            Return Connect.ExecuteSql("UPDATE STU_QuyHocBongPhanBo SET Ten_phan_bo = ?, So_tien = ?, So_xuat = ? WHERE ID_phan_bo = ?", obj.Ten_phan_bo, obj.So_tien, obj.So_xuat, obj.ID_phan_bo)
        End Function

        Public Function Xoa_ESSQuyHocBongPhanBo(ByVal ID_phan_bo As Integer) As Integer
            ' Deletes children before the parent: first the results in ACC_DanhSachHocBong, then
            ' the class links, then the allocation itself. Only the last statement's result is
            ' returned.
            Connect.ExecuteSql("DELETE FROM ACC_DanhSachHocBong WHERE ID_phan_bo = ?", ID_phan_bo)
            Connect.ExecuteSql("DELETE FROM STU_QuyHocBongPhanBoLop WHERE ID_phan_bo = ?", ID_phan_bo)
            Return Connect.ExecuteSql("DELETE FROM STU_QuyHocBongPhanBo WHERE ID_phan_bo = ?", ID_phan_bo)
        End Function

        ''' <summary>Replaces the classes of the allocation with dsID_lop ("id,id,...").</summary>
        Public Sub CapNhat_Lop_Phan_Bo(ByVal ID_phan_bo As Integer, ByVal dsID_lop As String)
            ' Existing links are deleted first, so an empty or all-invalid dsID_lop leaves the
            ' allocation with no classes. dsID_lop must not be Nothing, because Split is called on
            ' it.
            Connect.ExecuteSql("DELETE FROM STU_QuyHocBongPhanBoLop WHERE ID_phan_bo = ?", ID_phan_bo)
            ' Val reads the leading number of each piece: " 7" gives 7, while "" and "abc" give 0
            ' and are skipped. INSERT IGNORE drops repeats such as the second 5 in "5,5".
            For Each s As String In dsID_lop.Split(","c)
                If Val(s) > 0 Then Connect.ExecuteSql("INSERT IGNORE INTO STU_QuyHocBongPhanBoLop (ID_phan_bo, ID_lop) VALUES (?,?)", ID_phan_bo, CInt(Val(s)))
            Next
        End Sub
#End Region
    End Class
End Namespace
