' Lays out a printable table of per-student results for one course. Heading texts, signer titles
' and names, the signing place and the print date come from constructor arguments. Class, course,
' student identity, scores and the grade in words come from data-source columns attached in
' binding. Callers construct the report, assign DataSource, call binding, and only then render it.
' Row numbers are not read from data; a counter reset at the start of each rendering and raised
' once per detail row fills them.
Partial Public Class rpt_VELREREX_MARK_KetQuanDanhGiaHocPhan
    Inherits DevExpress.XtraReports.UI.XtraReport

    Friend WithEvents Tieu_de1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TT As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ho_dem As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ghi_chu As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Diem_thi12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents So_hoc_trinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_mon As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TBCMH1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TBCBP As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Diem_chu1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de_phong_ban As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel30 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel33 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel32 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel27 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel24 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel29 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel28 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tong_SV1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ngay_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel26 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents So_sv_khong_du_dk As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents In_ngay As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ket_qua_diem_hp As DevExpress.XtraReports.UI.XRLabel

#Region "Khai bao Private"
    ''' <summary>
    ''' Running row number shared by the two BeforePrint handlers; it holds the number of detail
    ''' rows printed so far in the current rendering.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' Set by the constructor and read only in binding, so it decides whether the notes column is
    ''' filled.
    ''' </summary>
    Dim mHienThi_GhiChu As Boolean = False

#End Region
#Region "Khai bao Public"

#End Region

#Region "Khoi tao"
    ''' <summary>
    ''' Copies each text argument into its label once, so later changes need a new report instance
    ''' rather than a second constructor call.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, _
    ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, _
    ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, _
    ByVal Tieu_de_noi_ky As String, _
    ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal HienThi_GhiChu As Boolean)
        InitializeComponent()

        ' These assignments must follow InitializeComponent, which creates the labels; before it
        ' the fields are Nothing and the assignments would throw.
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban

        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2

        Me.Tieu_de_chuc_danh1.Text = Tieu_de_chuc_danh1
        Me.Tieu_de_chuc_danh2.Text = Tieu_de_chuc_danh2
        Me.Tieu_de_chuc_danh3.Text = Tieu_de_chuc_danh3
        Me.Tieu_de_chuc_danh4.Text = Tieu_de_chuc_danh4

        Me.Tieu_de_nguoi_ky1.Text = Tieu_de_nguoi_ky1
        Me.Tieu_de_nguoi_ky2.Text = Tieu_de_nguoi_ky2
        Me.Tieu_de_nguoi_ky3.Text = Tieu_de_nguoi_ky3
        Me.Tieu_de_nguoi_ky4.Text = Tieu_de_nguoi_ky4

        Me.Tieu_de_noi_ky.Text = Tieu_de_noi_ky
        ' The signing date is fixed from GetReportDate when the report is built, not when it is
        ' printed.
        Tieu_de_ngay_ky.Text = GetReportDate()

        ' Day and month are not zero-padded, unlike the dd/MM/yyyy birth-date column, and Today is
        ' read at construction time.
        In_ngay.Text = "In ngày " & Today.Day.ToString & "/" & Today.Month & "/" & Today.Year

        mHienThi_GhiChu = HienThi_GhiChu
    End Sub
#End Region
#Region "Binding du lieu"
    ''' <summary>
    ''' Each Add captures Me.DataSource as it is at the moment of the call, so DataSource must
    ''' already be assigned or the controls bind to Nothing.
    ''' </summary>
    Public Sub binding()
        ''Label
        Ten_he.DataBindings.Add("Text", Me.DataSource, "Ten_he")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        Ten_mon.DataBindings.Add("Text", Me.DataSource, "Ten_mon")
        So_hoc_trinh.DataBindings.Add("Text", Me.DataSource, "So_hoc_trinh")

        ''Table
        TBCBP.DataBindings.Add("Text", Me.DataSource, "TBCBP", "{0:n1}")
        ' Control names differ from column names here: this cell reads Diem_thi, the next reads
        ' TBCMH. Format n1 gives one decimal place in the current culture's number format, so 7.46
        ' prints as 7.5 with that culture's decimal separator.
        Diem_thi12.DataBindings.Add("Text", Me.DataSource, "Diem_thi", "{0:n1}")
        TBCMH1.DataBindings.Add("Text", Me.DataSource, "TBCMH", "{0:n1}")

        ''Table
        Me.Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        ' The birth date is shown zero-padded as day/month/four-digit year.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")

        ' When the flag is False, no binding is added, so the cell keeps whatever text the
        ' designer gave it and the Ly_do column is never shown.
        If mHienThi_GhiChu Then Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ly_do")

        ' The grade in words is read from the column Doc_diem_chu, not from a column named after
        ' this cell.
        Me.Diem_chu1.DataBindings.Add("Text", Me.DataSource, "Doc_diem_chu")
    End Sub
#End Region

#Region "Event"
    ''' <summary>
    ''' Numbers each detail row as it prints, so row numbers follow print order rather than any
    ''' field in the data source. The counter is reset each time the report is rendered, so every
    ''' rendering of the same report instance starts at 1.
    ''' </summary>
    Private Sub Report_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Without this reset, a second rendering of the same instance, such as a re-export, would
        ' continue numbering from the previous total.
        count = 0
    End Sub

    ''' <summary>
    ''' Runs before each detail row prints. After two rows the counter is 2, so the third row gets
    ''' the text 3 in the TT cell.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count = count + 1
        Me.TT.Text = CStr(count)
    End Sub
#End Region

End Class
