Imports ESS.Bussines

Partial Class lorlaVia_DangKyLopHocPhanTinChi_LuanVanTotNghiep
    ''' <summary>
    ''' Mở từ danh sách màn hình: sinh viên đã được duyệt đăng ký xét tốt nghiệp, và các lớp tín chỉ của kỳ đang mở đăng ký.
    ''' </summary>
    Public Sub New()
        Me.New((New DanhSachLopTinChi_Bussines).DanhSachSinhVien_DangKyTotNghiep().DefaultView,
               (New LopTinChi_Bussines).DanhSachLopHocPhanTinChi((New LopTinChi_Bussines).Ky_dang_ky_dang_mo()).DefaultView)
    End Sub
End Class
