' Partial form class that keeps per-form state fields, builds its designer layout in the
' constructor and releases designer components when disposed.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports ESS.Bussines
Imports ESS.Objects
Imports System.Management
Imports ESSConnect
Imports System.Xml.XPath
Imports C1.Win.C1FlexGrid
Partial Public Class frmEDU_XetTotNghiep_Nganh2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim dsID_lop_TN As String = "0"
    Dim dsID_lop_ChuaTN As String = "0"
    Dim mdtDanhSachSinhVien_TN As New DataTable
    Dim mdtDanhSachSinhVien_ChuaTN As New DataTable
    Dim mID_dt As String = "0"
    Dim flag As Boolean = False

    Private clsCTDT2 As New ESS.Bussines.DanhSachNganh2_Bussines
    Private mNien_khoa As String = ""

    ''' <summary>
    ''' The designer-generated controls exist only after InitializeComponent runs, so any setup code
    ''' must follow this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose with a created container, and the
        ' base Dispose then runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
