' A DevExpress report whose constructor fills the heading, signature and report-date labels from
' its arguments. binding() then ties the group, detail and numbered zso_ cells to columns of
' whatever DataSource is assigned at that moment. Callers therefore construct the report, assign
' DataSource, and only then call binding(). Fields here are additional band, table and cell
' controls that the report's other parts build and place, declared WithEvents so their events can
' be handled by name.
Partial Public Class rptPLAN_ThongKeSinhVienDangKyTinChi
    Inherits DevExpress.XtraReports.UI.XtraReport

    Friend WithEvents zso_tin_chi_hoc_lai1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_chua_duyet1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupHeader3 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents XrTable5 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Khoa_hoc As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupFooter3 As DevExpress.XtraReports.UI.GroupFooterBand
    ''' <summary>
    ''' This table, its row and the cells XrTableCell12 and zso_tin_chi3 are Private, while the
    ''' sibling zso_ cells of the same set are Friend, so only part of the set can be reached from
    ''' outside the class.
    ''' </summary>
    Private WithEvents XrTable9 As DevExpress.XtraReports.UI.XRTable
    Private WithEvents XrTableRow9 As DevExpress.XtraReports.UI.XRTableRow
    Private WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Private WithEvents zso_tin_chi3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_di3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_lai3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_chua_duyet3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupHeader4 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents XrTable10 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow10 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' Although the cell is named GTen_lop, binding() attaches it to the Ten_lop column.
    ''' </summary>
    Friend WithEvents GTen_lop As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupFooter4 As DevExpress.XtraReports.UI.GroupFooterBand
    Private WithEvents XrTable11 As DevExpress.XtraReports.UI.XRTable
    Private WithEvents XrTableRow11 As DevExpress.XtraReports.UI.XRTableRow
    Private WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Private WithEvents zso_tin_chi0 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_di0 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_hoc_lai0 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents zso_tin_chi_chua_duyet0 As DevExpress.XtraReports.UI.XRTableCell

    ''' <summary>
    ''' Tieu_de1 to Tieu_de3 default to empty strings, so leaving them out blanks those heading
    ''' labels instead of keeping their designer text.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        MyBase.New()

        ' The count field is reset to zero before the designer builds the controls, so each new
        ' report instance starts from zero.
        count = 0

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de3.Text = Tieu_de3
        Me.Tieu_de_chuc_danh1.Text = Tieu_de_chuc_danh1
        Me.Tieu_de_chuc_danh2.Text = Tieu_de_chuc_danh2
        Me.Tieu_de_chuc_danh3.Text = Tieu_de_chuc_danh3
        Me.Tieu_de_chuc_danh4.Text = Tieu_de_chuc_danh4
        Me.Tieu_de_nguoi_ky1.Text = Tieu_de_nguoi_ky1
        Me.Tieu_de_nguoi_ky2.Text = Tieu_de_nguoi_ky2
        Me.Tieu_de_nguoi_ky3.Text = Tieu_de_nguoi_ky3
        Me.Tieu_de_nguoi_ky4.Text = Tieu_de_nguoi_ky4
        Me.Tieu_de_noi_ky.Text = Tieu_de_noi_ky
        ' The signing date is not a constructor argument; it is always taken from
        ' mdlCommon.GetReportDate at the moment the report is constructed.
        Me.Tieu_de_ngay_ky.Text = mdlCommon.GetReportDate()

    End Sub
    ''' <summary>
    ''' Each binding captures Me.DataSource as it is when this method runs, so the data source must
    ''' be set first; if DataSource is replaced later, these bindings still point at the old object.
    ''' </summary>
    Public Sub binding()
        Me.Ten_he.DataBindings.Add("Text", Me.DataSource, "Ten_he")

        Me.Ten_khoa.DataBindings.Add("Text", Me.DataSource, "Ten_khoa")
        Me.Khoa_hoc.DataBindings.Add("Text", Me.DataSource, "Khoa_hoc")
        ' Group header cells take their value from the current row, so each group shows the
        ' Ten_he, Ten_khoa, Khoa_hoc and Ten_lop of the records it contains.
        Me.GTen_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")

        Me.Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")

        ' The format string prints the date as day, month and four-digit year; a birth date of 5
        ' March 2001 appears as 05/03/2001.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")

        ' The cell So_hoc_phan1 is bound to the column So_hoc_phan, without the trailing 1.
        Me.So_hoc_phan1.DataBindings.Add("Text", Me.DataSource, "So_hoc_phan")

        ' These four credit columns feed the detail cells; the same four column names are repeated
        ' for each zso_ set below.
        Me.so_tin_chi.DataBindings.Add("Text", Me.DataSource, "so_tin_chi")
        Me.so_tin_chi_hoc_di.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_di")
        Me.so_tin_chi_hoc_lai.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_lai")
        Me.so_tin_chi_chua_duyet.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_chua_duyet")

        ' The zso_ cells are bound in sets numbered 0 to 4, and each set takes the same four
        ' credit columns in the same order. Renaming a column therefore means changing it in six
        ' places: once in the detail bindings above and once in each of the five sets.
        Me.zso_tin_chi0.DataBindings.Add("Text", Me.DataSource, "so_tin_chi")
        Me.zso_tin_chi_hoc_di0.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_di")
        Me.zso_tin_chi_hoc_lai0.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_lai")
        Me.zso_tin_chi_chua_duyet0.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_chua_duyet")
        Me.zso_tin_chi1.DataBindings.Add("Text", Me.DataSource, "so_tin_chi")
        Me.zso_tin_chi_hoc_di1.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_di")
        Me.zso_tin_chi_hoc_lai1.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_lai")
        Me.zso_tin_chi_chua_duyet1.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_chua_duyet")
        Me.zso_tin_chi2.DataBindings.Add("Text", Me.DataSource, "so_tin_chi")
        Me.zso_tin_chi_hoc_di2.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_di")
        Me.zso_tin_chi_hoc_lai2.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_lai")
        Me.zso_tin_chi_chua_duyet2.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_chua_duyet")
        Me.zso_tin_chi3.DataBindings.Add("Text", Me.DataSource, "so_tin_chi")
        Me.zso_tin_chi_hoc_di3.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_di")
        Me.zso_tin_chi_hoc_lai3.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_lai")
        Me.zso_tin_chi_chua_duyet3.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_chua_duyet")
        Me.zso_tin_chi4.DataBindings.Add("Text", Me.DataSource, "so_tin_chi")
        Me.zso_tin_chi_hoc_di4.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_di")
        Me.zso_tin_chi_hoc_lai4.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_hoc_lai")
        Me.zso_tin_chi_chua_duyet4.DataBindings.Add("Text", Me.DataSource, "so_tin_chi_chua_duyet")


    End Sub
End Class
