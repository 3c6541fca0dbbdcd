Namespace ESS.Objects
    ''' <summary>A student's mark record of one subject (MARK_Diem_TC).</summary>
    Public Class ESSDiem
        ''' <summary>
        ''' ID_dv and Nam_hoc default to empty strings, so ThemMoi_ESSDiem never receives Nothing
        ''' for them.
        ''' </summary>
        Public Property ID_dv As String = ""
        Public Property ID_sv As Integer
        Public Property ID_mon As Integer
        Public Property ID_dt As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
    End Class

    ''' <summary>A component mark (MARK_DiemThanhPhan_TC).</summary>
    Public Class ESSDiemThanhPhan
        Public Property ID_thanh_phan As Integer
        ''' <summary>
        ''' Ty_le is a whole number, written as given by the component insert and update.
        ''' </summary>
        Public Property Ty_le As Integer
        Public Property Hoc_ky_TP As Integer
        Public Property Nam_hoc_TP As String = ""
        Public Property Diem As Double
        Public Property Hash_code As Integer
        Public Property Locked As Integer
        ''' <summary>
        ''' The mark queries only look at whether Ky_dang_ky is nonzero, and compare that against
        ''' their Ky_phu argument.
        ''' </summary>
        Public Property Ky_dang_ky As Integer
    End Class

    ''' <summary>An exam mark (MARK_DiemThi_TC) with the subject mark it gives.</summary>
    Public Class ESSDiemThi
        Public Property Hoc_ky_thi As Integer
        Public Property Nam_hoc_thi As String = ""
        ''' <summary>
        ''' The default is the first attempt, the one the transcript query reads into TBCMH1.
        ''' </summary>
        Public Property Lan_thi As Integer = 1
        Public Property Diem_thi As Double
        Public Property Ghi_chu As String = ""
        ''' <summary>
        ''' TBCMH and Diem_chu are stored as set. The letter can come from QuyDoiDiemChu applied to
        ''' TBCMH, but ThemMoi_ESSDiemThi does not derive it.
        ''' </summary>
        Public Property TBCMH As Double
        Public Property Diem_chu As String = ""
        Public Property Ky_dang_ky As Integer
        Public Property Hash_code As Integer
    End Class

    ''' <summary>A mark component (MARK_ThanhPhanDiem).</summary>
    Public Class ESSThanhPhanDiem
        Public Property ID_thanh_phan As Integer
        Public Property Ky_hieu As String = ""
        Public Property Ten_thanh_phan As String = ""
    End Class

    ''' <summary>A subject of a curriculum (PLAN_ChuongTrinhDaoTaoChiTiet with MARK_MonHoc).</summary>
    Public Class ESSChuongTrinhDaoTaoChiTiet
        Public Property ID_mon As Integer
        Public Property Ky_hieu As String = ""
        Public Property Ten_mon As String = ""
        Public Property So_hoc_trinh As Double
        ''' <summary>
        ''' Khong_xet_diem and Khong_tinh_TBCHT are separate flags. The transcript query reads only
        ''' Khong_tinh_TBCHT, from the curriculum table.
        ''' </summary>
        Public Property Khong_xet_diem As Boolean
        Public Property Khong_tinh_TBCHT As Boolean
    End Class
End Namespace
