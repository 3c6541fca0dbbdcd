''' <summary>
''' The main window: lists the program's screens (the forms no other form opens); a double-click
''' opens one inside it.
''' </summary>
Public Class lorlaVia_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class names that the constructor turns into list entries, kept in this order; a name with no
    ''' matching type in this assembly is dropped without a message, so a screen is listed only if
    ''' its class exists under the CalviNo namespace.
    ''' </summary>
    Private Shared ReadOnly DanhSachManHinh() As String = {
        "frmEDU_LopHocPhanTinChi_DanhSach", "lorlaVia_LopHocPhanTinChi_DanhSach",
        "lorlaVia_SuKienThayDoi", "lorlaVia_KeHoachKhacList",
        "lorlaVia_DanhSachSinhVien_LopTinChi", "lorlaVia_DangKyLopHocPhanTinChi_LuanVanTotNghiep", "lorlaVia_InThoiKhoaBieuSinhVien",
        "lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach", "lorlaVia_ThietLapThamSo_DangKyTinChiSom_DanhSach", "lorlaVia_MonHocRangBuoc",
        "lorlaVia_ThongKeDangKyTinChi_",
        "frmEDU_ToChucThi_DanhSach", "frmEDU_ToChucThi_DanhSach_PhucKhao", "frmEDU_ToChucThi_DanhSach_TrungLich",
        "frmEDU_ToChucThi_DongTuiTuDong_TheoPhong", "lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach",
        "frmEDU_BangDiemChiTietSinhVien", "frmEDU_ChuyenDiemChuyenNganh", "frmEDU_ThongKe_HocTap_TheoMon", "frmEDU_XetLenLop_New",
        "lorlaVia_TongHop_DiemNamHoc", "lorlaVia_TongHop_DiemRenLuyenNam",
        "frmEDU_XetHocBong", "lorlaVia_PhanLoaiHocBongTheoHocPhi",
        "frmEDU_XetTotNghiep_Nganh2", "lorlaVia_XetTotNghiep_TongHop", "lorlaVia_NhapDanhSachDangKyTotNghiep_NhapExcel",
        "lorlaVia_ThongKeBaoCaoTotNghiep", "frmEDU_VanBangChungChi", "frmEDU_DanhSachHocPhanMienChungChi", "lorlaVia_ThongKeKhaoSat"}

    Private WithEvents lstManHinh As New ListBox With {.Dock = DockStyle.Left, .Width = 330}
    ''' <summary>The screen to open once the window shows (from the command line).</summary>
    Public ManHinhDau As String = ""

    Public Sub New()
        Text = "Quản lý đào tạo"
        IsMdiContainer = True
        Size = New Size(1280, 800)
        WindowState = FormWindowState.Maximized
        ' Only names that resolve to a type reach the list box, so a double-click always names an
        ' existing class; MoManHinh still checks, because ManHinhDau can hold any text.
        For Each ten As String In DanhSachManHinh
            If LayKieu(ten) IsNot Nothing Then lstManHinh.Items.Add(ten)
        Next
        Controls.Add(lstManHinh)
    End Sub

    Private Shared Function LayKieu(ByVal ten As String) As Type
        ' Looks only in the assembly that holds this class, and the namespace prefix is added
        ' here, so "lorlaVia_ThongKeKhaoSat" is looked up as "CalviNo.lorlaVia_ThongKeKhaoSat";
        ' Nothing comes back when there is no such type.
        Return GetType(lorlaVia_Main).Assembly.GetType("CalviNo." & ten)
    End Function

    ''' <summary>Opens a form of the program by its class name inside this window.</summary>
    Public Function MoManHinh(ByVal ten As String) As Form
        Dim kieu As Type = LayKieu(ten)
        If kieu Is Nothing Then
            Thongbao("Không có màn hình " & ten, MsgBoxStyle.Information)
            Return Nothing
        End If
        ' Activator needs a public parameterless constructor; a found type without one, or one
        ' that is not a Form, throws here instead of reaching the Nothing branch above.
        Dim f As Form = CType(Activator.CreateInstance(kieu), Form)
        ' MdiParent is set before Show so the child opens inside this IsMdiContainer window rather
        ' than as a separate top-level window.
        f.MdiParent = Me
        f.Show()
        f.BringToFront()
        Return f
    End Function

    Private Sub lorlaVia_Main_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' This runs on Shown, not in the constructor, so a caller can set ManHinhDau after
        ' construction and the child opens once the container is visible; an empty value opens
        ' nothing.
        If ManHinhDau <> "" Then MoManHinh(ManHinhDau)
    End Sub

    Private Sub lstManHinh_DoubleClick(sender As Object, e As EventArgs) Handles lstManHinh.DoubleClick
        If lstManHinh.SelectedItem IsNot Nothing Then MoManHinh(CStr(lstManHinh.SelectedItem))
    End Sub
End Class
