' Partial Windows form that keeps selection state in zero- or empty-initialised fields, builds its
' controls in the constructor and frees its component container on disposal.
Imports ESS
Imports ESS.Bussines
Partial Public Class frmEDU_ToChucThi_DanhSach
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Dim mHoc_ky As Integer = 0
    Dim mNam_hoc As String = ""
    Dim mID_mon As Integer = 0
    Dim mID_thi As Integer = 0
    Dim mTen_mon As String = ""
    Dim mID_khoa As Integer = 0
    Dim mTen_khoa As String = ""
    Dim mPhong_thi As String = ""
    Dim mPhong_thi_main As String = ""
    Dim mNgay_thi As String = ""
    Dim mDot_thi As Integer = 0
    Dim mLan_thi As Integer = 0
    Dim mID_phong_thi As Integer = 0
    Dim Loader As Boolean = False

    Dim clsDiem As New ESS.Bussines.Diem_Bussines
    ''' <summary>
    ''' Created empty at construction, so it is never Nothing before first use.
    ''' </summary>
    Dim mdtDanhSachSinhVien As New DataTable
    Dim mKy_dang_ky As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and the check skips a container
        ' that was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the form's own resources are released even when components is
        ' Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
