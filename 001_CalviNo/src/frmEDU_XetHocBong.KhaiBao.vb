' Holds the form's state as two False flags, an ESSQuyHocBong instance, an empty ID string, four
' empty DataTables and six zeroed integer counters, plus the constructor and disposal.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports ESS.Objects
Imports ESS.Bussines
Imports TorvoLor

Imports System.Windows.Forms
Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien"
    Private Loader As Boolean = False
    Private Filled_CmbID_phan_bo As Boolean = False
    Private mQuy_hb As New ESSQuyHocBong
    Private dsID_lop As String = ""
    Private dtChuaXet As New DataTable
    Private dtDaXet As New DataTable
    Private dtDaXet_DanhHieu As New DataTable
    Private dtDuDK As New DataTable
    Private Tien_da_chi As Integer = 0
    Private Tien_con_lai As Integer = 0
    Private Tien_de_chi As Integer = 0
    Private Xuat_da_chi As Integer = 0
    Private Xuat_con_lai As Integer = 0
    Private Tong_so_xuat As Integer = 0
#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the designer-built controls exist before other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is checked for Nothing first, and managed parts are freed only when disposing
        ' is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form's Dispose runs in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
