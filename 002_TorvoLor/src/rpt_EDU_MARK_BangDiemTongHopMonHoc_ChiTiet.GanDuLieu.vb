' Builds the grade-detail layout and summary figures of a per-student subject report at run time.
' binding first lays out one header label and one bound data cell per row of dv, splitting the
' footer and detail widths evenly, then binds the fixed student columns. It then fills the summary
' labels by repeatedly filtering the default view of the report's DataTable on the average TBCMH
' and the note code Ghi_chu. It needs DataSource (a DataTable) and dv set before it runs.
' Detail_BeforePrint numbers the printed rows through a class-level counter.
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_ChiTiet
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Lays out and binds the report; if dv is Nothing or empty no component columns are added, but
    ''' the fixed bindings and summary counts are still produced.
    ''' </summary>
    Sub binding()
        Dim count As Integer = 0
        If Not dv Is Nothing Then
            count = dv.Count
        End If
        If count > 0 Then
            If count >= 1 Then
                Dim CountLabel As Double
                ' Each header label gets an equal share of the footer width, e.g. a width of 300
                ' with 4 rows in dv gives labels 75 wide at x = 0, 75, 150, 225.
                CountLabel = Me.FootLabel.WidthF / count
                For Index As Integer = 1 To count
                    Dim labCC_Klh As New XRLabel
                    ' Both branches build the same label, so Chuyen_can does not change the layout
                    ' here.
                    If CBool(dv.Item(Index - 1).Row.Item("Chuyen_can")) Then
                        ' The label shows the Ky_hieu value over its Ty_le_nhom weight with a
                        ' percent sign, e.g. "X" on one line and "30%" on the next.
                        labCC_Klh.Text = dv.Item(Index - 1).Row.Item("Ky_hieu") & vbCrLf & dv.Item(Index - 1).Row.Item("Ty_le_nhom").ToString & "%"
                        labCC_Klh.Multiline = True
                        labCC_Klh.WidthF = CountLabel
                        labCC_Klh.HeightF = Me.FootLabel.HeightF
                        ' System.Drawing.Point takes whole numbers, so fractional offsets are
                        ' rounded while widths stay fractional, e.g. width 100 over 3 rows gives x
                        ' = 0, 33, 67.
                        labCC_Klh.LocationF = New System.Drawing.Point((Index - 1) * CountLabel, 0)
                        labCC_Klh.TextAlignment = TextAlignment.MiddleCenter
                        labCC_Klh.Borders = BorderSide.Right
                        Me.FootLabel.Controls.Add(labCC_Klh)
                    Else
                        labCC_Klh.Text = dv.Item(Index - 1).Row.Item("Ky_hieu") & vbCrLf & dv.Item(Index - 1).Row.Item("Ty_le_nhom").ToString & "%"
                        labCC_Klh.Multiline = True
                        labCC_Klh.WidthF = CountLabel
                        labCC_Klh.HeightF = Me.FootLabel.HeightF
                        labCC_Klh.LocationF = New System.Drawing.Point((Index - 1) * CountLabel, 0)
                        labCC_Klh.TextAlignment = TextAlignment.MiddleCenter
                        labCC_Klh.Borders = BorderSide.Right
                        Me.FootLabel.Controls.Add(labCC_Klh)
                    End If
                    labCC_Klh.Angle = 0
                Next
            End If
            Dim CountDataLabel As Double
            ' The data cells split the detail row width the same way, so each cell lines up under
            ' its header only if FootLabel and DataRow have the same width.
            CountDataLabel = Me.DataRow.WidthF / count
            For Index As Integer = 1 To count
                Dim dataCC_Klh As New XRLabel
                If CBool(dv.Item(Index - 1).Row.Item("Chuyen_can")) Then

                    dataCC_Klh.WidthF = CountDataLabel
                    dataCC_Klh.HeightF = Me.DataRow.HeightF
                    dataCC_Klh.LocationF = New System.Drawing.Point((Index - 1) * CountDataLabel, 0)
                    dataCC_Klh.Borders = BorderSide.Right
                    ' The last cell drops its right border, so lines are drawn only between cells.
                    If Index = count Then
                        dataCC_Klh.Borders = BorderSide.None
                    End If
                    ' Binds to the data column whose name is this row's Ky_hieu value, so
                    ' DataSource must have one column per component code; values show with one
                    ' decimal, e.g. 7.46 as "7.5".
                    dataCC_Klh.DataBindings.Add("Text", Me.DataSource, dv.Item(Index - 1).Row.Item("Ky_hieu"), "{0:n1}")
                    dataCC_Klh.TextAlignment = TextAlignment.MiddleCenter
                    Me.DataRow.Controls.Add(dataCC_Klh)
                Else

                    dataCC_Klh.WidthF = CountDataLabel
                    dataCC_Klh.HeightF = Me.DataRow.HeightF
                    dataCC_Klh.LocationF = New System.Drawing.Point((Index - 1) * CountDataLabel, 0)
                    dataCC_Klh.Borders = BorderSide.Right
                    If Index = count Then
                        dataCC_Klh.Borders = BorderSide.None
                    End If
                    dataCC_Klh.DataBindings.Add("Text", Me.DataSource, dv.Item(Index - 1).Row.Item("Ky_hieu"), "{0:n1}")
                    dataCC_Klh.TextAlignment = TextAlignment.MiddleCenter
                    Me.DataRow.Controls.Add(dataCC_Klh)
                End If
            Next
        End If
        ' Fixed per-student columns; only Diem_thi and TBCMH get the one-decimal format, the
        ' others show as stored.
        Me.Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        Me.Diem_chu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        Me.Diem_thi.DataBindings.Add("Text", Me.DataSource, "Diem_thi", "{0:n1}")
        Me.TBCMH.DataBindings.Add("Text", Me.DataSource, "TBCMH", "{0:n1}")
        Me.Bang_chu.DataBindings.Add("Text", Me.DataSource, "TBCMH_Chu")
        Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")

        ' The cast requires DataSource to be a DataTable; every count below comes from filtering
        ' this one shared default view.
        Dim dvMain As DataView = CType(Me.DataSource, DataTable).DefaultView
        Dim sosv, sosv0, sosv1, sosv2, sosv3, sosv4, sosv5, sosv6, sosv7, sosv8, sosv9, sosv10 As Integer
        Dim tysv0, tysv1, tysv2, tysv3, tysv4, tysv5, tysv6, tysv7, tysv8, tysv9, tysv10 As Double
        ' The total is taken before any filter and is the divisor for every percentage.
        sosv = dvMain.Count
        Me.Tong_so.Text = sosv

        'Tinh tong so nguoi dat muc : < 1
        dvMain.RowFilter = "1=1"
        ' The first band takes all averages at or below zero, so negative values are counted here
        ' too.
        dvMain.RowFilter = "TBCMH<=0"
        sosv0 = dvMain.Count
        If sosv > 0 And sosv0 > 0 Then
            ' Percentage of all students rounded to two places, e.g. 7 of 30 gives 700 / 30 =
            ' 23.333… and shows as 23.33.
            tysv0 = Math.Round((sosv0 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv0 = 0
        End If
        Me.So_0.Text = sosv0
        Me.Ty_le0.Text = tysv0

        'Tinh tong so nguoi dat muc : 0-->1
        dvMain.RowFilter = "1=1"
        ' Each later band is open at its lower bound and closed at its upper one, so an average of
        ' exactly 1 counts here and not in the next band.
        dvMain.RowFilter = "TBCMH>0 and TBCMH<=1"
        sosv1 = dvMain.Count
        If sosv > 0 And sosv1 > 0 Then
            tysv1 = Math.Round((sosv1 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv1 = 0
        End If
        Me.So_1.Text = sosv1
        Me.Ty_le1.Text = tysv1

        'Tinh tong so nguoi dat muc : 1-->2
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>1 and TBCMH<=2"
        sosv2 = dvMain.Count
        If sosv > 0 And sosv2 > 0 Then
            tysv2 = Math.Round((sosv2 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv2 = 0
        End If
        Me.So_2.Text = sosv2
        Me.Ty_le2.Text = tysv2

        'Tinh tong so nguoi dat muc : 2-->3
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>2 and TBCMH<=3"
        sosv3 = dvMain.Count
        If sosv > 0 And sosv3 > 0 Then
            tysv3 = Math.Round((sosv3 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv3 = 0
        End If
        Me.So_3.Text = sosv3
        Me.Ty_le3.Text = tysv3

        'Tinh tong so nguoi dat muc : 3-->4
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>3 and TBCMH<=4"
        sosv4 = dvMain.Count
        If sosv > 0 And sosv4 > 0 Then
            tysv4 = Math.Round((sosv4 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv4 = 0
        End If
        Me.So_4.Text = sosv4
        Me.Ty_le4.Text = tysv4

        'Tinh tong so nguoi dat muc : 4-->5
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>4 and TBCMH<=5"
        sosv5 = dvMain.Count
        If sosv > 0 And sosv5 > 0 Then
            tysv5 = Math.Round((sosv5 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv5 = 0
        End If
        Me.So_5.Text = sosv5
        Me.Ty_le5.Text = tysv5

        'Tinh tong so nguoi dat muc : 5-->6
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>5 and TBCMH<=6"
        sosv6 = dvMain.Count
        If sosv > 0 And sosv6 > 0 Then
            tysv6 = Math.Round((sosv6 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv6 = 0
        End If
        Me.So_6.Text = sosv6
        Me.Ty_le6.Text = tysv6

        'Tinh tong so nguoi dat muc : 6-->7
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>6 and TBCMH<=7"
        sosv7 = dvMain.Count
        If sosv > 0 And sosv7 > 0 Then
            tysv7 = Math.Round((sosv7 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv7 = 0
        End If
        Me.So_7.Text = sosv7
        Me.Ty_le7.Text = tysv7

        'Tinh tong so nguoi dat muc : 7-->8
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>7 and TBCMH<=8"
        sosv8 = dvMain.Count
        If sosv > 0 And sosv8 > 0 Then
            tysv8 = Math.Round((sosv8 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv8 = 0
        End If
        Me.So_8.Text = sosv8
        Me.Ty_le8.Text = tysv8

        'Tinh tong so nguoi dat muc : 8-->9
        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "TBCMH>8 and TBCMH<=9"
        sosv9 = dvMain.Count
        If sosv > 0 And sosv9 > 0 Then
            tysv9 = Math.Round((sosv9 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv9 = 0
        End If
        Me.So_9.Text = sosv9
        Me.Ty_le9.Text = tysv9

        'Tinh tong so nguoi dat muc : 9-->10
        dvMain.RowFilter = "1=1"
        ' Averages above 10 fall into no band, so the band counts add up to the total only when
        ' every average is 10 or below.
        dvMain.RowFilter = "TBCMH>9 and TBCMH<=10"
        sosv10 = dvMain.Count
        If sosv > 0 And sosv10 > 0 Then
            tysv10 = Math.Round((sosv10 * 100) / sosv, 2, MidpointRounding.AwayFromZero)
        Else
            tysv10 = 0
        End If
        Me.So_10.Text = sosv10
        Me.Ty_le10.Text = tysv10

        dvMain.RowFilter = "1=1"
        ' Total absences count both codes together, so this figure equals the sum of the two
        ' counts that follow.
        dvMain.RowFilter = "Ghi_chu='P' or Ghi_chu='V'"
        Me.Vang_mat.Text = dvMain.Count

        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "Ghi_chu='P'"
        Me.Co_ly_do.Text = dvMain.Count

        dvMain.RowFilter = "1=1"
        dvMain.RowFilter = "Ghi_chu='V'"
        Me.Khong_ly_do.Text = dvMain.Count

        dvMain.RowFilter = "1=1"
        ' Rows with code K are counted separately and are not part of the absence total.
        dvMain.RowFilter = "Ghi_chu='K'"
        Me.Khong_DKDT.Text = dvMain.Count

        ' Clearing the filter leaves the shared default view showing all rows for anything that
        ' reads it afterwards.
        dvMain.RowFilter = "1=1"

    End Sub


    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Uses the class-level count, not the local one in binding, and adds one for each detail
        ' row printed, so TT shows a running row number.
        count = count + 1
        Me.TT.Text = count
    End Sub

End Class
