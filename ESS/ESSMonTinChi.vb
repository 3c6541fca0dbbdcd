Namespace ESS.Objects
    ''' <summary>Một học phần tín chỉ của kỳ đăng ký, với phạm vi đăng ký và các lớp tín chỉ của nó.</summary>
    Public Class ESSMonTinChi
        Public Property ID_mon_tc As Integer
        Public Property Ky_dang_ky As Integer
        Public Property ID_mon As Integer
        Public Property Ky_hieu As String = ""
        Public Property Ten_mon As String = ""
        Public Property Ky_hieu_lop_tc As String = ""
        Public Property So_hoc_trinh As Double
        Public Property He_so As Double = 1
        Public Property So_tien As Double
        Public Property Ly_thuyet As Integer
        Public Property Thuc_hanh As Integer
        Public Property Bai_tap As Integer
        Public Property Bai_tap_lon As Integer
        Public Property Locked As Boolean
        Public Property dsPhamViDangKy As New List(Of ESSPhamViDangKy)
        Public Property dsLopTinChi As New ESSLopTinChis
    End Class

    ''' <summary>Các lớp tín chỉ (lý thuyết và nhóm thực hành) của một học phần tín chỉ.</summary>
    Public Class ESSLopTinChis
        Private ReadOnly mds As New List(Of Global.ESS.Objects.ESSLopTinChi)

        Public ReadOnly Property Count As Integer
            Get
                Return mds.Count
            End Get
        End Property

        Public Sub Add(ByVal obj As Global.ESS.Objects.ESSLopTinChi)
            mds.Add(obj)
        End Sub

        Public Function ESSLopTinChi(ByVal idx As Integer) As Global.ESS.Objects.ESSLopTinChi
            Return mds(idx)
        End Function

        Public Function get_ESSLopTinChi(ByVal idx As Integer) As Global.ESS.Objects.ESSLopTinChi
            Return mds(idx)
        End Function
    End Class

    ''' <summary>Một lớp tín chỉ: ID_lop_lt = 0 là lớp lý thuyết, khác 0 là nhóm thực hành của lớp lý thuyết đó.</summary>
    Public Class ESSLopTinChi
        Public Property ID_lop_tc As Integer
        Public Property ID_mon_tc As Integer
        Public Property ID_lop_lt As Integer
        Public Property STT_lop As Integer
        Public Property So_sv_min As Integer
        Public Property So_sv_max As Integer
        Public Property Tu_ngay As Date = Date.Today
        Public Property Den_ngay As Date = Date.Today
        Public Property Ca_hoc As Integer = -1
        Public Property So_tiet_tuan As Integer
        Public Property Nhom_dang_ky As String = ""
        Public Property ID_phong As Integer
        Public Property ID_cb As Integer
        Public Property Ho_ten_gv As String = ""
    End Class

    ''' <summary>Phạm vi đăng ký của học phần tín chỉ: hệ, khoa, ngành, chuyên ngành, khoá (0 = mọi).</summary>
    Public Class ESSPhamViDangKy
        Public Property ID_mon_tc As Integer
        Public Property ID_he As Integer
        Public Property ID_khoa As Integer
        Public Property ID_nganh As Integer
        Public Property ID_chuyen_nganh As Integer
        Public Property Khoa_hoc As Integer
    End Class

    ''' <summary>Một cặp tiết trên thời khoá biểu của lớp tín chỉ (Thu 0 = thứ 2, Tiet 0 = tiết 1, -1 = chưa xếp).</summary>
    Public Class ESSSu_kien
        Public Property ID As Integer
        Public Property ID_lop_tc As Integer
        Public Property ID_phong As Integer
        Public Property ID_cb As Integer
        Public Property Ca_hoc As Integer = -1
        Public Property Thu As Integer = -1
        Public Property Tiet As Integer = -1
        Public Property So_tiet As Integer
        Public Property Loai_tiet As Integer
        Public Property Da_xep_lich As Boolean
    End Class

    ''' <summary>Một đợt đăng ký tín chỉ trong học kỳ, năm học.</summary>
    Public Class ESSHocKyDangKy
        Public Property Ky_dang_ky As Integer
        Public Property Dot As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Tu_ngay As Date = Date.Today
        Public Property Den_ngay As Date = Date.Today
        Public Property Ky_phu As Boolean
    End Class
End Namespace

Namespace ESS.EnumNConst
    Public Enum eCA_HOC
        SANG = 0
        CHIEU = 1
        TOI = 2
    End Enum

    Public Enum eTHU
        THU_HAI = 0
        THU_BA = 1
        THU_TU = 2
        THU_NAM = 3
        THU_SAU = 4
        THU_BAY = 5
        CHU_NHAT = 6
    End Enum

    Public Enum eLOAI_TIET
        LY_THUYET = 0
        THUC_HANH = 1
    End Enum
End Namespace

Namespace QuaroRex
    ''' <summary>Kế hoạch của một lớp tín chỉ khi sửa sự kiện: giảng viên, phòng, ca, sĩ số, số tiết/tuần.</summary>
    Public Class MellaTra
        Public Property ID_lop_tc As Integer
        Public Property Ten_lop_tc As String = ""
        Public Property Ten_mon As String = ""
        Public Property ID_cb As Integer
        Public Property ID_phong As Integer
        Public Property Ca_hoc As Integer
        Public Property So_sv_max As Integer
        Public Property So_sv_min As Integer
        Public Property So_tiet_tuan As Integer
    End Class
End Namespace

Namespace MidaNo
End Namespace
