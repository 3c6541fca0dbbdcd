''' <summary>The other ways the screens open the report preview.</summary>
Partial Public Class lorlaVia_XemBaoCao
    ''' <summary>
    ''' The four caption strings are passed empty. The title lines still come from the first row of
    ''' dt.
    ''' </summary>
    Public Sub ShowDialog_RFix(ByVal Bao_cao As String, ByVal dt As DataTable)
        ShowDialog(Bao_cao, dt, "", "", "", "")
    End Sub

    Public Overloads Sub ShowDialog(ByVal dt As DataTable, ByVal ID_thi As Integer, ByVal objThi As Object, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String,
                                    ByVal Bao_cao As String, ByVal Bao_cao_con As String)
        ' Only Bao_cao and dt reach the preview. The remaining parameters are not used in this
        ' overload.
        ShowDialog(Bao_cao, dt, "", "", "", "")
    End Sub
End Class
