Imports ESSConnect
Imports ESS.Objects

Namespace ESS.Bussines
    ''' <summary>Scholarship funds of a term (STU_QuyHocBong) and the fund types (ACC_LoaiQuy).</summary>
    Public Class QuyHocBong_Bussines
        Inherits DanhMuc_Bussines

        ''' <summary>
        ''' The term fields are used only by DanhSachQuyHocBong. HienThi_ESSQuyHocBong takes its
        ''' term as arguments.
        ''' </summary>
        Private ReadOnly mHoc_ky As Integer
        Private ReadOnly mNam_hoc As String

#Region "Constructor"
        Public Sub New(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String)
            mHoc_ky = Hoc_ky
            mNam_hoc = Nam_hoc
        End Sub
#End Region

#Region "Funds"
        ''' <summary>The fund of the type for the term and programme (or for every programme); ID_hb 0 when none.</summary>
        Public Function HienThi_ESSQuyHocBong(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_quy As Integer) As ESSQuyHocBong
            Dim obj As New ESSQuyHocBong
            ' The filter matches both the requested programme and the all-programmes fund (ID_he
            ' 0), and ORDER BY ID_he DESC puts the programme-specific one first. For example, with
            ' funds for programmes 0 and 2, a request for 2 returns the programme-2 fund and a
            ' request for 3 falls back to the programme-0 fund.
            Dim dt As DataTable = Connect.Query("SELECT * FROM STU_QuyHocBong WHERE Hoc_ky = ? AND Nam_hoc = ? AND ID_quy = ? AND (ID_he = ? OR ID_he = 0) ORDER BY ID_he DESC",
                                                Hoc_ky, Nam_hoc, ID_quy, ID_he)
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                obj.ID_hb = r("ID_hb") : obj.ID_quy = r("ID_quy") : obj.Hoc_ky = r("Hoc_ky") : obj.Nam_hoc = r("Nam_hoc").ToString
                obj.ID_he = r("ID_he") : obj.Ten_quy = r("Ten_quy").ToString : obj.So_tien = r("So_tien")
            End If
            Return obj
        End Function

        Public Function DanhSachQuyHocBong() As DataTable
            ' The INNER JOIN drops any fund whose ID_quy has no ACC_LoaiQuy row. The LEFT JOIN
            ' with COALESCE gives Ten_he '' for all-programmes funds.
            Return Connect.Query("SELECT q.*, l.Loai_quy, COALESCE(h.Ten_he,'') AS Ten_he FROM STU_QuyHocBong q INNER JOIN ACC_LoaiQuy l ON l.ID_quy = q.ID_quy" &
                                 " LEFT JOIN STU_He h ON h.ID_he = q.ID_he WHERE q.Hoc_ky = ? AND q.Nam_hoc = ? ORDER BY q.ID_hb", mHoc_ky, mNam_hoc)
        End Function

        Public Function ThemMoi_ESSQuyHocBong(ByVal obj As ESSQuyHocBong) As Integer
            ' The fund is stored under obj's Hoc_ky and Nam_hoc, not the term this instance was
            ' built with.
            Return Connect.Insert("INSERT INTO STU_QuyHocBong (ID_quy, Hoc_ky, Nam_hoc, ID_he, Ten_quy, So_tien) VALUES (?,?,?,?,?,?)",
                                  obj.ID_quy, obj.Hoc_ky, obj.Nam_hoc, obj.ID_he, obj.Ten_quy, obj.So_tien)
        End Function

        Public Function CapNhat_ESSQuyHocBong(ByVal obj As ESSQuyHocBong) As Integer
            ' Hoc_ky and Nam_hoc are not updated, so a fund cannot be moved to another term here.
            Return Connect.ExecuteSql("UPDATE STU_QuyHocBong SET ID_quy = ?, ID_he = ?, Ten_quy = ?, So_tien = ? WHERE ID_hb = ?",
                                      obj.ID_quy, obj.ID_he, obj.Ten_quy, obj.So_tien, obj.ID_hb)
        End Function

        ''' <summary>Deletes the fund with its allocations and their results.</summary>
        Public Function Xoa_ESSQuyHocBong(ByVal ID_hb As Integer) As Integer
            ' The subquery text is reused in two deletes, and each delete binds ID_hb once to its
            ' single placeholder.
            Dim dsPhanBo As String = "SELECT ID_phan_bo FROM STU_QuyHocBongPhanBo WHERE ID_hb = ?"
            ' Deletes in child-to-parent order: results, class links, allocations, then the fund
            ' itself. This repeats Xoa_ESSQuyHocBongPhanBo for every allocation of the fund at
            ' once.
            Connect.ExecuteSql("DELETE FROM ACC_DanhSachHocBong WHERE ID_phan_bo IN (" & dsPhanBo & ")", ID_hb)
            Connect.ExecuteSql("DELETE FROM STU_QuyHocBongPhanBoLop WHERE ID_phan_bo IN (" & dsPhanBo & ")", ID_hb)
            Connect.ExecuteSql("DELETE FROM STU_QuyHocBongPhanBo WHERE ID_hb = ?", ID_hb)
            Return Connect.ExecuteSql("DELETE FROM STU_QuyHocBong WHERE ID_hb = ?", ID_hb)
        End Function
#End Region

#Region "Fund types"
        ''' <summary>
        ''' The fund-type methods are Shared because they do not depend on this instance's term.
        ''' </summary>
        Public Shared Function ThemMoi_LoaiQuy(ByVal Loai_quy As String) As Integer
            Return Connect.Insert("INSERT INTO ACC_LoaiQuy (Loai_quy) VALUES (?)", Loai_quy)
        End Function

        Public Shared Function CapNhat_LoaiQuy(ByVal ID_quy As Integer, ByVal Loai_quy As String) As Integer
            Return Connect.ExecuteSql("UPDATE ACC_LoaiQuy SET Loai_quy = ? WHERE ID_quy = ?", Loai_quy, ID_quy)
        End Function

        ''' <summary>Deletes a type no fund uses; returns False when one does.</summary>
        Public Shared Function Xoa_LoaiQuy(ByVal ID_quy As Integer) As Boolean
            ' Refuses the delete when a fund in any term uses the type. Otherwise it deletes the
            ' type and returns True.
            If CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_QuyHocBong WHERE ID_quy = ?", ID_quy)) > 0 Then Return False
            Connect.ExecuteSql("DELETE FROM ACC_LoaiQuy WHERE ID_quy = ?", ID_quy)
            Return True
        End Function
#End Region
    End Class
End Namespace
