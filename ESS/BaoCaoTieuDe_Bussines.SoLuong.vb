Namespace ESS.Bussines
    Partial Public Class BaoCaoTieuDe_Bussines
        ''' <summary>Số bộ tiêu đề báo cáo tìm được cho đơn vị, người dùng (0 hoặc 1).</summary>
        Public ReadOnly Property Count As Integer
            Get
                For Each p As Reflection.PropertyInfo In mTieuDe.GetType.GetProperties
                    If CStr(p.GetValue(mTieuDe)) <> "" Then Return 1
                Next
                Return 0
            End Get
        End Property
    End Class
End Namespace
