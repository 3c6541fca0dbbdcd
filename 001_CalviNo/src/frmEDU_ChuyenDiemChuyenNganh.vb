' Declares the designer-side part of a Windows Forms window. It holds DevExpress buttons, text
' editors, a bar manager with a popup menu, and three grids, alongside standard combo boxes,
' labels and a check box, plus form-level state fields. The Imports apply only to this file and
' bring the ESS business and object layers into scope next to DevExpress, C1 print preview,
' spreadsheet and System.Management namespaces. Control references are Friend WithEvents fields,
' so handlers can bind with Handles clauses. The constructor runs InitializeComponent, and Dispose
' releases the component container together with the base form.
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports C1.Win.C1PrintPreview
Imports DevExpress.Spreadsheet
Imports System.Management
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not a finalizer run, so managed
        ' components are released only on that path; the Nothing check covers a form whose
        ' component container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base Form disposal runs on both paths, so the window handle and child controls are
        ' released even when components is Nothing or disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the class attach handlers through Handles clauses, and Friend exposes each
    ''' control to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Xep_loai_tn As System.Windows.Forms.Label
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_BangDiem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_NhieuBangDiem As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' BarManager1 manages the bar items declared here, and the four barDockControl fields are the
    ''' docking areas it uses on the top, bottom, left and right edges of the form.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' cmdPrintList is a DropDownButton, which can open a drop-down such as a popup menu, unlike
    ''' the plain SimpleButton commands around it.
    ''' </summary>
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_BD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DBC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtMa_sv As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BGDT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbID_mon As System.Windows.Forms.ComboBox
    Friend WithEvents lblLoai_chungchi As System.Windows.Forms.Label
    ''' <summary>
    ''' ErrorProvider1 can mark an invalid input by showing an icon beside the control given to
    ''' SetError, without blocking the form.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_BGDH4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BD_Ky_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BGTH4_Ky As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Each GridControl here is paired with the GridView declared right after it, which is the view
    ''' that displays its rows and holds its columns.
    ''' </summary>
    Friend WithEvents grcHocPhanThi As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhanThi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_dt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbNam_hoc_thi As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHoc_ky_thi As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbLan_thi As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTy_le As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents optKy_phu As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcDiem As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDiem As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colKy_hieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_mon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_hoc_trinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCMH1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCMH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDiem_chu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCMH_2Lan_DiemChu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDiem_so_max As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdChuyenDiem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_diem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcHocPhan_ChuaDiem As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHocPhan_ChuaDiem As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Loader starts False. The fields below without an initializer start at their defaults:
    ''' Nothing for dt_bangdiem, obj_Bussines, objSV and clsCTDT, and 0 for ID_dt and ID_sv.
    ''' </summary>
    Dim Loader As Boolean = False
    Dim dt_bangdiem As DataTable
    Dim obj_Bussines As DiemRenLuyen_Bussines
    Dim ID_dt As Integer
    Dim ID_sv As Integer
    ''' <summary>
    ''' dsID_lop starts as the text "0" rather than Nothing, so code that reads it before any
    ''' assignment gets a non-empty string.
    ''' </summary>
    Dim dsID_lop As String = "0"
    Dim objSV As ESSThongTinSinhVien
    Dim clsCTDT As ChuongTrinhDaoTao_Bussines
    ''' <summary>
    ''' clsDiem is the only business object created eagerly. As New runs during construction, after
    ''' the base Form constructor and before InitializeComponent, while obj_Bussines and clsCTDT
    ''' stay Nothing until assigned.
    ''' </summary>
    Dim clsDiem As New Diem_Bussines

    ''' <summary>
    ''' The constructor builds the form through InitializeComponent, so code that touches the
    ''' WithEvents control fields has to run after this call; before it they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
