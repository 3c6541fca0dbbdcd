' Holds the form's control fields and two business-layer references, as one part of a partial
' class deriving from the Windows Forms Form, so its members are shared with the class's other
' parts.
Imports ESS.Utility
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.UI

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls

Imports System.ComponentModel
Imports DevExpress.XtraSpellChecker
Imports DevExpress.Utils
Imports ESSConnect

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' As WithEvents fields, these controls can have their events handled through Handles clauses,
    ''' and assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents cmbID_nganh As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAdd_LTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSLTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSPHTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdXoa_ESSGVTH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAdd_LTC_Ca As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAsign_HPTC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSave_HPTC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' So_tiet and So_Tiet1 are separate grid column objects despite near-identical names.
    ''' </summary>
    Friend WithEvents So_tiet As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents So_Tiet1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdImportDK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRefresh As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' This field is Nothing until assigned, so calls through it need an instance first.
    ''' </summary>
    Private clsMonTC As ESS.Bussines.MonTinChi_Bussines

    ''' <summary>
    ''' Dim at class level makes this field Private, like clsMonTC, and it is likewise Nothing until
    ''' assigned.
    ''' </summary>
    Dim plan As ESS.Bussines.Scheduling_Bussines

End Class
