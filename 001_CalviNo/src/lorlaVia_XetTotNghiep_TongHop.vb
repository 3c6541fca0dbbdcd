' Windows form that keeps two parallel sets of state, one suffixed _TN and one _ChuaTN, each with
' an ID string and a DataTable, and frees its designer components on disposal.
Partial Public Class lorlaVia_XetTotNghiep_TongHop
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim dsID_lop_TN As String = "0"
    Dim dsID_lop_ChuaTN As String = "0"
    Private mdtDanhSachSinhVien_TN As New DataTable
    Private mdtDanhSachSinhVien_ChuaTN As New DataTable
    Private mID_dt As String = "0"
    Private flag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose and only if the designer
        ' created a container, while MyBase.Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
