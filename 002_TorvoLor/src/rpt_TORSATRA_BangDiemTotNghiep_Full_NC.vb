' Lays out one student's graduation transcript as a DevExpress report. The constructor fills the
' header, signer and student labels from the first row of dtMain. A subreport lists the subjects.
' SetupDatasource must be called with the subject view before the report prints, because the
' subreport's BeforePrint handler reads that stored view. That handler copies each subject row
' into a fresh table with fixed columns, binds the table to the subreport and then calls the
' subreport's binding().
Imports System.Data.SqlClient
Partial Public Class rpt_TORSATRA_BangDiemTotNghiep_Full_NC
    Inherits DevExpress.XtraReports.UI.XtraReport

    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel23 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel24 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Chuyen_nganh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ngay_sinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ma_sv As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_he As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ten_lop As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel22 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel20 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel27 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel26 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel25 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Holds the subject view passed to SetupDatasource; it is read only when XrSubreport1 is about
    ''' to print.
    ''' </summary>
    Dim subdata As DataView
    Friend WithEvents XrSubreport1 As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents tieu_de As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_bo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_ten_truong As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_noi_ky As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_chuc_danh3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Tieu_de_nguoi_ky3 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' These two are table cells rather than labels; the constructor fills them with the
    ''' whole-course average and credit total.
    ''' </summary>
    Friend WithEvents zSo_hoc_trinh As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TBCHT As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TBCHT_DA As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents zTBCTH1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Ten_de_tai As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ghi_chu_tot_nghiep As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Xep_loai_tn As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Gioi_tinh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Ho_ten As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Khoa_hoc As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' Stores the reference only, so rows are read later at print time, and edits made to the view
    ''' before printing show in the subreport.
    ''' </summary>
    Public Sub SetupDatasource(ByVal dv As DataView)
        subdata = dv
    End Sub
    ''' <summary>
    ''' Only row 0 of dtMain is read, so the caller must pass a table with at least one row holding
    ''' every column named below. The signer and title parameters fill the matching labels.
    ''' </summary>
    Public Sub New(ByVal Tieu_de_ten_bo As String, ByVal Tieu_de_ten_truong As String, ByVal Tieu_de_phong_ban As String, ByVal Tieu_de_chuc_danh1 As String, ByVal Tieu_de_chuc_danh2 As String, ByVal Tieu_de_chuc_danh3 As String, ByVal Tieu_de_chuc_danh4 As String, ByVal Tieu_de_nguoi_ky1 As String, ByVal Tieu_de_nguoi_ky2 As String, ByVal Tieu_de_nguoi_ky3 As String, ByVal Tieu_de_nguoi_ky4 As String, ByVal Tieu_de_noi_ky As String, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal dtMain As DataTable = Nothing)

        ' This call is required by the designer.
        InitializeComponent()
        ' An empty first signer title is replaced by a fixed default title before it is shown.
        If Tieu_de_chuc_danh1 = "" Then
            Tieu_de_chuc_danh1 = "THƯ KÝ KHOA"
        End If
        Me.Tieu_de_ten_bo.Text = Tieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = Tieu_de_ten_truong
        Me.tieu_de.Text = Tieu_de1
        Me.Tieu_de_chuc_danh1.Text = Tieu_de_chuc_danh1
        Me.Tieu_de_chuc_danh3.Text = Tieu_de_chuc_danh3
        Me.Tieu_de_chuc_danh4.Text = Tieu_de_chuc_danh4

        Me.Tieu_de_nguoi_ky1.Text = Tieu_de_nguoi_ky1
        Me.Tieu_de_nguoi_ky3.Text = Tieu_de_nguoi_ky3
        Me.Tieu_de_nguoi_ky4.Text = Tieu_de_nguoi_ky4
        ' Appends today's date without zero padding after the signing place, so the 5th of a month
        ' yields "ngày 5".
        Me.Tieu_de_noi_ky.Text = Tieu_de_noi_ky & ", ngày " & DateTime.Now.Day.ToString & " tháng " & DateTime.Now.Month.ToString & " năm " & DateTime.Now.Year
        'Fill du lieu vao cac Label trong bao cao
        'Thong tin sinh vien
        Me.Ma_sv.Text = dtMain.Rows(0)("Ma_sv").ToString
        Me.Ho_ten.Text = dtMain.Rows(0)("Ho_ten").ToString
        ' Gives dd/MM/yyyy by hand-padding day and month below 10, so day 7 of month 3 yields
        ' "07/03/" followed by the year. A DBNull birth date gives "" from ToString, so the label
        ' stays empty and no Date cast is attempted.
        Me.Ngay_sinh.Text = If(dtMain.Rows(0)("Ngay_sinh").ToString <> "", IIf(CType(dtMain.Rows(0)("Ngay_sinh"), Date).Day < 10, "0" & CType(dtMain.Rows(0)("Ngay_sinh"), Date).Day.ToString, CType(dtMain.Rows(0)("Ngay_sinh"), Date).Day.ToString).ToString & "/" & IIf(CType(dtMain.Rows(0)("Ngay_sinh"), Date).Month < 10, "0" & CType(dtMain.Rows(0)("Ngay_sinh"), Date).Month.ToString, CType(dtMain.Rows(0)("Ngay_sinh"), Date).Month.ToString).ToString & "/" & CType(dtMain.Rows(0)("Ngay_sinh"), Date).Year.ToString, "")
        Me.Gioi_tinh.Text = dtMain.Rows(0)("Gioi_tinh").ToString
        Me.Khoa_hoc.Text = dtMain.Rows(0)("Khoa_hoc").ToString
        Me.Ten_lop.Text = dtMain.Rows(0)("Ten_lop").ToString
        Me.Ten_he.Text = dtMain.Rows(0)("Ten_he").ToString
        Me.Ten_nganh.Text = dtMain.Rows(0)("Ten_nganh").ToString
        Me.Chuyen_nganh.Text = dtMain.Rows(0)("Chuyen_nganh").ToString

        'Du lieu bang tong hop toan khoa
        Me.zTBCTH1.Text = String.Format("{0:n2}", dtMain.Rows(0)("TBCHT_TK"))
        ' Credit total to one decimal, so 120 shows as 120.0.
        Me.zSo_hoc_trinh.Text = String.Format("{0:n1}", dtMain.Rows(0)("Tong_so_TC_TK"))
        'Du lieu ve do an tot nghiep
        Me.TBCHT_DA.Text = String.Format("{0:n2}", dtMain.Rows(0)("TBCHT_DA"))
        Me.TBCHT.Text = String.Format("{0:n2}", dtMain.Rows(0)("TBCHT10"))
        Me.Xep_loai_tn.Text = dtMain.Rows(0)("Xep_loai").ToString
        Me.Ten_de_tai.Text = dtMain.Rows(0)("Ten_de_tai").ToString
        Me.Ghi_chu_tot_nghiep.Text = dtMain.Rows(0)("Ghi_chu_tot_nghiep").ToString

    End Sub

    ''' <summary>
    ''' Runs each time the subreport is about to print, and rebuilds its data from subdata at that
    ''' moment.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The subreport's ReportSource must be this subreport class, or DirectCast throws
        ' InvalidCastException.
        Dim sub_report As rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC_Sub = DirectCast(XrSubreport1.ReportSource, rpt_TORSATRA_BangDiem_Tot_Nghiep_Full_NC_Sub)
        Dim j As Integer
        Dim du_lieu__mon_theo_ky As DataView = subdata

        ' A new table is built on every print, so repeated printing does not pile up rows from
        ' earlier runs.
        Dim Data_Mon As New System.Data.DataTable

        ' With no type given this column defaults to String; the Ky columns for terms 1 and 2 of
        ' years 1 to 5 are also plain strings, matching the source column names they are copied
        ' from.
        Data_Mon.Columns.Add("Ten_mon")
        Data_Mon.Columns.Add("So_hoc_trinh", GetType(Double))
        Data_Mon.Columns.Add("Diem_so", GetType(Double))
        Data_Mon.Columns.Add("Ky1_1", GetType(String))
        Data_Mon.Columns.Add("Ky2_1", GetType(String))
        Data_Mon.Columns.Add("Ky1_2", GetType(String))
        Data_Mon.Columns.Add("Ky2_2", GetType(String))
        Data_Mon.Columns.Add("Ky1_3", GetType(String))
        Data_Mon.Columns.Add("Ky2_3", GetType(String))
        Data_Mon.Columns.Add("Ky1_4", GetType(String))
        Data_Mon.Columns.Add("Ky2_4", GetType(String))
        Data_Mon.Columns.Add("Ky1_5", GetType(String))
        Data_Mon.Columns.Add("Ky2_5", GetType(String))


        ' The subject average is typed Double, like So_hoc_trinh and Diem_so, so source values
        ' there must convert to a number or the row assignment throws.
        Data_Mon.Columns.Add("TBCMH", GetType(Double))
        Data_Mon.Columns.Add("Diem_chu", GetType(String))
        j = du_lieu__mon_theo_ky.Count
        ' Dividing by 1.0 and rounding leaves k equal to j, so 25 source rows give k = 25 and the
        ' loop below copies every row.
        Dim k As Integer = CInt(Math.Round(j / 1.0, 1))
        ' An empty view skips the loop, and the subreport is bound to a table with columns but no
        ' rows.
        If du_lieu__mon_theo_ky.Count > 0 Then
            For index = 0 To k - 1
                Dim Row_mon As DataRow = Data_Mon.NewRow()
                Row_mon("Ten_mon") = du_lieu__mon_theo_ky(index)("Ten_mon").ToString
                ' A DBNull credit value turns into "" under ToString and is stored as DBNull; any
                ' other value is converted to Double by the column.
                If du_lieu__mon_theo_ky(index)("So_hoc_trinh").ToString <> "" Then
                    Row_mon("So_hoc_trinh") = du_lieu__mon_theo_ky(index)("So_hoc_trinh")
                Else
                    Row_mon("So_hoc_trinh") = DBNull.Value
                End If
                ' Term values are copied as they are, with DBNull kept, and non-null values are
                ' stored as strings by the column type.
                Row_mon("Ky1_1") = du_lieu__mon_theo_ky(index)("Ky1_1")
                Row_mon("Ky2_1") = du_lieu__mon_theo_ky(index)("Ky2_1")
                Row_mon("Ky1_2") = du_lieu__mon_theo_ky(index)("Ky1_2")
                Row_mon("Ky2_2") = du_lieu__mon_theo_ky(index)("Ky2_2")
                Row_mon("Ky1_3") = du_lieu__mon_theo_ky(index)("Ky1_3")
                Row_mon("Ky2_3") = du_lieu__mon_theo_ky(index)("Ky2_3")
                Row_mon("Ky1_4") = du_lieu__mon_theo_ky(index)("Ky1_4")
                Row_mon("Ky2_4") = du_lieu__mon_theo_ky(index)("Ky2_4")
                Row_mon("Ky1_5") = du_lieu__mon_theo_ky(index)("Ky1_5")
                Row_mon("Ky2_5") = du_lieu__mon_theo_ky(index)("Ky2_5")
                ' A null score stays DBNull; any other value goes into the Double column.
                Row_mon("Diem_so") = IIf(IsDBNull(du_lieu__mon_theo_ky(index)("Diem_so")) = True, DBNull.Value, du_lieu__mon_theo_ky(index)("Diem_so"))
                Row_mon("TBCMH") = IIf(IsDBNull(du_lieu__mon_theo_ky(index)("TBCMH")) = True, DBNull.Value, du_lieu__mon_theo_ky(index)("TBCMH"))
                ' ToString turns a missing letter grade into an empty string rather than DBNull.
                Row_mon("Diem_chu") = du_lieu__mon_theo_ky(index)("Diem_chu").ToString

                Data_Mon.Rows.Add(Row_mon)

            Next
        End If
        ' The subreport gets the table's default view, and binding() is called only after this
        ' source is set.
        sub_report.DataSource = Data_Mon.DefaultView
        sub_report.binding()
    End Sub

End Class
