' Declares the fields of a Windows Forms form: combo boxes and labels for choosing filters, text
' boxes for amounts and counts, a data grid with a fixed set of typed columns, radio buttons and
' check boxes for options, DevExpress buttons, and a DevExpress bar manager that supplies print
' menu items. Each control field is Friend and WithEvents, so methods can attach to its events
' with Handles clauses. Besides the controls, two DataTable fields and a Diem_Bussines object hold
' working state; they are Nothing until some code assigns them.
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control instance detaches
    ''' Handles-based handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These are plain WinForms combo boxes, so their selected values are read through
    ''' SelectedValue or SelectedItem, depending on how each one is filled.
    ''' </summary>
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents lblHe As System.Windows.Forms.Label
    Friend WithEvents cmbID_quy As System.Windows.Forms.ComboBox
    Friend WithEvents lblQuy_hb As System.Windows.Forms.Label
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents lblHoc_ky As System.Windows.Forms.Label
    Friend WithEvents lblNam_hoc As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These text boxes hold free text, so any numeric use of their contents needs parsing and
    ''' handling of empty or invalid input.
    ''' </summary>
    Friend WithEvents txtTien_trocap As System.Windows.Forms.TextBox
    Friend WithEvents txtSo_sv As System.Windows.Forms.TextBox
    Friend WithEvents txtSoxuat_con As System.Windows.Forms.TextBox
    Friend WithEvents txtSotien_chi As System.Windows.Forms.TextBox
    Friend WithEvents txtTong_soxuat As System.Windows.Forms.TextBox
    Friend WithEvents lblTien_trocap As System.Windows.Forms.Label
    Friend WithEvents lblSo_svHB As System.Windows.Forms.Label
    Friend WithEvents lblSotien_con As System.Windows.Forms.Label
    Friend WithEvents lblSotien_chi As System.Windows.Forms.Label
    Friend WithEvents lblTong_sotien As System.Windows.Forms.Label
    Friend WithEvents cmbID_phan_bo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid's columns are declared as the fields from Chon to Khong_dat_mon_chung_chi below.
    ''' </summary>
    Friend WithEvents grdView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Radio buttons that share a parent container are mutually exclusive, so checking one of them
    ''' clears the others in that container.
    ''' </summary>
    Friend WithEvents optDa_xet As System.Windows.Forms.RadioButton
    Friend WithEvents optChua_xet As System.Windows.Forms.RadioButton
    Friend WithEvents lblTong_so As System.Windows.Forms.Label
    Friend WithEvents lblNum_sv As System.Windows.Forms.Label
    ''' <summary>
    ''' An ErrorProvider shows an icon with a message beside a control once SetError is called for
    ''' it, and clears it when the message is set to an empty string.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdProcess As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents radThang4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A marquee progress bar animates continuously without a position value, so it can show that
    ''' work is running but not how far it has got.
    ''' </summary>
    Friend WithEvents MarqueeProgressBarControl1 As DevExpress.XtraEditors.MarqueeProgressBarControl
    ''' <summary>
    ''' A DropDownButton can open an attached popup menu from its arrow part.
    ''' </summary>
    Friend WithEvents cmdPrintList As DevExpress.XtraEditors.DropDownButton
    ''' <summary>
    ''' The popup menu and its BarButtonItem entries only work when a BarManager owns them, which is
    ''' why BarManager1 and its dock controls are declared here.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdPrint_DanhSach1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_ds2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_ds3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DonXinNghiHocDaiNgay As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DonMienGiamHP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DonXinNghiHoc1Nam As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_PhieuThayDoiLienLac As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DonXiCapTheSV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DonXinHocTiep As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_GiayGioiThieu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_ds1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_GiayXacNhan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DonXacNhan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    ''' <summary>
    ''' The four dock controls are the edge regions the BarManager uses to dock bars on the form.
    ''' </summary>
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' An ImageCollection holds images that buttons and bar items can refer to by index.
    ''' </summary>
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdPrint_DanhSach2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DanhSach3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DanhSach4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents opt_DuDK As System.Windows.Forms.RadioButton
    Friend WithEvents cmbID_khoa As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdXetHB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents optBo_sung As System.Windows.Forms.RadioButton
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_List_HB_Du As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DSHB As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLoaiHB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPhanLoaiHB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdQuyHB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPhanBoHB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_ds_thidua As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtTBCHT4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTBCHT10 As System.Windows.Forms.TextBox
    Friend WithEvents radDanhHieu As System.Windows.Forms.RadioButton
    Friend WithEvents cmdPrint_THSL As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Check boxes are independent of each other and of the radio buttons, so each option can be on
    ''' or off separately.
    ''' </summary>
    Friend WithEvents chkXet_Xuat_Tien As System.Windows.Forms.CheckBox
    Friend WithEvents chkTH_All_HP As System.Windows.Forms.CheckBox
    Friend WithEvents txtTBC_KhenThuong As System.Windows.Forms.TextBox
    Friend WithEvents txtSo_tin_chi_dat As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Chon is a check box column, the only kind of column here a user can tick to mark rows,
    ''' alongside Dat_tien_do and Khong_dat_mon_chung_chi.
    ''' </summary>
    Friend WithEvents Chon As DataGridViewCheckBoxColumn
    Friend WithEvents Ma_sv As DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As DataGridViewTextBoxColumn
    Friend WithEvents Ngay_sinh As DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As DataGridViewTextBoxColumn
    Friend WithEvents Ma_dt As DataGridViewTextBoxColumn
    Friend WithEvents Xep_loai_HT As DataGridViewTextBoxColumn
    Friend WithEvents Xep_loai_RL As DataGridViewTextBoxColumn
    Friend WithEvents Xep_loai_HB As DataGridViewTextBoxColumn
    Friend WithEvents TBCHT As DataGridViewTextBoxColumn
    Friend WithEvents TBCHT10 As DataGridViewTextBoxColumn
    Friend WithEvents Diem_thuong As DataGridViewTextBoxColumn
    Friend WithEvents TBCHT_HB As DataGridViewTextBoxColumn
    Friend WithEvents TBCHT10_HB As DataGridViewTextBoxColumn
    Friend WithEvents Tong_diem_rl As DataGridViewTextBoxColumn
    Friend WithEvents Dat_tien_do As DataGridViewCheckBoxColumn
    Friend WithEvents Xu_ly_ky_luat As DataGridViewTextBoxColumn
    Friend WithEvents So_mon_no As DataGridViewTextBoxColumn
    Friend WithEvents So_mon_duoi_C As DataGridViewTextBoxColumn
    Friend WithEvents Tong_so_tin_chi_dk As DataGridViewTextBoxColumn
    Friend WithEvents So_tc_tichluy As DataGridViewTextBoxColumn
    Friend WithEvents So_tien As DataGridViewTextBoxColumn
    Friend WithEvents HB_CS As DataGridViewTextBoxColumn
    Friend WithEvents Tong_tien As DataGridViewTextBoxColumn
    Friend WithEvents Khong_dat_mon_chung_chi As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' A bare Dim at class level makes these fields Private, so they are reachable only from inside
    ''' this class.
    ''' </summary>
    Dim dtDiem As DataTable
    Dim dtDSSV As DataTable
    ''' <summary>
    ''' The Diem_Bussines type comes from the ESS.Bussines import, and this field stays Nothing
    ''' until it is created.
    ''' </summary>
    Dim objDiem As Diem_Bussines

End Class
