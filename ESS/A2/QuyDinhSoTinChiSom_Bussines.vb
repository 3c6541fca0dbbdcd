Namespace ESS.Bussines
    Public Class QuyDinhSoTinChiSom_Bussines
#Region "Constructor"
        Public Sub New()
        End Sub
#End Region
    End Class
End Namespace
