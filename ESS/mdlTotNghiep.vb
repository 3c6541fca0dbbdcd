Namespace ESS.Bussines
    ''' <summary>What the graduation and certificate classes share: the grids' tick column and the
    ''' classification of a 10-point average (1 excellent .. 7 poor; 6 and above fail).</summary>
    Friend Module mdlTotNghiep
        ''' <summary>Adds the Boolean tick column Chon, unticked on every row.</summary>
        Friend Function ThemCotChon(ByVal dt As DataTable) As DataTable
            If Not dt.Columns.Contains("Chon") Then
                dt.Columns.Add(New DataColumn("Chon", GetType(Boolean)) With {.DefaultValue = False})
            End If
            Return dt
        End Function

        Friend Function XepLoai_He10(ByVal TBCHT As Double) As Integer
            If TBCHT >= 9 Then Return 1
            If TBCHT >= 8 Then Return 2
            If TBCHT >= 7 Then Return 3
            If TBCHT >= 6 Then Return 4
            If TBCHT >= 5 Then Return 5
            If TBCHT >= 4 Then Return 6
            Return 7
        End Function

        Friend Function TenXepLoai(ByVal ID_xep_loai As Integer) As String
            Select Case ID_xep_loai
                Case 1 : Return "Xuất sắc"
                Case 2 : Return "Giỏi"
                Case 3 : Return "Khá"
                Case 4 : Return "Trung bình khá"
                Case 5 : Return "Trung bình"
                Case 6 : Return "Yếu"
                Case 7 : Return "Kém"
            End Select
            Return ""
        End Function
    End Module

    ''' <summary>The screens create it before printing; the printing itself is the reports'.</summary>
    Public Class BaoCao
    End Class

    ''' <summary>The grouping dialog creates it; the fields to group by are its own list.</summary>
    Public Class TruongDuLieuSapXep_Bussines
    End Class
End Namespace
