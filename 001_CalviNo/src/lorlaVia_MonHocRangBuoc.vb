''' <summary>
''' Controls come from the designer part, which creates this form disabled.
''' </summary>
Public Class lorlaVia_MonHocRangBuoc

End Class
