''' <summary>The teaching-skills certificate: the same printed form as the physical-education one.</summary>
Public Class rptChungNhan_NVSP
    Inherits rptChungNhan_GDTC

    Public Sub New(Optional ByVal dv As DataView = Nothing, Optional ByVal Tu_ngay As Date = Nothing,
                   Optional ByVal Den_ngay As Date = Nothing, Optional ByVal dtpNgayQD As Date = Nothing)
        MyBase.New(dv, Tu_ngay, Den_ngay, dtpNgayQD)
    End Sub
End Class
