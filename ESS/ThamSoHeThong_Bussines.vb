Imports ESSConnect

Namespace ESS.Bussines
    ''' <summary>System parameters (SYS_ThamSoHeThong): a value and whether its rule is active.</summary>
    Public Class ThamSoHeThong_Bussines
#Region "Đọc tham số"
        ''' <summary>The value of a parameter; Nothing when it has not been set.</summary>
        Public Function Doc_tham_so(ByVal Ten_tham_so As String) As String
            Dim o As Object = Connect.Scalar("SELECT Gia_tri FROM SYS_ThamSoHeThong WHERE Ten_tham_so = ?", Ten_tham_so)
            ' A missing result and a NULL column both come back as Nothing, so callers cannot tell
            ' an unset parameter from one stored without a value.
            If o Is Nothing OrElse IsDBNull(o) Then Return Nothing
            Return CStr(o)
        End Function

        Public Function Doc_tham_so_Active(ByVal Ten_tham_so As String) As Boolean
            Dim o As Object = Connect.Scalar("SELECT Active FROM SYS_ThamSoHeThong WHERE Ten_tham_so = ?", Ten_tham_so)
            ' AndAlso stops before CBool when the result is Nothing or DBNull, so an unknown
            ' parameter reads as inactive instead of failing the conversion.
            Return o IsNot Nothing AndAlso Not IsDBNull(o) AndAlso CBool(o)
        End Function
#End Region

#Region "Cập nhật tham số"
        Public Function CapNhat_ESSThamSoHeThong_Value(ByVal Ten_tham_so As String, ByVal Gia_tri As Object, ByVal Active As Boolean) As Integer
            ' On a duplicate key, both the value and the flag are overwritten; Gia_tri is always
            ' stored as its CStr text.
            Return Connect.ExecuteSql("INSERT INTO SYS_ThamSoHeThong (Ten_tham_so, Gia_tri, Active) VALUES (?, ?, ?)" &
                " ON DUPLICATE KEY UPDATE Gia_tri = VALUES(Gia_tri), Active = VALUES(Active)", Ten_tham_so, CStr(Gia_tri), Active)
        End Function

        Public Function CapNhat_ESSThamSoHeThong_Active(ByVal Ten_tham_so As String, ByVal Active As Boolean) As Integer
            ' This changes only Active on an existing row; a new row is inserted without Gia_tri.
            Return Connect.ExecuteSql("INSERT INTO SYS_ThamSoHeThong (Ten_tham_so, Active) VALUES (?, ?)" &
                " ON DUPLICATE KEY UPDATE Active = VALUES(Active)", Ten_tham_so, Active)
        End Function
#End Region
    End Class
End Namespace
