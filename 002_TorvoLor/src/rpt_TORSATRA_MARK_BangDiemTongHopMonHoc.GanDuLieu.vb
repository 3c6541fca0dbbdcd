' Builds a subject grade summary report at run time. binding lays out one footer label for each
' row of dv, side by side, and one matching data-bound label for each of them in the DataRow band.
' It then binds the fixed student fields. Finally it counts the rows of the DataView data source
' by TBCMH score band and by Ghi_chu code to fill the summary labels. binding reads Me.DataSource
' as it runs, so the data source has to be set to a DataView before the call. The two BeforePrint
' handlers share the count field, which numbers the printed detail rows.
Partial Public Class rpt_TORSATRA_MARK_BangDiemTongHopMonHoc
    Inherits DevExpress.XtraReports.UI.XtraReport
#Region " Report Controls "
#End Region

    ''' <summary>
    ''' Each call adds new labels to FootLabel and DataRow, and each call adds more bindings to the
    ''' fixed controls.
    ''' </summary>
    Public Sub binding()


        ''Lay thong tin chuyen can day len header  
        Dim record As Integer = 0
        ' When dv is Nothing, record stays 0, so no dynamic columns are built and only the fixed
        ' bindings and counts below run.
        If Not (dv Is Nothing) Then
            record = dv.Count
        End If

        If record > 0 Then
            If record >= 1 Then
                Dim w_ As Double = 0
                ' Columns split the footer width evenly. For example, a width of 300 with 4 rows
                ' gives 75 each, at x = 0, 75, 150 and 225.
                w_ = FootLabel.WidthF / record
                For i As Integer = 1 To record
                    Dim Value As New DevExpress.XtraReports.UI.XRLabel
                    If CBool(dv(i - 1).Row("Chuyen_can")) = True Then
                        Value.Text = dv(i - 1).Row("Ky_hieu")
                        Value.WidthF = w_
                        Value.HeightF = FootLabel.HeightF
                        ' CInt rounds the float offset to a whole x. For example, w_ = 33.33 and i
                        ' = 3 give CInt(66.66) = 67.
                        Value.LocationF = New Point(CInt((i - 1) * w_), 0)
                        Value.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        Value.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        FootLabel.Controls.Add(Value)
                    Else
                        Value.Text = dv(i - 1).Row("Ky_hieu")
                        Value.WidthF = w_
                        Value.HeightF = FootLabel.HeightF
                        Value.LocationF = New Point(CInt((i - 1) * w_), 0)
                        Value.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        Value.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        FootLabel.Controls.Add(Value)
                    End If
                    ' Angle 0 is set after either branch, so every column header prints unrotated.
                    Value.Angle = 0
                Next i

                ' databinding
                Dim w As Double = 0
                ' Detail columns use the same split over DataRow's width. They line up with the
                ' footer labels only when both bands have equal widths.
                w = DataRow.WidthF / record
                For i As Integer = 1 To record
                    Dim Value As New DevExpress.XtraReports.UI.XRLabel
                    If CBool(dv(i - 1).Row("Chuyen_can")) = True Then
                        Value.WidthF = w
                        Value.HeightF = DataRow.HeightF
                        Value.LocationF = New Point(CInt((i - 1) * w), 0)
                        Value.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        ' Every data column has a right border except the last one.
                        If i = record Then Value.Borders = DevExpress.XtraPrinting.BorderSide.None
                        ' The row's Ky_hieu value is used as the data member name. The data source
                        ' therefore needs a column with that exact name, shown with one decimal
                        ' place.
                        Value.DataBindings.Add("Text", DataSource, dv(i - 1).Row("Ky_hieu"), "{0:n1}")
                        Value.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        DataRow.Controls.Add(Value)
                    Else
                        Value.WidthF = w
                        Value.HeightF = DataRow.HeightF
                        Value.LocationF = New Point(CInt((i - 1) * w), 0)
                        Value.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        If i = record Then Value.Borders = DevExpress.XtraPrinting.BorderSide.None
                        Value.DataBindings.Add("Text", DataSource, dv(i - 1).Row("Ky_hieu"), "{0:n1}")
                        Value.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        DataRow.Controls.Add(Value)
                    End If
                Next i
            End If
        End If


        ' These fixed controls bind to fixed column names of the same data source. The two score
        ' fields also use one-decimal formatting.
        Me.Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        Me.Diem_chu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        Me.Diem_thi.DataBindings.Add("Text", Me.DataSource, "Diem_thi", "{0:n1}")
        Me.TBCMH.DataBindings.Add("Text", Me.DataSource, "TBCMH", "{0:n1}")
        Me.Bang_chu.DataBindings.Add("Text", Me.DataSource, "TBCMH_Chu")
        Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        Dim dt As DataView
        Dim tong As Integer, _0 As Integer, _1 As Integer, _2 As Integer, _3 As Integer, _4 As Integer, _5 As Integer, _6 As Integer, _7 As Integer, _8 As Integer, _9 As Integer, _10 As Integer
        Dim ty_le_0 As Double, ty_le_1 As Double, ty_le_2 As Double, ty_le_3 As Double, ty_le_4 As Double, ty_le_5 As Double, ty_le_6 As Double, ty_le_7 As Double, ty_le_8 As Double, ty_le_9 As Double, ty_le_10 As Double
        ' The same DataView is filtered over and over below. Each Count therefore reflects only
        ' the RowFilter set just before it.
        dt = Me.DataSource
        ' tong is taken under whatever filter the view already has, before this method sets any
        ' filter.
        tong = dt.Count
        Me.Tong_so.Text = tong
        dt.RowFilter = "1=1"

        ' The bands are half-open (k-1, k]. For example, a TBCMH of 4.0 falls in band 4 and 4.05
        ' in band 5. Everything at or below 0 falls in band 0, and a TBCMH above 10 falls in no
        ' band.
        dt.RowFilter = "TBCMH<=0"
        _0 = dt.Count
        ' The check on tong avoids dividing by zero when there are no rows. For example, 3 of 40
        ' gives 7.5 and 1 of 3 gives 33.33, with midpoints rounded away from zero.
        If ((tong > 0) And (_0 > 0)) Then
            ty_le_0 = Math.Round((_0 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_0 = 0
        End If
        Me.So_0.Text() = _0
        Me.Ty_le0.Text() = ty_le_0

        ' Resetting to "1=1" before each new filter puts every row back into view, so bands are
        ' counted independently and not inside one another.
        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>0 and TBCMH<=1"
        _1 = dt.Count
        If ((tong > 0) And (_1 > 0)) Then
            ty_le_1 = Math.Round((_1 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_1 = 0
        End If
        Me.So_1.Text() = _1
        Me.Ty_le1.Text() = ty_le_1

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>1 and TBCMH<=2"
        _2 = dt.Count
        If ((tong > 0) And (_2 > 0)) Then
            ty_le_2 = Math.Round((_2 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_2 = 0
        End If
        Me.So_2.Text() = _2
        Me.Ty_le2.Text() = ty_le_2

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>2 and TBCMH<=3"
        _3 = dt.Count
        If ((tong > 0) And (_3 > 0)) Then
            ty_le_3 = Math.Round((_3 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_3 = 0
        End If
        Me.So_3.Text() = _3
        Me.Ty_le3.Text() = ty_le_3

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>3 and TBCMH<=4"
        _4 = dt.Count
        If ((tong > 0) And (_4 > 0)) Then
            ty_le_4 = Math.Round((_4 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_4 = 0
        End If
        Me.So_4.Text() = _4
        Me.Ty_le4.Text() = ty_le_4

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>4 and TBCMH<=5"
        _5 = dt.Count
        If ((tong > 0) And (_5 > 0)) Then
            ty_le_5 = Math.Round((_5 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_5 = 0
        End If
        Me.So_5.Text() = _5
        Me.Ty_le5.Text() = ty_le_5

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>5 and TBCMH<=6"
        _6 = dt.Count
        If ((tong > 0) And (_6 > 0)) Then
            ty_le_6 = Math.Round((_6 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_6 = 0
        End If
        Me.So_6.Text() = _6
        Me.Ty_le6.Text() = ty_le_6


        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>6 and TBCMH<=7"
        _7 = dt.Count
        If ((tong > 0) And (_7 > 0)) Then
            ty_le_7 = Math.Round((_7 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_7 = 0
        End If
        Me.So_7.Text() = _7
        Me.Ty_le7.Text() = ty_le_7

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>7 and TBCMH<=8"
        _8 = dt.Count
        If ((tong > 0) And (_8 > 0)) Then
            ty_le_8 = Math.Round((_8 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_8 = 0
        End If
        Me.So_8.Text() = _8
        Me.Ty_le8.Text() = ty_le_8

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>8 and TBCMH<=9"
        _9 = dt.Count
        If ((tong > 0) And (_9 > 0)) Then
            ty_le_9 = Math.Round((_9 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_9 = 0
        End If
        Me.So_9.Text() = _9
        Me.Ty_le9.Text() = ty_le_9

        dt.RowFilter = "1=1"
        dt.RowFilter = "TBCMH>9 and TBCMH<=10"
        _10 = dt.Count
        If ((tong > 0) And (_10 > 0)) Then
            ty_le_10 = Math.Round((_10 * 100) / tong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le_10 = 0
        End If
        Me.So_10.Text() = _10
        Me.Ty_le10.Text() = ty_le_10

        dt.RowFilter = "1=1"
        ' The absence total counts rows coded P or V. The next two counts split that total into P
        ' and V.
        dt.RowFilter = "Ghi_chu='P' or Ghi_chu='V'"
        Me.Vang_mat.Text() = dt.Count


        dt.RowFilter = "1=1"
        dt.RowFilter = "Ghi_chu='P'"
        Me.Co_ly_do.Text() = dt.Count

        dt.RowFilter = "1=1"
        dt.RowFilter = "Ghi_chu='V'"
        Me.Khong_ly_do.Text() = dt.Count

        dt.RowFilter = "1=1"
        ' Rows coded K are counted on their own and are not part of the absence total above.
        dt.RowFilter = "Ghi_chu='K'"
        Me.Khong_DKDT.Text() = dt.Count

        ' The view is left with the match-all filter, so the report prints every row and not the
        ' last band's subset.
        dt.RowFilter = "1=1"

    End Sub
    ''' <summary>
    ''' Resetting on the report's BeforePrint starts the numbering at 1 each time the document is
    ''' generated.
    ''' </summary>
    Private Sub ResetRowCount(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Each new document numbers its rows from 1 again.
        count = 0
    End Sub
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Each detail band print advances the shared counter by one, so TT shows 1, 2, 3 and so on
        ' down the report.
        count = count + 1
        Me.TT.Text() = count
    End Sub

End Class
