' Lays out and fills a per-student report row at run time. For the component marks (rows of dvTP)
' and the exam marks (rows of dvThi) it adds one caption label to FootLabelTP or FootLabelThi and
' one bound cell to DataRowTP or DataRowThi per column. The column count is the number of distinct
' Nhom values, collected in a '#'-delimited string. Each band's width is split evenly by that
' count. Captions and cells are walked in the same row order with a counter reset between the
' passes, so caption k sits above cell k. Next the fixed student fields are bound, then the
' DefaultView of the DataSource table is filtered again and again to count students per TBCMH band
' and per Ghi_chu code.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc
    Inherits XtraReport

    ''' <summary>
    ''' Must run after DataSource, dvTP and dvThi are set, since it reads them all. Each call adds
    ''' another full set of labels and bindings to the bands.
    ''' </summary>
    Sub binding()
        ' Stays 0 when dvTP is Nothing, which skips the whole component-mark layout below.
        Dim n_nhom As Integer = 0
        ' n0 to n9 count students per TBCMH band, and n02 holds the band above 9 up to 10. The
        ' tyLe values and ty_le02 are the matching percentages.
        Dim n0, n02, n1, n2, n3, n4, n5, n6, n7, n8, n9 As Integer
        Dim tyLe0, tyLe1, tyLe2, tyLe3, tyLe4, tyLe5, tyLe6, tyLe7, tyLe8, tyLe9, ty_le02 As Double
        Dim dohoa As String
        Dim i As Integer
        Dim WidthText, WidthLabel, WidthLabelTotal As Double
        Dim s As String
        Dim j, cot As Integer
        Dim QuayTron As String

        If Not dvTP Is Nothing Then
            ' Seen-set of Nhom values, delimited on both sides so only whole values match. For
            ' values 1 and 12 it becomes "#1#12#", where "#1#" is found but "#2#" is not.
            dohoa = "#"
            For i = 0 To dvTP.Count - 1
                If dohoa.IndexOf("#" & dvTP(i).Item("Nhom").ToString & "#") < 0 Then
                    n_nhom += 1
                    dohoa += dvTP(i).Item("Nhom").ToString & "#"
                End If
            Next i
        End If

        If n_nhom > 0 Then
            If n_nhom >= 1 Then
                ' Every column gets the same width. For example, a 300-wide band with 3 groups
                ' gives 100 per column.
                WidthLabel = FootLabelTP.WidthF / n_nhom

                QuayTron = "#"
                For i = 1 To dvTP.Count
                    Dim lblCaption As New XRLabel
                    ' A Chuyen_can row gets its own column captioned by Ky_hieu. Other rows share
                    ' one column per Nhom, and only the first row of each group adds a caption,
                    ' tracked in QuayTron. Every row is walked; cot counts the columns placed so far.
                    If dvTP(i - 1).Row.Item("Chuyen_can") Then
                        lblCaption.Text = dvTP(i - 1).Row.Item("Ky_hieu") & vbCrLf & dvTP(i - 1).Row.Item("Ty_le_nhom").ToString & "%"
                        lblCaption.Multiline = True
                        lblCaption.WidthF = WidthLabel
                        lblCaption.HeightF = FootLabelTP.HeightF
                        cot += 1
                        ' Point takes integers, so the Double offset is converted. With a width of
                        ' 100/3, column 2 starts at 33 rather than 33.33.
                        Dim bottomLeft1 As New Point((cot - 1) * WidthLabel, 0)
                        lblCaption.LocationF = bottomLeft1
                        lblCaption.TextAlignment = TextAlignment.MiddleCenter
                        lblCaption.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        FootLabelTP.Controls.Add(lblCaption)
                    Else
                        If QuayTron.IndexOf("#" & dvTP(i - 1).Row.Item("Nhom").ToString & "#") < 0 Then
                            ' Group captions put two line breaks between name and weight, while
                            ' the Chuyen_can caption above uses one.
                            lblCaption.Text = dvTP(i - 1).Row.Item("Ten_nhom") & vbCrLf & vbCrLf & dvTP(i - 1).Row.Item("Ty_le_nhom").ToString & "%"
                            lblCaption.WidthF = WidthLabel
                            lblCaption.HeightF = FootLabelTP.HeightF
                            lblCaption.Multiline = True
                            cot += 1
                            Dim bottomLeft1 As New Point((cot - 1) * WidthLabel, 0)
                            lblCaption.LocationF = bottomLeft1
                            lblCaption.TextAlignment = TextAlignment.MiddleCenter
                            lblCaption.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            FootLabelTP.Controls.Add(lblCaption)
                            ' Marks this group as captioned, so later rows of the same Nhom create
                            ' a label that is never added to the band.
                            QuayTron = QuayTron & dvTP(i - 1).Row.Item("Nhom").ToString & "#"
                        End If
                    End If
                    lblCaption.Angle = 0
                Next i

                ' The data pass keeps its own seen-set in s. It restarts cot at 0 so each cell
                ' lands at the same x as its caption from the loop above.
                s = "#"
                cot = 0
                ' Uses DataRowTP's width rather than the caption band's width. The cells line up
                ' with the captions only when both bands are equally wide.
                WidthText = DataRowTP.WidthF / n_nhom
                For j = 1 To dvTP.Count
                    Dim lblData As New XRLabel
                    If dvTP(j - 1).Row.Item("Chuyen_can") Then
                        lblData.WidthF = WidthText
                        lblData.HeightF = DataRowTP.HeightF
                        cot += 1
                        Dim bottomLeft1 As New Point(WidthText * (cot - 1), 0)
                        lblData.LocationF = bottomLeft1
                        lblData.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        ' The cell whose counter reaches the group count drops its right border.
                        ' Every other cell keeps it as a column divider.
                        If cot = n_nhom Then
                            lblData.Borders = BorderSide.None
                        End If
                        ' Binds to the data field whose name is this row's Ky_hieu value, shown
                        ' with one decimal, so 7 prints as "7.0".
                        lblData.DataBindings.Add("Text", Me.DataSource, dvTP(j - 1).Row.Item("Ky_hieu"), "{0:n1}")
                        lblData.TextAlignment = TextAlignment.MiddleCenter
                        DataRowTP.Controls.Add(lblData)
                    Else
                        If s.IndexOf("#" & dvTP(j - 1).Row.Item("Nhom").ToString & "#") < 0 Then
                            lblData.WidthF = WidthText
                            lblData.HeightF = DataRowTP.HeightF
                            cot += 1
                            Dim bottomLeft1 As New Point(WidthText * (cot - 1), 0)
                            lblData.LocationF = bottomLeft1
                            lblData.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            If cot = n_nhom Then
                                lblData.Borders = BorderSide.None
                            End If
                            ' Grouped cells bind to a field named "Nhom" plus the group value.
                            ' Group 2, for example, reads column "Nhom2" of the DataSource.
                            lblData.DataBindings.Add("Text", Me.DataSource, "Nhom" & dvTP(j - 1).Row.Item("Nhom").ToString, "{0:n1}")
                            lblData.TextAlignment = TextAlignment.MiddleCenter
                            DataRowTP.Controls.Add(lblData)

                            s = s & dvTP(j - 1).Row.Item("Nhom").ToString & "#"
                        End If
                    End If
                Next j
            End If
        End If

        ' Exam columns follow the same two passes as the component marks, with FootLabelThi,
        ' DataRowThi and field prefix "Nhom_thi".
        If dvThi.Count > 0 Then
            ' Distinct Nhom count among dvThi rows, found with the same '#'-delimited seen-set.
            Dim n_nhom1 As Integer = 0
            If Not dvThi Is Nothing Then
                dohoa = "#"
                For i = 0 To dvThi.Count - 1
                    If dohoa.IndexOf("#" & dvThi(i).Item("Nhom").ToString & "#") < 0 Then
                        n_nhom1 += 1
                        dohoa += dvThi(i).Item("Nhom").ToString & "#"
                    End If
                Next i
            End If

            If n_nhom1 > 0 Then
                If n_nhom1 >= 1 Then
                    ' The seen-set and column counter restart here, because the component-mark
                    ' passes above left both in use.
                    dohoa = "#"
                    cot = 0
                    WidthLabel = FootLabelThi.WidthF / n_nhom1
                    For i = 1 To dvThi.Count
                        Dim lblCaption As New XRLabel
                        If dvThi(i - 1).Row.Item("Chuyen_can") Then
                            lblCaption.Text = dvThi(i - 1).Row.Item("Ky_hieu") & vbCrLf & dvThi(i - 1).Row.Item("Ty_le_nhom").ToString & "%"
                            lblCaption.Multiline = True
                            lblCaption.WidthF = WidthLabel
                            lblCaption.HeightF = FootLabelThi.HeightF
                            cot += 1
                            Dim bottomLeft1 As New Point((cot - 1) * WidthLabel, 0)
                            lblCaption.LocationF = bottomLeft1
                            lblCaption.TextAlignment = TextAlignment.MiddleCenter
                            lblCaption.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            FootLabelThi.Controls.Add(lblCaption)
                        Else
                            If dohoa.IndexOf("#" & dvThi(i - 1).Row.Item("Nhom").ToString & "#") < 0 Then
                                ' Exam group captions use a single line break between the group
                                ' name and its weight.
                                lblCaption.Text = dvThi(i - 1).Row.Item("Ten_nhom") & vbCrLf & dvThi(i - 1).Row.Item("Ty_le_nhom").ToString & "%"
                                lblCaption.Multiline = True
                                lblCaption.WidthF = WidthLabel
                                lblCaption.HeightF = FootLabelThi.HeightF
                                cot += 1
                                Dim bottomLeft1 As New Point((cot - 1) * WidthLabel, 0)
                                lblCaption.LocationF = bottomLeft1
                                lblCaption.TextAlignment = TextAlignment.MiddleCenter
                                lblCaption.Borders = BorderSide.Right
                                FootLabelThi.Controls.Add(lblCaption)
                                dohoa = dohoa & dvThi(i - 1).Row.Item("Nhom").ToString & "#"
                            End If
                        End If
                        lblCaption.Angle = 0
                    Next i

                    ' Reset again so the data pass places cells in the same order and at the same
                    ' offsets as the captions.
                    dohoa = "#"
                    cot = 0
                    ' Column width is taken from DataRowThi's width divided by the distinct exam
                    ' group count.
                    WidthText = DataRowThi.WidthF / n_nhom1
                    For j = 1 To dvThi.Count
                        Dim lblData As New XRLabel
                        If dvThi(j - 1).Row.Item("Chuyen_can") Then
                            lblData.WidthF = WidthText
                            lblData.HeightF = DataRowThi.HeightF
                            cot += 1
                            Dim bottomLeft1 As New Point(WidthText * (cot - 1), 0)
                            lblData.LocationF = bottomLeft1
                            lblData.Borders = BorderSide.Right
                            If cot = n_nhom1 Then
                                lblData.Borders = BorderSide.None
                            End If
                            lblData.DataBindings.Add("Text", Me.DataSource, dvThi(j - 1).Row.Item("Ky_hieu"), "{0:n1}")
                            lblData.TextAlignment = TextAlignment.MiddleCenter
                            DataRowThi.Controls.Add(lblData)
                        Else
                            If dohoa.IndexOf("#" & dvThi(j - 1).Row.Item("Nhom").ToString & "#") < 0 Then
                                lblData.WidthF = WidthText
                                lblData.HeightF = DataRowThi.HeightF
                                cot += 1
                                Dim bottomLeft1 As New Point(WidthText * (cot - 1), 0)
                                lblData.LocationF = bottomLeft1
                                lblData.Borders = BorderSide.Right
                                If cot = n_nhom1 Then
                                    lblData.Borders = BorderSide.None
                                End If
                                ' Exam group cells bind to "Nhom_thi" plus the group value, for
                                ' example "Nhom_thi1" for group 1.
                                lblData.DataBindings.Add("Text", Me.DataSource, "Nhom_thi" & dvThi(j - 1).Row.Item("Nhom").ToString, "{0:n1}")
                                lblData.TextAlignment = TextAlignment.MiddleCenter
                                DataRowThi.Controls.Add(lblData)
                                dohoa = dohoa & dvThi(j - 1).Row.Item("Nhom").ToString & "#"
                            End If
                        End If
                    Next j
                End If
            End If
        Else
            Dim iiii As Integer
            iiii = 0

            If Not dvThi Is Nothing Then
                iiii = dvThi.Count
            End If

            ' In this layout every dvThi row is its own column, positioned by its index rather
            ' than by a group counter. Both branches caption with Ky_hieu and bind to the field
            ' named by Ky_hieu.
            If iiii > 0 Then
                If iiii >= 1 Then
                    WidthLabel = FootLabelThi.WidthF / iiii

                    For i = 1 To iiii
                        Dim lblCaption As New XRLabel
                        If dvThi(i - 1).Row.Item("Chuyen_can") Then
                            lblCaption.Text = dvThi(i - 1).Row.Item("Ky_hieu")
                            lblCaption.WidthF = WidthLabel
                            lblCaption.HeightF = FootLabelThi.HeightF
                            Dim bottomLeft1 As New Point((i - 1) * WidthLabel, 0)
                            lblCaption.LocationF = bottomLeft1
                            lblCaption.TextAlignment = TextAlignment.MiddleCenter
                            lblCaption.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            FootLabelThi.Controls.Add(lblCaption)
                        Else
                            lblCaption.Text = dvThi(i - 1).Row.Item("Ky_hieu")
                            lblCaption.WidthF = WidthLabel
                            lblCaption.HeightF = FootLabelThi.HeightF
                            Dim bottomLeft1 As New Point((i - 1) * WidthLabel, 0)
                            lblCaption.LocationF = bottomLeft1
                            lblCaption.TextAlignment = TextAlignment.MiddleCenter
                            lblCaption.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            FootLabelThi.Controls.Add(lblCaption)
                        End If
                        lblCaption.Angle = 0
                    Next i

                    ' Each cell takes an equal share of DataRowThi's width.
                    WidthLabelTotal = DataRowThi.WidthF / iiii
                    For j = 1 To iiii
                        Dim lblData As New XRLabel
                        If dvThi(j - 1).Row.Item("Chuyen_can") Then
                            lblData.WidthF = WidthLabelTotal
                            lblData.HeightF = DataRowThi.HeightF
                            Dim bottomLeft1 As New Point(WidthLabelTotal * (j - 1), 0)
                            lblData.LocationF = bottomLeft1
                            lblData.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            ' The last row's cell has no right border.
                            If j = iiii Then
                                lblData.Borders = DevExpress.XtraPrinting.BorderSide.None
                            End If
                            lblData.DataBindings.Add("Text", Me.DataSource, dvThi(j - 1).Row.Item("Ky_hieu"), "{0:n1}")
                            lblData.TextAlignment = TextAlignment.MiddleCenter
                            DataRowThi.Controls.Add(lblData)
                        Else
                            lblData.WidthF = WidthLabelTotal
                            lblData.HeightF = DataRowThi.HeightF
                            Dim bottomLeft1 As New Point(WidthLabelTotal * (j - 1), 0)
                            lblData.LocationF = bottomLeft1
                            lblData.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            If j = iiii Then
                                lblData.Borders = DevExpress.XtraPrinting.BorderSide.None
                            End If
                            lblData.DataBindings.Add("Text", Me.DataSource, dvThi(j - 1).Row.Item("Ky_hieu"), "{0:n1}")
                            lblData.TextAlignment = TextAlignment.MiddleCenter
                            DataRowThi.Controls.Add(lblData)
                        End If
                    Next j
                End If
            End If
        End If

        ' Fixed per-student fields are bound by column name. These columns must exist in the
        ' DataSource for the bindings to resolve.
        Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")
        Diem_chu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        ' The exam band itself also shows Diem_thi with one decimal, alongside the labels added to
        ' it above.
        DataRowThi.DataBindings.Add("Text", Me.DataSource, "Diem_thi", "{0:n1}")
        TBCMH.DataBindings.Add("Text", Me.DataSource, "TBCMH", "{0:n1}")
        Bang_chu.DataBindings.Add("Text", Me.DataSource, "TBCMH_Chu")
        Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        'Số Zê ro
        Dim dv As DataView = DirectCast(Me.DataSource, DataTable).DefaultView
        Dim iTong As Integer = dv.Count
        ' The total is taken before any filter is set, so it counts every row in the view.
        Tong_so.Text = iTong
        ' "1=1" is true for every row, so setting it clears the previous band filter before the
        ' next one is applied.
        dv.RowFilter = "1=1"

        ' Band 0 holds averages of 0 or below; (0,1] is band 1.
        dv.RowFilter = "TBCMH<=0"
        n0 = dv.Count
        ' The iTong guard keeps the division from running on an empty table. An empty band reports
        ' 0 without dividing.
        If iTong > 0 And n0 > 0 Then
            ' Percent of all rows, rounded to two places with halves away from zero. For example,
            ' 1 of 3 gives 33.33 and 2 of 3 gives 66.67.
            tyLe0 = Math.Round((n0 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe0 = 0
        End If
        So_0.Text = n0
        Ty_le0.Text = tyLe0
        dv.RowFilter = "1=1"
        ' Each band is open below and closed above. A mark of exactly 1 lands here, and 1.01 lands
        ' in the next band.
        dv.RowFilter = "TBCMH>0 and TBCMH<=1"
        n1 = dv.Count
        If iTong > 0 And n1 > 0 Then
            tyLe1 = Math.Round((n1 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe1 = 0
        End If
        So_1.Text = n1
        Ty_le1.Text = tyLe1

        dv.RowFilter = "1=1"
        ' The same pattern repeats up the scale. Each band's count and percentage go to the So_
        ' and Ty_le_ labels numbered by its upper bound.
        dv.RowFilter = "TBCMH>1 and TBCMH<=2"
        n2 = dv.Count
        If iTong > 0 And n2 > 0 Then
            tyLe2 = Math.Round((n2 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe2 = 0
        End If
        So_2.Text = n2
        Ty_le2.Text = tyLe2

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>2 and TBCMH<=3"
        n3 = dv.Count
        If iTong > 0 And n3 > 0 Then
            tyLe3 = Math.Round((n3 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe3 = 0
        End If
        So_3.Text = n3
        Ty_le3.Text = tyLe3

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>3 and TBCMH<=4"
        n4 = dv.Count
        If iTong > 0 And n4 > 0 Then
            tyLe4 = Math.Round((n4 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe4 = 0
        End If
        So_4.Text = n4
        Ty_le4.Text = tyLe4

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>4 and TBCMH<=5"
        n5 = dv.Count
        If iTong > 0 And n5 > 0 Then
            tyLe5 = Math.Round((n5 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe5 = 0
        End If
        So_5.Text = n5
        Ty_le5.Text = tyLe5

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>5 and TBCMH<=6"
        n6 = dv.Count
        If iTong > 0 And n6 > 0 Then
            tyLe6 = Math.Round((n6 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe6 = 0
        End If
        So_6.Text = n6
        Ty_le6.Text = tyLe6

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>6 and TBCMH<=7"
        n7 = dv.Count
        If iTong > 0 And n7 > 0 Then
            tyLe7 = Math.Round((n7 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe7 = 0
        End If
        So_7.Text = n7
        Ty_le7.Text = tyLe7

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>7 and TBCMH<=8"
        n8 = dv.Count
        If iTong > 0 And n8 > 0 Then
            tyLe8 = Math.Round((n8 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe8 = 0
        End If
        So_8.Text = n8
        Ty_le8.Text = tyLe8

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>8 and TBCMH<=9"
        n9 = dv.Count
        If iTong > 0 And n9 > 0 Then
            tyLe9 = Math.Round((n9 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            tyLe9 = 0
        End If
        So_9.Text = n9
        Ty_le9.Text = tyLe9

        dv.RowFilter = "1=1"
        ' This is the top band. A TBCMH above 10 matches no band filter, so it is counted only in
        ' the total.
        dv.RowFilter = "TBCMH>9 and TBCMH<=10"
        n02 = dv.Count
        If iTong > 0 And n02 > 0 Then
            ' Same rounding as the other bands. For example, 3 of 40 students gives 7.5.
            ty_le02 = Math.Round((n02 * 100) / iTong, 2, MidpointRounding.AwayFromZero)
        Else
            ty_le02 = 0
        End If
        So_10.Text = n02
        Ty_le10.Text = ty_le02

        dv.RowFilter = "1=1"
        ' Total absences count both P and V codes, so this figure equals Co_ly_do plus
        ' Khong_ly_do.
        dv.RowFilter = "Ghi_chu='P' or Ghi_chu='V'"
        Vang_mat.Text = dv.Count

        dv.RowFilter = "1=1"
        ' Only rows whose Ghi_chu is exactly the single code P are counted.
        dv.RowFilter = "Ghi_chu='P'"
        Co_ly_do.Text = dv.Count
        '"Vắng có lý do"
        dv.RowFilter = "1=1"
        ' V rows counted alone give the second part of the absence total above.
        dv.RowFilter = "Ghi_chu='V'"
        Khong_ly_do.Text = dv.Count
        '"Vắng không lý do"
        dv.RowFilter = "1=1"
        ' K rows are counted on their own and are not included in Vang_mat. The filter is then
        ' reset to "1=1", leaving the default view unfiltered after this method.
        dv.RowFilter = "Ghi_chu='K'"
        Khong_DKDT.Text = dv.Count
        '"Không đủ điều kiện dự thi"

        dv.RowFilter = "1=1"
    End Sub

End Class
