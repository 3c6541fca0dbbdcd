Namespace ESS.Objects
    ''' <summary>A scholarship fund of a term (STU_QuyHocBong).</summary>
    Public Class ESSQuyHocBong
        Public Property ID_hb As Integer
        ''' <summary>
        ''' ID_hb and ID_quy are both kept, and allocations point at a fund through ID_hb.
        ''' </summary>
        Public Property ID_quy As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property ID_he As Integer
        Public Property Ten_quy As String = ""
        ''' <summary>
        ''' So_tien is a Double here and in allocations, while the grade amounts HB_HT in
        ''' ESSPhanLoaiHocBong and ESSLoaiHocBong are Integers.
        ''' </summary>
        Public Property So_tien As Double
    End Class

    ''' <summary>A share of a fund for a group of classes (STU_QuyHocBongPhanBo).</summary>
    Public Class ESSQuyHocBongPhanBo
        Public Property ID_phan_bo As Integer
        Public Property ID_hb As Integer
        Public Property Ten_phan_bo As String = ""
        Public Property So_tien As Double
        ''' <summary>
        ''' So_xuat is a count held beside the amount So_tien, and the class does not relate the
        ''' two.
        ''' </summary>
        Public Property So_xuat As Integer
    End Class

    ''' <summary>One student's review result in an allocation (ACC_DanhSachHocBong).</summary>
    Public Class ESSDanhSachHocBong
        Public Property ID_sv As Integer
        Public Property ID_phan_bo As Integer
        Public Property ID_xep_loai_hb As Integer
        Public Property ID_xep_loai_HT As Integer
        Public Property ID_xep_loai_RL As Integer
        Public Property TBCHT As Double
        ''' <summary>
        ''' The averages come in pairs, TBCHT with TBCHT10 and TBCHT_HB with TBCHT10_HB, and all
        ''' four are stored independently.
        ''' </summary>
        Public Property TBCHT10 As Double
        Public Property Diem_thuong As Double
        Public Property TBCHT_HB As Double
        Public Property TBCHT10_HB As Double
        Public Property HB_HT As Double
        Public Property HB_CS As Double
        Public Property Tong_diem_rl As Double
        Public Property Tong_so_tin_chi_dk As Double
        ''' <summary>
        ''' Dat_tien_do, Dat_hb and Khong_dat_mon_chung_chi are independent flags. The class derives
        ''' none of them from another or from the counts below.
        ''' </summary>
        Public Property Dat_tien_do As Boolean
        Public Property Dat_hb As Boolean
        Public Property Khong_dat_mon_chung_chi As Boolean
        Public Property So_mon_no As Integer
        Public Property So_mon_duoi_C As Integer
        Public Property So_tc_tichluy As Double
    End Class

    ''' <summary>Amount and percentage of a scholarship grade for a programme and term.</summary>
    Public Class ESSPhanLoaiHocBong
        Public Property ID_he As Integer
        Public Property Ten_he As String = ""
        Public Property ID_xep_loai_hb As Integer
        Public Property Ten_xep_loai As String = ""
        Public Property HB_HT As Integer
        ''' <summary>
        ''' Phan_tram_HB is a Double beside the Integer amount HB_HT, and Hoc_ky and Nam_hoc tie
        ''' both to one term.
        ''' </summary>
        Public Property Phan_tram_HB As Double
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
    End Class

    ''' <summary>Amount of a scholarship grade for a training code and programme.</summary>
    Public Class ESSLoaiHocBong
        ''' <summary>
        ''' This is keyed by the training code text Ma_dt rather than by term, and has no
        ''' percentage.
        ''' </summary>
        Public Property Ma_dt As String = ""
        Public Property ID_he As Integer
        Public Property Ten_he As String = ""
        Public Property ID_xep_loai_hb As Integer
        Public Property Ten_xep_loai As String = ""
        Public Property HB_HT As Integer
    End Class
End Namespace
