Partial Public Module mdlCommon
    ''' <summary>Converts the text of a sheet shown through its DataView (the diploma sheet's grid).</summary>
    Public Sub Convert_font(ByVal Font As String, ByVal dv As DataView)
        Convert_font(Font, dv.Table)
    End Sub
End Module
