' Declares the controls and state fields of a Windows Forms window built from DevExpress grids,
' bar menus and buttons plus standard combo boxes, labels and a check box. The constructor runs
' InitializeComponent before anything else, so every control field is populated before use. The
' plain Dim fields hold per-instance data and business objects shared by the form's methods.
' Dispose releases the designer's component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any method can attach to its events with a Handles
    ''' clause instead of wiring handlers by hand.
    ''' </summary>
    Friend WithEvents Xep_loai_tn As System.Windows.Forms.Label
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_BangDiem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_NhieuBangDiem As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' BarManager1 together with the four barDockControl fields forms the DevExpress bar hosting
    ''' structure that the BarButtonItem print commands and PopupMenu1 rely on.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' grcDiem is the grid control and grvDiem its GridView; columns and data binding reach the
    ''' grid through the view.
    ''' </summary>
    Friend WithEvents grcDiem As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDiem As DevExpress.XtraGrid.Views.Grid.GridView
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
    ''' ErrorProvider1 can show per-control validation icons, for example next to the input boxes,
    ''' without blocking input.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_BGDH4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BD_Ky_TL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BGTH4_Ky As DevExpress.XtraBars.BarButtonItem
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

    ''' <summary>
    ''' Loader starts False on every new instance.
    ''' </summary>
    Dim Loader As Boolean = False
    Dim dt_bangdiem As DataTable
    ''' <summary>
    ''' obj_Bussines, clsCTDT, objSV and dt_bangdiem are declared without New, so each is Nothing
    ''' until assigned and must be set before any member is called on it.
    ''' </summary>
    Dim obj_Bussines As ESS.Bussines.DiemRenLuyen_Bussines
    Dim ID_dt As Integer
    Dim ID_sv As Integer
    ''' <summary>
    ''' dsID_lop starts as the string "0" rather than Nothing, so string operations on it work even
    ''' before it is reassigned.
    ''' </summary>
    Dim dsID_lop As String = "0"
    Dim objSV As ESS.Objects.ESSThongTinSinhVien
    Dim clsCTDT As ESS.Bussines.ChuongTrinhDaoTao_Bussines
    ''' <summary>
    ''' clsDiem, unlike the other business objects, is created with New when the form instance is
    ''' constructed.
    ''' </summary>
    Dim clsDiem As New ESS.Bussines.Diem_Bussines

    ''' <summary>
    ''' InitializeComponent must run first; touching any control field before it would hit Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True) and only if
        ' the container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form.Dispose is called on both paths so window handles and base resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
