' Builds a printable DevExpress report that lists one detail row per record from its data source,
' showing student, class, course, credit and score fields. The constructor fills the header, title
' and signature labels from its arguments and keeps the notes flag in a field. binding() then ties
' the data-column controls to Me.DataSource, so the data source must already be set when it is
' called. During printing, each detail row gets a running sequence number from a counter held on
' the instance.
Imports System.Drawing.Printing

Partial Public Class rpt_VELREREX_MARK_PhieuDanhGiaQuaTrinhHocPhan
    Inherits DevExpress.XtraReports.UI.XtraReport

    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell33 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell20 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell34 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell36 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell38 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell37 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell39 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' The fields named after data columns, such as Diem_X, Ten, Ky_hieu, Ten_he, Nhom and
    ''' So_tin_chi, are the ones binding() attaches to the data source.
    ''' </summary>
    Friend WithEvents Diem_X As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell40 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents Ky_hieu As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Nhom As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell41 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents So_tin_chi As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell45 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell46 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell43 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell44 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell42 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell22 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell35 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell47 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Tieu_de_phong_ban As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel34 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell50 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell49 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell51 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell48 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell52 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell53 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell54 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell55 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell56 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell57 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell59 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell58 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell60 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell63 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell61 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell62 As DevExpress.XtraReports.UI.XRTableCell

    ''' <summary>
    ''' Running row number used by Detail_BeforePrint. It starts at 0 for each report instance and
    ''' is only ever incremented, so the first printed detail row shows 1.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' Set once in the constructor and read later in binding(). When it is True, the Ghi_chu
    ''' control is bound to the Ly_do column.
    ''' </summary>
    Dim mHienThi_GhiChu As Boolean = False
    ''' <summary>
    ''' InitializeComponent has to run first, because every assignment below writes to controls it
    ''' creates. The seven optional titles default to empty strings, so a caller that passes only
    ''' the required arguments gets blank title labels. The notes flag defaults to False, which
    ''' leaves notes unbound.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, _
                   ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, _
                   ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, _
                   ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", _
                   Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "", _
                   Optional ByVal HienThi_GhiChu As Boolean = False)
        
        InitializeComponent()

        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.Tieu_de_phong_ban.Text = Tieu_de_phong_ban

        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de3.Text = Tieu_de3
        Me.Tieu_de4.Text = Tieu_de4
        Me.Tieu_de5.Text = Tieu_de5
        Me.Tieu_de6.Text = Tieu_de6
        Me.Tieu_de7.Text = Tieu_de7

        Me.Tieu_de_chuc_danh1.Text = Tieu_de_chuc_danh1
        Me.Tieu_de_chuc_danh2.Text = Tieu_de_chuc_danh2
        Me.Tieu_de_chuc_danh3.Text = Tieu_de_chuc_danh3
        Me.Tieu_de_chuc_danh4.Text = Tieu_de_chuc_danh4

        Me.Tieu_de_nguoi_ky1.Text = Tieu_de_nguoi_ky1
        Me.Tieu_de_nguoi_ky2.Text = Tieu_de_nguoi_ky2
        Me.Tieu_de_nguoi_ky3.Text = Tieu_de_nguoi_ky3
        Me.Tieu_de_nguoi_ky4.Text = Tieu_de_nguoi_ky4

        Me.Tieu_de_noi_ky.Text = Tieu_de_noi_ky
        ' The signing-date label is not taken from an argument. It comes from GetReportDate when
        ' the report is constructed.
        Me.Tieu_de_ngay_ky.Text = GetReportDate()
        ' This only stores the flag. It takes effect when binding() runs, and binding() can only
        ' be called after construction.
        Me.mHienThi_GhiChu = HienThi_GhiChu
    End Sub
    ''' <summary>
    ''' Each control's Text is tied to a named column of whatever Me.DataSource holds at the moment
    ''' of the call. The caller therefore assigns DataSource first and then calls this method before
    ''' the report is printed or previewed.
    ''' </summary>
    Sub binding()
        Me.Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        ' The dd/MM/yyyy format prints day first with zero padding. For example, a birth date of 5
        ' March 2001 appears as 05/03/2001.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        Me.Ten_mon.DataBindings.Add("Text", Me.DataSource, "Ten_mon")
        Me.Ky_hieu.DataBindings.Add("Text", Me.DataSource, "Ky_hieu")
        Me.Nhom.DataBindings.Add("Text", Me.DataSource, "Nhom")
        Me.Ten_he.DataBindings.Add("Text", Me.DataSource, "Ten_he")

        Me.So_tin_chi.DataBindings.Add("Text", Me.DataSource, "So_tin_chi")
        ' The score cell shows the TBCBP column with one decimal through the n1 format. For
        ' example, 6.67 prints as 6.7, and 8 prints as 8.0.
        Me.Diem_X.DataBindings.Add("Text", Me.DataSource, "TBCBP", "{0:n1}")
        ' The notes binding is added only when the constructor flag was True. Otherwise Ghi_chu
        ' keeps whatever text it already had and shows no Ly_do value.
        If mHienThi_GhiChu Then Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ly_do")

    End Sub

    ''' <summary>
    ''' BeforePrint fires once for each detail row as it is rendered. Incrementing before assigning
    ''' numbers the rows 1, 2, 3 and so on, in the order they print.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count = count + 1
        Me.STT.Text = CStr(count)
    End Sub
End Class
