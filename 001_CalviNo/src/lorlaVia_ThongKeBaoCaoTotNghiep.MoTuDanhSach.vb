Partial Public Class lorlaVia_ThongKeBaoCaoTotNghiep
    ''' <summary>Opened from the list of screens: every graduation review round.</summary>
    Public Sub New()
        Me.New(New ESS.Bussines.DanhSachTotNghiep_Bussines().DanhSachLanXetTotNghiep)
    End Sub
End Class
