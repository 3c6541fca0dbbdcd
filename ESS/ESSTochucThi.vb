Namespace ESS.Objects
    ''' <summary>One exam (MARK_ToChucThi_TC) with the re-mark requests made on it.</summary>
    Public Class ESSTochucThi
        Public Property ID_thi As Integer
        Public Property ID_mon As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Lan_thi As Integer
        Public Property Dot_thi As Integer
        Public Property dsPhucKhao As New ESSPhucKhaoList
    End Class

    ''' <summary>A re-mark request (MARK_PhucKhao_TC) of one student's paper.</summary>
    Public Class ESSPhucKhao
        Public Property ID_phuc_khao As Integer
        Public Property ID_ds_thi As Integer
        Public Property ID_sv As Integer
        Public Property Diem1 As Double
        Public Property Diem2 As Double
        Public Property Ghi_chu As String = ""
    End Class

    Public Class ESSPhucKhaoList
        Inherits List(Of ESSPhucKhao)

        ''' <summary>Index of the request on the paper ID_ds_thi, or -1.</summary>
        Public Function Tim_idx(ByVal ID_ds_thi As Integer) As Integer
            Return FindIndex(Function(p) p.ID_ds_thi = ID_ds_thi)
        End Function
    End Class
End Namespace
