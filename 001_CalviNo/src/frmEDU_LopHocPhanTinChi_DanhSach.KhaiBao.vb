' Declares the form's state fields and the data tables and business objects it creates with
' itself, plus its constructor and its Dispose override.
Imports ESS.Bussines
Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Loader As Boolean = False
    ''' <summary>
    ''' Starts at -1, while every other integer field starts at 0.
    ''' </summary>
    Private midx_mon As Integer = -1
    Private mKy_dang_ky As Integer = 0
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mID_he As Integer = 0
    Private mEmpty_cb As Boolean = False
    Private mEmpty_ph As Boolean = False
    Private misReadOnly As Boolean = False
    Dim dtPhongHoc As New DataTable
    Dim dtCaHoc As New DataTable
    Dim dtGiangVien As New DataTable
    Dim clsPhongHoc As New PhongHoc_Bussines
    Dim clsGangVien As New GiangVien_Bussines(0, 0)
    Dim clsDM As New DanhMuc_Bussines
    Dim sTen_mon As String = ""

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so no code that touches them may run before
    ''' it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer, and only
        ' when the container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
