Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>One student's transcript in a programme: each subject with its best mark.</summary>
    Public Class BangDiemCaNhan_Bussines
        Private ReadOnly mID_dv As String, mID_sv As Integer, mID_dt As Integer

        Public Sub New(ByVal ID_dv As String, ByVal ID_sv As Integer, ByVal ID_dt As Integer, ByVal Hien_thi_diem_ren_luyen As Integer, ByVal dsID_lop As String, ByVal Chuyen_nganh2 As Boolean)
            mID_dv = ID_dv
            mID_sv = ID_sv
            mID_dt = ID_dt
        End Sub

        ''' <summary>
        ''' Loads every subject mark of the student, then keeps only rows whose ID_dt matches this
        ''' programme.
        ''' </summary>
        Public Function BangDiem() As DataTable
            Dim dt As DataTable = Diem_Bussines.HienThi_BangDiemHocPhanSinhVien(mID_dv, mID_sv)
            ' ToList copies the rows first, so deleting inside the loop does not alter the
            ' collection being enumerated.
            For Each r As DataRow In dt.Rows.Cast(Of DataRow).ToList
                If CInt(r("ID_dt")) <> mID_dt Then r.Delete()
            Next
            ' AcceptChanges removes the rows marked Deleted, so the returned table holds only this
            ' programme's rows.
            dt.AcceptChanges()
            Return dt
        End Function
    End Class
End Namespace
