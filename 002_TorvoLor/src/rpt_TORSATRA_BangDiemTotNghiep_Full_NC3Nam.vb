' Fills a one-student graduation transcript report. The constructor writes the institution and
' signer headings and the student's summary fields from the first row of dtMain, while the
' per-subject rows go to a subreport. The subject data comes in separately through SetupDatasource
' and is held in subdata until XrSubreport1 is about to print. At that point its BeforePrint
' handler copies the data into a newly built DataTable with fixed columns and binds that table to
' the subreport. SetupDatasource therefore has to run before the report is printed or previewed,
' and dtMain must hold at least one row carrying every column the constructor reads.
Imports DevExpress.XtraPrinting
Partial Public Class rpt_TORSATRA_BangDiemTotNghiep_Full_NC3Nam
    Inherits DevExpress.XtraReports.UI.XtraReport

    Friend WithEvents XrSubreport1 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Gioi_tinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Khoa_hoc As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tieu_de As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Chuyen_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents zSo_hoc_trinh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TBCHT As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TBCHT_DA As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents zTBCTH1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_de_tai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ghi_chu_tot_nghiep As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Xep_loai_tn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Private WithEvents Rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC3Nam_Sub1 As TorvoLor.rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC3Nam_Sub
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents XrLabel23 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_nganh As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' Holds the subject rows given to SetupDatasource. Only XrSubreport1_BeforePrint reads it, and
    ''' it stays Nothing until SetupDatasource is called.
    ''' </summary>
    Dim subdata As DataView
    ''' <summary>
    ''' Stores only the reference to the view. The rows are copied later, each time the subreport
    ''' prints.
    ''' </summary>
    Public Sub SetupDatasource(ByVal dv As DataView)
        subdata = dv
    End Sub
    ''' <summary>
    ''' InitializeComponent has to run first because it creates every label assigned below. Only row
    ''' 0 of dtMain is read, and any further rows are ignored.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal dtMain As DataTable = Nothing)

        InitializeComponent()

        ' An empty first title falls back to a fixed caption. The other titles are shown exactly
        ' as passed, even when they are empty.
        If Tieu_de_chuc_danh1 = "" Then Tieu_de_chuc_danh1 = "THƯ KÝ KHOA"
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        tieu_de.Text = Tieu_de1
        Me.Tieu_de_chuc_danh1.Text = Tieu_de_chuc_danh1
        Me.Tieu_de_chuc_danh3.Text = Tieu_de_chuc_danh3
        Me.Tieu_de_chuc_danh4.Text = Tieu_de_chuc_danh4
        Me.Tieu_de_nguoi_ky1.Text = Tieu_de_nguoi_ky1
        Me.Tieu_de_nguoi_ky3.Text = Tieu_de_nguoi_ky3
        Me.Tieu_de_nguoi_ky4.Text = Tieu_de_nguoi_ky4
        ' Appends today's date from the machine clock without zero padding, so day 5 of month 3
        ' gives "ngày 5 tháng 3" followed by the four-digit year.
        Me.Tieu_de_noi_ky.Text = Tieu_de_noi_ky & ", ngày " & System.DateTime.Now.Day.ToString & " tháng " & System.DateTime.Now.Month.ToString & " năm " & System.DateTime.Now.Year
        Ma_sv.Text = dtMain.Rows(0).Item("Ma_sv").ToString
        Ho_ten.Text = dtMain.Rows(0).Item("Ho_ten").ToString
        ' Builds dd/MM/yyyy by hand, adding a leading zero to any day or month below 10, so day 5
        ' and month 3 print as "05/03/" followed by the year. A value with empty text, such as
        ' DBNull, gives an empty label and never reaches CDate.
        Ngay_sinh.Text = If(dtMain.Rows(0).Item("Ngay_sinh").ToString() <> "", IIf(CDate(dtMain.Rows(0).Item("Ngay_sinh")).Day < 10, "0" & CDate(dtMain.Rows(0).Item("Ngay_sinh")).Day.ToString, CDate(dtMain.Rows(0).Item("Ngay_sinh")).Day.ToString).ToString + "/" + IIf(CDate(dtMain.Rows(0).Item("Ngay_sinh")).Month < 10, "0" + CDate(dtMain.Rows(0).Item("Ngay_sinh")).Month.ToString, CDate(dtMain.Rows(0).Item("Ngay_sinh")).Month.ToString).ToString & "/" & CDate(dtMain.Rows(0).Item("Ngay_sinh")).Year.ToString, "")
        Gioi_tinh.Text = dtMain.Rows(0).Item("Gioi_tinh").ToString
        Khoa_hoc.Text = dtMain.Rows(0).Item("Khoa_hoc").ToString
        Ten_lop.Text = dtMain.Rows(0).Item("Ten_lop").ToString
        Ten_he.Text = dtMain.Rows(0).Item("Ten_he").ToString
        Ten_nganh.Text = dtMain.Rows(0).Item("Ten_nganh").ToString
        Chuyen_nganh.Text = dtMain.Rows(0).Item("Chuyen_nganh").ToString
        ' The n2 format gives two decimals and uses the current culture's group and decimal
        ' separators. The credit total on the next line uses one decimal instead.
        zTBCTH1.Text = String.Format("{0:n2}", dtMain.Rows(0).Item("TBCHT_TK"))
        zSo_hoc_trinh.Text = String.Format("{0:n1}", dtMain.Rows(0).Item("Tong_so_TC_TK"))
        TBCHT_DA.Text = String.Format("{0:n2}", dtMain.Rows(0).Item("TBCHT_DA"))
        TBCHT.Text = String.Format("{0:n2}", dtMain.Rows(0).Item("TBCHT10"))
        Xep_loai_tn.Text = dtMain.Rows(0).Item("Xep_loai").ToString
        Ten_de_tai.Text = dtMain.Rows(0).Item("Ten_de_tai").ToString
        Ghi_chu_tot_nghiep.Text = dtMain.Rows(0).Item("Ghi_chu_tot_nghiep").ToString

    End Sub

    ''' <summary>
    ''' Runs each time the subreport is about to print. It rebuilds the subject table from subdata
    ''' on every call, so the subreport receives a fresh table with exactly the columns below
    ''' instead of the original view.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint

        ' CType throws InvalidCastException if ReportSource holds a report of another type.
        Dim rpt As rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC3Nam_Sub = CType(XrSubreport1.ReportSource, rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC3Nam_Sub)
        Dim dv As DataView = subdata
        Dim dt As New DataTable

        ' Ten_mon is added without a type, so it becomes a String column. The Ky columns are
        ' String and the score columns are Double, and the DataTable converts copied values to
        ' those types.
        dt.Columns.Add("Ten_mon")
        dt.Columns.Add("So_hoc_trinh", GetType(Double))
        dt.Columns.Add("Diem_so", GetType(Double))
        dt.Columns.Add("Ky1_1", GetType(String))
        dt.Columns.Add("Ky1_1C", GetType(String))
        dt.Columns.Add("Ky2_1", GetType(String))
        dt.Columns.Add("Ky2_1C", GetType(String))
        dt.Columns.Add("Ky1_2", GetType(String))
        dt.Columns.Add("Ky1_2C", GetType(String))
        dt.Columns.Add("Ky2_2", GetType(String))
        dt.Columns.Add("Ky2_2C", GetType(String))
        dt.Columns.Add("Ky1_3", GetType(String))
        dt.Columns.Add("Ky1_3C", GetType(String))
        dt.Columns.Add("Ky2_3", GetType(String))
        dt.Columns.Add("Ky2_3C", GetType(String))
        dt.Columns.Add("Ky1_4", GetType(String))
        dt.Columns.Add("Ky1_4C", GetType(String))
        dt.Columns.Add("Ky2_4", GetType(String))
        dt.Columns.Add("Ky2_4C", GetType(String))
        dt.Columns.Add("Ky1_5", GetType(String))
        dt.Columns.Add("Ky1_5C", GetType(String))
        dt.Columns.Add("Ky2_5", GetType(String))
        dt.Columns.Add("Ky2_5C", GetType(String))
        dt.Columns.Add("TBCMH", GetType(Double))
        dt.Columns.Add("Diem_chu", GetType(String))

        ' Dividing by 1 and rounding leaves the row count unchanged: 7 rows give 7.0 and then 7.
        ' The loop therefore copies every row of the view, in the view's current sort and filter
        ' order.
        Dim cot_soghi As Integer = CInt(Math.Round(dv.Count / 1, 1))

        ' For an empty view the loop is skipped, but the subreport is still bound below, to a
        ' table with columns and no rows.
        If dv.Count > 0 Then
            For Jr As Integer = 0 To cot_soghi - 1
                Dim r As DataRow = dt.NewRow
                r("Ten_mon") = dv(Jr).Item("Ten_mon")
                ' DBNull and an empty string both have empty text. Either one becomes DBNull here,
                ' so no conversion of empty text to Double is attempted.
                If dv(Jr).Item("So_hoc_trinh").ToString <> "" Then
                    r("So_hoc_trinh") = dv(Jr).Item("So_hoc_trinh")
                Else
                    r("So_hoc_trinh") = DBNull.Value
                End If


                ' The term columns and their C companions are copied as they are, so DBNull stays
                ' DBNull.
                r("Ky1_1") = dv(Jr).Item("Ky1_1")
                r("Ky1_1C") = dv(Jr).Item("Ky1_1C")
                r("Ky2_1") = dv(Jr).Item("Ky2_1")
                r("Ky2_1C") = dv(Jr).Item("Ky2_1C")

                r("Ky1_2") = dv(Jr).Item("Ky1_2")
                r("Ky1_2C") = dv(Jr).Item("Ky1_2C")
                r("Ky2_2") = dv(Jr).Item("Ky2_2")
                r("Ky2_2C") = dv(Jr).Item("Ky2_2C")

                r("Ky1_3") = dv(Jr).Item("Ky1_3")
                r("Ky1_3C") = dv(Jr).Item("Ky1_3C")
                r("Ky2_3") = dv(Jr).Item("Ky2_3")
                r("Ky2_3C") = dv(Jr).Item("Ky2_3C")

                r("Ky1_4") = dv(Jr).Item("Ky1_4")
                r("Ky1_4C") = dv(Jr).Item("Ky1_4C")
                r("Ky2_4") = dv(Jr).Item("Ky2_4")
                r("Ky2_4C") = dv(Jr).Item("Ky2_4C")

                r("Ky1_5") = dv(Jr).Item("Ky1_5")
                r("Ky1_5C") = dv(Jr).Item("Ky1_5C")
                r("Ky2_5") = dv(Jr).Item("Ky2_5")
                r("Ky2_5C") = dv(Jr).Item("Ky2_5C")

                ' IIf evaluates both branches, which costs only two field reads here. A DBNull
                ' score is stored as DBNull, and any other value is copied and converted to
                ' Double.
                r("Diem_so") = IIf(IsDBNull(dv(Jr).Item("Diem_so")), DBNull.Value, dv(Jr).Item("Diem_so"))
                r("TBCMH") = IIf(IsDBNull(dv(Jr).Item("TBCMH")), DBNull.Value, dv(Jr).Item("TBCMH"))

                ' ToString turns DBNull into an empty string, so the copied letter grade is never
                ' DBNull.
                r("Diem_chu") = dv(Jr).Item("Diem_chu").ToString
                dt.Rows.Add(r)
            Next

        End If

        ' DataSource is set before rpt.binding() is called, so binding runs with the rebuilt table
        ' already attached.
        rpt.DataSource = dt.DefaultView
        rpt.binding()

    End Sub
End Class
