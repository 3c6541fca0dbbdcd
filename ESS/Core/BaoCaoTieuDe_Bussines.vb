Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>
    ''' The titles printed on reports (ministry, school, signers' positions and names, place) of a
    ''' unit and user: the user's own row when there is one, else the unit's (UserID 0).
    ''' </summary>
    Public Class BaoCaoTieuDe_Bussines
        Private ReadOnly mTieuDe As New Global.ESS.Objects.ESSBaoCaoTieuDe

        Public Sub New(ByVal ID_dv As String, ByVal UserID As Integer)
            Dim dt As DataTable = Connect.Query("SELECT * FROM SYS_BaoCaoTieuDe WHERE ID_dv = ? AND UserID IN (0, ?) ORDER BY UserID DESC LIMIT 1", ID_dv, UserID)
            If dt.Rows.Count = 0 Then Exit Sub
            For Each p As Reflection.PropertyInfo In mTieuDe.GetType.GetProperties
                If dt.Columns.Contains(p.Name) Then p.SetValue(mTieuDe, dt.Rows(0)(p.Name).ToString)
            Next
        End Sub

        ''' <summary>The titles; every kind of report (Loai_bao_cao) shares them.</summary>
        Public Function ESSBaoCaoTieuDe(Optional ByVal Loai_bao_cao As Integer = 0) As Global.ESS.Objects.ESSBaoCaoTieuDe
            Return mTieuDe
        End Function

        Public Function get_ESSBaoCaoTieuDe(ByVal Loai_bao_cao As Integer) As Global.ESS.Objects.ESSBaoCaoTieuDe
            Return mTieuDe
        End Function
    End Class
End Namespace

Namespace ESS.Objects
    Public Class ESSBaoCaoTieuDe
        Public Property Tieu_de_ten_bo As String = ""
        Public Property Tieu_de_ten_truong As String = ""
        Public Property Tieu_de_chuc_danh1 As String = ""
        Public Property Tieu_de_chuc_danh2 As String = ""
        Public Property Tieu_de_chuc_danh3 As String = ""
        Public Property Tieu_de_chuc_danh4 As String = ""
        Public Property Tieu_de_nguoi_ky1 As String = ""
        Public Property Tieu_de_nguoi_ky2 As String = ""
        Public Property Tieu_de_nguoi_ky3 As String = ""
        Public Property Tieu_de_nguoi_ky4 As String = ""
        Public Property Tieu_de_noi_ky As String = ""
    End Class
End Namespace

Namespace Lib_Common
    Public Enum eLoaiBaoCao
        Diem = 1
    End Enum
End Namespace
