''' <summary>
''' Controls come from the designer part.
''' </summary>
Public Class lorlaVia_MonHocRangBuoc

End Class
