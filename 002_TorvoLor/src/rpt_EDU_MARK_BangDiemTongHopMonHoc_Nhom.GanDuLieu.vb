' Builds a student score-summary report at run time: for each row of dvTP and dvThi it adds one
' header label and one data-bound cell, laid out side by side in equal widths, then binds the
' fixed student fields. Call binding after DataSource holds a DataTable, because the bindings and
' the footer both read it. The footer reuses that table's DefaultView, swapping its RowFilter to
' count students per TBCMH score band and per Ghi_chu code, and leaves the filter at "1=1" on
' exit. Detail_BeforePrint numbers the detail rows through the class's count field.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Math

Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_Nhom
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Each call adds new labels to FootLabelTP, DataRowTP, FootLabelThi and DataRowThi, so calling
    ''' it twice adds every column a second time.
    ''' </summary>
    Public Sub binding()

        Dim t As Integer = 0
        ' If dvTP is Nothing, t stays 0 and the whole component-column block is skipped.
        If (dvTP IsNot Nothing) Then t = dvTP.Count
        If t > 0 Then
            If t >= 1 Then
                '-----Tạo Label--------
                Dim tl As Double
                ' Header width is shared evenly: a 300-wide FootLabelTP with 4 rows gives 75 per
                ' label, placed at x = 0, 75, 150 and 225.
                tl = FootLabelTP.WidthF / t
                For i As Integer = 1 To t
                    Dim DongTitleTP As New XRLabel
                    ' Both branches build the same label, so Chuyen_can does not change the output
                    ' here. It must not be DBNull, because CBool cannot convert DBNull.
                    If CBool(dvTP(i - 1).Row("Chuyen_can")) Then
                        ' The header shows the symbol, a line break, then the weight with a
                        ' percent sign, such as "KT1" over "30%". Multiline is needed for the CrLf
                        ' to show as two lines.
                        DongTitleTP.Text = dvTP(i - 1).Row("Ky_hieu") & ControlChars.CrLf & dvTP(i - 1).Row("Ty_le").ToString & "%"
                        DongTitleTP.Multiline = True
                        DongTitleTP.WidthF = tl
                        DongTitleTP.HeightF = FootLabelTP.HeightF
                        ' Point takes integers, so CInt rounds the x position while WidthF keeps
                        ' the fraction. With tl = 33.33 the third label starts at 67 (from 66.67),
                        ' so neighbours can overlap or gap by under one unit.
                        Dim buf As New Point(CInt((i - 1) * tl), 0)
                        DongTitleTP.LocationF = buf
                        DongTitleTP.TextAlignment = TextAlignment.MiddleCenter
                        ' The right border draws the separator between adjacent header columns.
                        DongTitleTP.Borders = BorderSide.Right
                        FootLabelTP.Controls.Add(DongTitleTP)
                    Else
                        DongTitleTP.Text = dvTP(i - 1).Row("Ky_hieu") & ControlChars.CrLf & dvTP(i - 1).Row("Ty_le").ToString & "%"
                        DongTitleTP.Multiline = True
                        DongTitleTP.WidthF = tl
                        DongTitleTP.HeightF = FootLabelTP.HeightF
                        Dim buf As New Point(CInt((i - 1) * tl), 0)
                        DongTitleTP.LocationF = buf
                        DongTitleTP.TextAlignment = TextAlignment.MiddleCenter
                        DongTitleTP.Borders = BorderSide.Right
                        FootLabelTP.Controls.Add(DongTitleTP)
                    End If

                    DongTitleTP.Angle = 0
                Next
                Dim Width1TP As Double
                ' Cells use DataRowTP's width, so they line up with the headers only when both
                ' containers are equally wide.
                Width1TP = DataRowTP.WidthF / t
                For i As Integer = 1 To t
                    Dim DongTP As New XRLabel
                    If CBool(dvTP(i - 1).Row("Chuyen_can")) Then

                        DongTP.WidthF = Width1TP
                        DongTP.HeightF = DataRowTP.HeightF
                        Dim buf As New Point(CInt((i - 1) * Width1TP), 0)
                        DongTP.LocationF = buf

                        DongTP.Borders = BorderSide.Right
                        ' The last cell drops its right border, while every header label keeps it.
                        If (i = t) Then DongTP.Borders = BorderSide.None

                        ' The data member is the row's Ky_hieu value itself, so the DataSource
                        ' table needs a column named exactly like each symbol. No format string is
                        ' given, so the value prints unformatted.
                        DongTP.DataBindings.Add("Text", Me.DataSource, dvTP(i - 1).Row("Ky_hieu"))
                        DongTP.TextAlignment = TextAlignment.MiddleCenter
                        DataRowTP.Controls.Add(DongTP)
                    Else

                        DongTP.WidthF = Width1TP
                        DongTP.HeightF = DataRowTP.HeightF
                        Dim buf As New Point(CInt((i - 1) * Width1TP), 0)
                        DongTP.LocationF = buf

                        DongTP.Borders = BorderSide.Right
                        If (i = t) Then DongTP.Borders = BorderSide.None

                        DongTP.DataBindings.Add("Text", Me.DataSource, dvTP(i - 1).Row("Ky_hieu"))
                        DongTP.TextAlignment = TextAlignment.MiddleCenter
                        DataRowTP.Controls.Add(DongTP)
                    End If


                Next
            End If
        End If

        Dim M As Integer = 0
        ' The exam block repeats the component layout, using dvThi, FootLabelThi and DataRowThi.
        If (dvThi IsNot Nothing) Then M = dvThi.Count
        If M > 0 Then
            If M >= 1 Then
                '-----Tạo Label--------
                Dim tl As Double
                tl = FootLabelThi.WidthF / M
                For i As Integer = 1 To M
                    Dim DongTitleTP As New XRLabel
                    If CBool(dvThi(i - 1).Row("Chuyen_can")) Then
                        DongTitleTP.Text = dvThi(i - 1).Row("Ky_hieu") & ControlChars.CrLf & dvThi(i - 1).Row("Ty_le").ToString & "%"
                        DongTitleTP.Multiline = True
                        DongTitleTP.WidthF = tl
                        DongTitleTP.HeightF = FootLabelThi.HeightF
                        Dim buf As New Point(CInt((i - 1) * tl), 0)
                        DongTitleTP.LocationF = buf
                        DongTitleTP.TextAlignment = TextAlignment.MiddleCenter
                        DongTitleTP.Borders = BorderSide.Right
                        FootLabelThi.Controls.Add(DongTitleTP)
                    Else
                        DongTitleTP.Text = dvThi(i - 1).Row("Ky_hieu") & ControlChars.CrLf & dvThi(i - 1).Row("Ty_le").ToString & "%"
                        DongTitleTP.Multiline = True
                        DongTitleTP.WidthF = tl
                        DongTitleTP.HeightF = FootLabelThi.HeightF
                        Dim buf As New Point(CInt((i - 1) * tl), 0)
                        DongTitleTP.LocationF = buf
                        DongTitleTP.TextAlignment = TextAlignment.MiddleCenter
                        DongTitleTP.Borders = BorderSide.Right
                        FootLabelThi.Controls.Add(DongTitleTP)
                    End If

                    DongTitleTP.Angle = 0
                Next
                Dim Width1TP As Double
                Width1TP = DataRowThi.WidthF / M
                For i As Integer = 1 To M
                    Dim DongTP As New XRLabel
                    If CBool(dvThi(i - 1).Row("Chuyen_can")) Then

                        DongTP.WidthF = Width1TP
                        DongTP.HeightF = DataRowThi.HeightF
                        Dim buf As New Point(CInt((i - 1) * Width1TP), 0)
                        DongTP.LocationF = buf

                        DongTP.Borders = BorderSide.Right
                        If (i = M) Then DongTP.Borders = BorderSide.None

                        ' "{0:n1}" prints one decimal, so 7 shows as "7.0" and 8.46 as "8.5".
                        DongTP.DataBindings.Add("Text", Me.DataSource, dvThi(i - 1).Row("Ky_hieu"), "{0:n1}")
                        DongTP.TextAlignment = TextAlignment.MiddleCenter
                        DataRowThi.Controls.Add(DongTP)
                    Else

                        DongTP.WidthF = Width1TP
                        DongTP.HeightF = DataRowThi.HeightF
                        Dim buf As New Point(CInt((i - 1) * Width1TP), 0)
                        DongTP.LocationF = buf

                        DongTP.Borders = BorderSide.Right
                        If (i = M) Then DongTP.Borders = BorderSide.None

                        DongTP.DataBindings.Add("Text", Me.DataSource, dvThi(i - 1).Row("Ky_hieu"), "{0:n1}")
                        DongTP.TextAlignment = TextAlignment.MiddleCenter
                        DataRowThi.Controls.Add(DongTP)
                    End If

                Next
            End If
        End If


        ' The fixed student fields bind by column name, so the DataSource must contain each of
        ' these columns.
        Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")


        Diem_chu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        ' DataRowThi gets its own Text binding on top of the per-exam child cells added above.
        DataRowThi.DataBindings.Add("Text", Me.DataSource, "Diem_thi", "{0:n1}")
        TBCMH.DataBindings.Add("Text", Me.DataSource, "TBCMH", "{0:n1}")
        Bang_chu.DataBindings.Add("Text", Me.DataSource, "TBCMH_Chu")

        Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        '--Footer---------
        Dim dv As DataView = CType(Me.DataSource, DataTable).DefaultView
        ' This count uses whatever RowFilter the view has at this point. The method leaves "1=1"
        ' on exit, so a later call starts from all rows.
        Dim tongSV As Integer = dv.Count
        ' The Integer is converted implicitly to the label text, as with the other counts below.
        Tong_so.Text = tongSV
        ' Each RowFilter assignment replaces the previous one, so "1=1" does not combine with the
        ' next filter. Only the second assignment decides the count.
        dv.RowFilter = "1=1"
        ' Rows whose TBCMH is null fail every comparison, so they count in tongSV but in no band.
        dv.RowFilter = "TBCMH<=0"
        Dim sl0 As Integer = dv.Count
        Dim tyle0 As Double
        ' The percentage is rounded to two decimals, away from zero: 3 of 40 gives 7.5, and 1 of 3
        ' gives 33.33. Without the tongSV > 0 guard, Double division by zero would give Infinity
        ' or NaN instead of 0.
        If tongSV > 0 And sl0 > 0 Then tyle0 = Round((sl0 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle0 = 0
        So_0.Text = sl0
        Ty_le0.Text = tyle0

        dv.RowFilter = "1=1"
        ' The bands are half-open intervals (n-1, n]: a TBCMH of exactly 1 falls here, and 1.05
        ' falls in the next band.
        dv.RowFilter = "TBCMH>0 and TBCMH<=1"
        Dim sl1 As Integer = dv.Count
        Dim tyle1 As Double
        If tongSV > 0 And sl1 > 0 Then tyle1 = Round((sl1 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle1 = 0
        So_1.Text = sl1
        Ty_le1.Text = tyle1


        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>1 and TBCMH<=2"
        Dim sl2 As Integer = dv.Count
        Dim tyle2 As Double
        If tongSV > 0 And sl2 > 0 Then tyle2 = Round((sl2 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle2 = 0
        So_2.Text = sl2
        Ty_le2.Text = tyle2

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>2 and TBCMH<=3"
        Dim sl3 As Integer = dv.Count
        Dim tyle3 As Double
        If tongSV > 0 And sl3 > 0 Then tyle3 = Round((sl3 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle3 = 0
        So_3.Text = sl3
        Ty_le3.Text = tyle3

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>3 and TBCMH<=4"
        Dim sl4 As Integer = dv.Count
        Dim tyle4 As Double
        If tongSV > 0 And sl4 > 0 Then tyle4 = Round((sl4 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle4 = 0
        So_4.Text = sl4
        Ty_le4.Text = tyle4

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>4 and TBCMH<=5"
        Dim sl5 As Integer = dv.Count
        Dim tyle5 As Double
        If tongSV > 0 And sl5 > 0 Then tyle5 = Round((sl5 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle5 = 0
        So_5.Text = sl5
        Ty_le5.Text = tyle5

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>5 and TBCMH<=6"
        Dim sl6 As Integer = dv.Count
        Dim tyle6 As Double
        If tongSV > 0 And sl6 > 0 Then tyle6 = Round((sl6 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle6 = 0
        So_6.Text = sl6
        Ty_le6.Text = tyle6

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>6 and TBCMH<=7"
        Dim sl7 As Integer = dv.Count
        Dim tyle7 As Double
        If tongSV > 0 And sl7 > 0 Then tyle7 = Round((sl7 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle7 = 0
        So_7.Text = sl7
        Ty_le7.Text = tyle7

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>7 and TBCMH<=8"
        Dim sl8 As Integer = dv.Count
        Dim tyle8 As Double
        If tongSV > 0 And sl8 > 0 Then tyle8 = Round((sl8 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle8 = 0
        So_8.Text = sl8
        Ty_le8.Text = tyle8

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>8 and TBCMH<=9"
        Dim sl9 As Integer = dv.Count
        Dim tyle9 As Double
        If tongSV > 0 And sl9 > 0 Then tyle9 = Round((sl9 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle9 = 0
        So_9.Text = sl9
        Ty_le9.Text = tyle9

        dv.RowFilter = "1=1"
        ' This is the highest band, so a TBCMH above 10 is counted by no band.
        dv.RowFilter = "TBCMH>9 and TBCMH<=10"
        Dim sl10 As Integer = dv.Count
        Dim tyle10 As Double
        If tongSV > 0 And sl10 > 0 Then tyle10 = Round((sl10 * 100) / tongSV, 2, MidpointRounding.AwayFromZero) Else tyle10 = 0
        So_10.Text = sl10
        Ty_le10.Text = tyle10


        ''---thống kê---------------
        dv.RowFilter = "1=1"
        ' The absence total is the P rows plus the V rows, so it equals Co_ly_do plus Khong_ly_do
        ' whenever each row has a single code.
        dv.RowFilter = "Ghi_chu='P' or Ghi_chu='V'"
        Vang_mat.Text = dv.Count

        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='P'"
        Co_ly_do.Text = dv.Count

        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='V'"
        Khong_ly_do.Text = dv.Count

        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='K'"
        ' Rows coded 'K' are counted separately and are not part of Vang_mat.
        Khong_DKDT.Text = dv.Count

        ' Resetting the filter leaves the table's shared DefaultView showing every row after
        ' return, not just the 'K' rows.
        dv.RowFilter = "1=1"

    End Sub

    ''' <summary>
    ''' This runs before each detail row prints, so TT shows 1, 2, 3… in print order.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' count is only incremented here, so the numbering carries on across document rebuilds
        ' unless something sets it back.
        count += 1
        TT.Text = count
    End Sub

End Class
