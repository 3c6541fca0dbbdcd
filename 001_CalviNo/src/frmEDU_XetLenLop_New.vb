' The designer-side half of a Windows Forms form. It declares the controls this form is built
' from: a combo box, check boxes, DevExpress grid columns, bar items and buttons, and a standard
' DataGridView. It also holds a few form-level fields that start at zero or as empty tables, plus
' one business-layer object. The constructor builds the controls, and Dispose releases the
' components container before the base form cleans up.
Imports ESS.Bussines
Imports ESS.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDU_XetLenLop_New
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields as Friend WithEvents lets handlers anywhere in this partial class
    ''' attach through Handles clauses. If a field is assigned a new instance, those handlers move
    ''' to the new object automatically.
    ''' </summary>
    Friend WithEvents trvLop As TreeViewLop
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' These DevExpress grid columns show data only after they are added to a grid view's Columns
    ''' collection. Declaring the field alone does not make the column visible.
    ''' </summary>
    Friend WithEvents colTong_So_hoc_trinh1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    ''' <summary>
    ''' The popup menu and the bar button items below are hosted by BarManager1. Its four dock
    ''' controls fill the top, bottom, left and right edges of the form.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_CanhBao3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Unlike the SimpleButtons around it, this DropDownButton can open an attached menu as well as
    ''' raise Click.
    ''' </summary>
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents cmdZ As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAddQD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grvDanhSach_CB1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colMa_sv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHo_ten As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNgay_sinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_lop As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLy_do As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents optAll As System.Windows.Forms.CheckBox
    Friend WithEvents Chon2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLy_do_cac_ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnPrint_CanhBao1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint_CanhBao2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_TH_CanhBao As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_TongHop As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DS_CanhBao_KyXet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colLy_do_ky_xet As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkKy_hien_tai As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint_TKKyXet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_THCB_TheoKhoa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_HocTiep As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdTH_DSCB_2Lan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSHocTiep_2Lan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_THDS_CanhBao_Ky As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_TKPL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkXetLenLop As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is a plain WinForms DataGridView, separate from the DevExpress grid view
    ''' grvDanhSach_CB1. Its rows and columns are managed independently of that view.
    ''' </summary>
    Friend WithEvents grvExportGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colSo_TCTL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCanh_bao_ky_truoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_TCHT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCHT_Ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTBCTL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colXepHang_Nam_DaoTao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colXep_hang As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMuc_canh_bao_ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCanh_bao_hoi_dong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCanh_bao_hoc_tap As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_TCHT_Ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdExport_All As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colXep_loai As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is an in-place cell editor that a grid column references. One instance can
    ''' be shared by several columns.
    ''' </summary>
    Friend WithEvents lueMuc_canh_bao As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colCanh_bao_hoc_ky As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdTieu_chi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_BXKQ As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BXKQ_CB_HD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BXKQ_TH_HD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdKQHD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave_KQHD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DimynicColumns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExportDS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdXetKQ As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdImport2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSaveHD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdUnlock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdLock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colLock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdImport1 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' This value is kept as a String and starts as "0", not as an Integer.
    ''' </summary>
    Dim dsID_lop As String = "0"
    ''' <summary>
    ''' Creating this table in the field initializer means it is never Nothing, even before any data
    ''' is loaded into it.
    ''' </summary>
    Dim mdtDanhSachSinhVien As New DataTable()
    ''' <summary>
    ''' Each of these integer fields starts at 0 until some other code assigns it.
    ''' </summary>
    Dim mID_dt As Integer = 0
    Dim mID_he As Integer = 0
    Dim mKhoa_hoc As Integer = 0, mID_chuyen_nganh As Integer = 0
    ''' <summary>
    ''' One business-layer instance is created per form instance. It is built by the field
    ''' initializer, before the constructor body runs.
    ''' </summary>
    Dim clsDSXetLenLop As New DanhSachXetLenLop_Bussines
    ''' <summary>
    ''' This starts as an empty DataTable, so code can read Rows.Count without first checking for
    ''' Nothing.
    ''' </summary>
    Dim mdtMuc_canh_bao As New DataTable

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents field refers to a live control
    ''' before any other code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization and managed objects must not
        ' be touched. The components container can also be Nothing if the form needed no
        ' container.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' The base call releases the window handle and disposes the child controls in the form's
        ' Controls collection.
        MyBase.Dispose(disposing)
    End Sub
End Class
