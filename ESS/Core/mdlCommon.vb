Imports ESS.Objects

Namespace ESS.Utility
    ''' <summary>
    ''' The framework's globals that both the program and the reports read.
    ''' </summary>
    Public Module mdlCommon
        Public gobjUser As New ESSUsers

        ''' <summary>The date line under a report's signing place, e.g. ", ngày 5 tháng 3 năm 2024".</summary>
        Public Function GetReportDate() As String
            Dim d As Date = Today
            Return ", ngày " & d.Day & " tháng " & d.Month & " năm " & d.Year
        End Function
    End Module
End Namespace
