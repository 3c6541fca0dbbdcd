Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>Disciplinary measures (STU_KyLuat) of the students of the classes dsID_lop.</summary>
    Public Class KyLuat_Bussines
        Inherits DanhMuc_Bussines

        Private ReadOnly mdsID_lop As String

        Public Sub New(ByVal dsID_lop As String)
            mdsID_lop = dsID_lop
        End Sub

        ''' <summary>The measures of the term: ID_sv, Xu_ly_ky_luat.</summary>
        Public Function HienThi_ESSKyLuat(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
            Return Connect.Query("SELECT k.ID_sv, k.Xu_ly_ky_luat FROM STU_KyLuat k WHERE k.Hoc_ky = ? AND k.Nam_hoc = ?" &
                                 " AND EXISTS (SELECT 1 FROM STU_DanhSach d WHERE d.ID_sv = k.ID_sv AND FIND_IN_SET(d.ID_lop, ?))", Hoc_ky, Nam_hoc, mdsID_lop)
        End Function
    End Class
End Namespace
