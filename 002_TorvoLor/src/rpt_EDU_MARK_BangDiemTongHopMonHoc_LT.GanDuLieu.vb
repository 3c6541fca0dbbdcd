' Builds the report's score columns at run time from dvTP, then binds the fixed student fields and
' fills the summary block with counts from the report's own rows. binding places one header label
' in FootLabelTP and one bound label in DataRowTP per column, so both rows get the same order and
' widths. It then filters the DataTable's DefaultView by TBCMH bands and Ghi_chu codes to count
' students. Detail_BeforePrint numbers each printed detail row through the shared count field.
' binding needs DataSource and dvTP set first, and must run before printing, since the labels and
' bindings it adds are read at print time.
Imports System.Drawing
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_LT
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub binding()
        Dim dv As DataView
        ' ntp is the number of distinct Nhom values in dvTP. It sets the slot width below and
        ' marks the last slot, whose right border is dropped.
        Dim ntp As Integer = 0
        If Not (dvTP Is Nothing) Then

            ' Each Nhom is wrapped in '#' delimiters so that a value is never found inside a
            ' longer one. For Nhom values 1, 12, 1 the list ends as "#1#12#" and ntp is 2.
            Dim _list As String = "#"
            For i As Integer = 0 To dvTP.Count - 1
                If _list.IndexOf("#" & dvTP.Item(i).Item("Nhom").ToString & "#") < 0 Then
                    ntp += 1
                    _list &= dvTP.Item(i).Item("Nhom").ToString & "#"

                End If
            Next i
        End If
        ' If dvTP is Nothing or has no rows, ntp stays 0, so no dynamic columns are built and the
        ' width divisions below never divide by zero.
        If ntp > 0 Then

            If ntp >= 1 Then
                ' Slots share FootLabelTP's width equally. For example, a width of 300 with ntp =
                ' 3 gives slots 100 wide.
                Dim _w_tp As Double = FootLabelTP.WidthF / ntp
                Dim _lst As String = "#", _cot As Integer = 0
                ' Walks every row of dvTP; _cot counts the slots placed so far. Chuyen_can
                ' rows always get their own slot titled by Ky_hieu. Other rows add a slot only for
                ' the first row of their Nhom.
                For i As Integer = 1 To dvTP.Count
                    Dim _xrl As New DevExpress.XtraReports.UI.XRLabel
                    If CBool(dvTP.Item(i - 1).Row("Chuyen_can")) Then
                        _xrl.Text = dvTP(i - 1).Row("Ky_hieu") & vbCrLf & dvTP(i - 1).Row("Ty_le_nhom").ToString & "%"
                        _xrl.Multiline = True
                        _xrl.WidthF = _w_tp
                        _xrl.HeightF = FootLabelTP.HeightF
                        _cot += 1
                        ' The slot's left edge is (_cot - 1) times the slot width, so with slots
                        ' 100 wide the third slot starts at x = 200.
                        Dim _pos As New Point((_cot - 1) * _w_tp, 0)
                        _xrl.LocationF = _pos
                        _xrl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        _xrl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        Me.FootLabelTP.Controls.Add(_xrl)
                    Else
                        If _lst.IndexOf("#" & dvTP.Item(i - 1).Row("Nhom").ToString & "#") < 0 Then
                            _xrl.Text = dvTP(i - 1).Row("Ten_nhom") & vbCrLf & dvTP(i - 1).Row("Ty_le_nhom").ToString & "%"
                            _xrl.Multiline = True
                            _xrl.WidthF = _w_tp
                            _xrl.HeightF = FootLabelTP.HeightF
                            _cot += 1
                            Dim _pos As New Point((_cot - 1) * _w_tp, 0)
                            _xrl.LocationF = _pos
                            _xrl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _xrl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            Me.FootLabelTP.Controls.Add(_xrl)
                            _lst &= dvTP.Item(i - 1).Row("Nhom").ToString & "#"
                        End If
                    End If
                    ' The angle is set on every new label, including ones that are never added to
                    ' a container.
                    _xrl.Angle = 0
                Next i
                ' This second pass repeats the header's slot choice with its own Nhom list and
                ' counter, so each data label sits under its header.
                Dim _lstDTP As String = "#"
                Dim _w_dtp As Double = DataRowTP.WidthF / ntp
                _cot = 0
                For i As Integer = 1 To dvTP.Count
                    Dim _xrl As New DevExpress.XtraReports.UI.XRLabel
                    If CBool(dvTP.Item(i - 1).Row("Chuyen_can")) Then
                        _xrl.WidthF = _w_dtp
                        _xrl.HeightF = DataRowTP.HeightF
                        _cot += 1
                        Dim _pos As New Point((_cot - 1) * _w_dtp, 0)
                        _xrl.LocationF = _pos
                        _xrl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                        ' The slot whose number equals ntp loses its right border, so no line is
                        ' drawn on the container's edge.
                        If _cot = ntp Then _xrl.Borders = DevExpress.XtraPrinting.BorderSide.None
                        ' An attendance slot is bound to the DataSource column named by its
                        ' Ky_hieu value and shown with one decimal.
                        _xrl.DataBindings.Add("Text", Me.DataSource, CStr(dvTP.Item(i - 1).Row("Ky_hieu")), "{0:n1}")
                        _xrl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                        Me.DataRowTP.Controls.Add(_xrl)
                    Else
                        If _lstDTP.IndexOf("#" & dvTP.Item(i - 1).Row("Nhom").ToString & "#") < 0 Then
                            _xrl.WidthF = _w_dtp
                            _xrl.HeightF = DataRowTP.HeightF
                            _cot += 1
                            Dim _pos As New Point((_cot - 1) * _w_dtp, 0)
                            _xrl.LocationF = _pos
                            _xrl.Borders = DevExpress.XtraPrinting.BorderSide.Right
                            If _cot = ntp Then _xrl.Borders = DevExpress.XtraPrinting.BorderSide.None

                            ' A group slot is bound to a column named "Nhom" plus the group value,
                            ' so Nhom 2 reads column "Nhom2". No format string is passed, so the
                            ' value is shown unformatted.
                            _xrl.DataBindings.Add("Text", Me.DataSource, "Nhom" & dvTP.Item(i - 1).Row("Nhom").ToString)
                            _xrl.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            Me.DataRowTP.Controls.Add(_xrl)
                            _lstDTP &= dvTP.Item(i - 1).Row("Nhom").ToString & "#"
                        End If
                    End If

                Next
            End If
        End If

        ' These fixed fields are bound once and repeat for each detail row of the report.
        Ma_sv.DataBindings.Add("Text", Me.DataSource, "Ma_sv")
        Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Ten_lop.DataBindings.Add("Text", Me.DataSource, "Ten_lop")

        Diem_chu.DataBindings.Add("Text", Me.DataSource, "Diem_chu")
        DataRowThi.DataBindings.Add("Text", Me.DataSource, "Diem_thi", "{0:n1}")
        TBCMH.DataBindings.Add("Text", Me.DataSource, "TBCMH", "{0:n1}")
        Bang_chu.DataBindings.Add("Text", Me.DataSource, "TBCMH_Chu")

        Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")

        ' The assignment needs DataSource to hold a DataTable. All the counting below goes through
        ' that table's DefaultView.
        Dim dstb As DataTable = DataSource
        dv = dstb.DefaultView
        Dim _tong As Integer = dv.Count
        ' The total is taken before any filter, so each percentage below is measured against every
        ' row.
        Tong_so.Text = _tong
        Dim _i0, _i1, _i2, _i3, _i4, _i5, _i6, _i7, _i8, _i9, _i10 As Integer
        ' Each band first resets the filter to "1=1", so every count is taken over the whole table
        ' rather than over the previous band.
        dv.RowFilter = "1=1"
        ' Bands are half-open, (k-1, k], with everything at or below 0 in band 0. A TBCMH of 5.0
        ' counts in band 5 and 5.01 in band 6; values above 10 fall in no band.
        dv.RowFilter = "TBCMH<=0"
        _i0 = dv.Count
        Dim _t0, _t1, _t2, _t3, _t4, _t5, _t6, _t7, _t8, _t9, _t10 As Double
        ' The percentage is rounded to two places with midpoints away from zero. For example, 1 of
        ' 3 gives 33.33 and 7 of 40 gives 17.5. A zero count or an empty table gives 0 with no
        ' division.
        If _tong > 0 And _i0 > 0 Then _t0 = Math.Round((_i0 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t0 = 0
        So_0.Text = _i0
        Ty_le0.Text = _t0

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>0 and TBCMH<=1"
        _i1 = dv.Count
        If _tong > 0 And _i1 > 0 Then _t1 = Math.Round((_i1 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t1 = 0
        So_1.Text = _i1
        Ty_le1.Text = _t1

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>1 and TBCMH<=2"
        _i2 = dv.Count
        If _tong > 0 And _i2 > 0 Then _t2 = Math.Round((_i2 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t2 = 0
        So_2.Text = _i2
        Ty_le2.Text = _t2

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>2 and TBCMH<=3"
        _i3 = dv.Count
        If _tong > 0 And _i3 > 0 Then _t3 = Math.Round((_i3 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t3 = 0
        So_3.Text = _i3
        Ty_le3.Text = _t3

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>3 and TBCMH<=4"
        _i4 = dv.Count
        If _tong > 0 And _i4 > 0 Then _t4 = Math.Round((_i4 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t4 = 0
        So_4.Text = _i4
        Ty_le4.Text = _t4

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>4 and TBCMH<=5"
        _i5 = dv.Count
        If _tong > 0 And _i5 > 0 Then _t5 = Math.Round((_i5 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t5 = 0
        So_5.Text = _i5
        Ty_le5.Text = _t5

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>5 and TBCMH<=6"
        _i6 = dv.Count
        If _tong > 0 And _i6 > 0 Then _t6 = Math.Round((_i6 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t6 = 0
        So_6.Text = _i6
        Ty_le6.Text = _t6

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>6 and TBCMH<=7"
        _i7 = dv.Count
        If _tong > 0 And _i7 > 0 Then _t7 = Math.Round((_i7 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t7 = 0
        So_7.Text = _i7
        Ty_le7.Text = _t7

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>7 and TBCMH<=8"
        _i8 = dv.Count
        If _tong > 0 And _i8 > 0 Then _t8 = Math.Round((_i8 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t8 = 0
        So_8.Text = _i8
        Ty_le8.Text = _t8

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>8 and TBCMH<=9"
        _i9 = dv.Count
        If _tong > 0 And _i9 > 0 Then _t9 = Math.Round((_i9 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t9 = 0
        So_9.Text = _i9
        Ty_le9.Text = _t9

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>9 and TBCMH<=10"
        _i10 = dv.Count
        If _tong > 0 And _i10 > 0 Then _t10 = Math.Round((_i10 * 100) / _tong, 2, MidpointRounding.AwayFromZero) Else _t10 = 0
        So_10.Text = _i10
        Ty_le10.Text = _t10

        dv.RowFilter = "1=1"
        ' Absentees are the rows marked 'P' or 'V'. The next two filters split that total into its
        ' two parts, so Vang_mat equals Co_ly_do plus Khong_ly_do.
        dv.RowFilter = "Ghi_chu='P' or Ghi_chu='V'"
        Vang_mat.Text = dv.Count

        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='P'"
        Co_ly_do.Text = dv.Count

        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='V'"
        Khong_ly_do.Text = dv.Count

        dv.RowFilter = "1=1"
        ' Rows marked 'K' are counted on their own and are not part of the absentee total.
        dv.RowFilter = "Ghi_chu='K'"
        Khong_DKDT.Text = dv.Count

        ' The filter is reset at the end so the DefaultView is left unfiltered after binding
        ' returns.
        dv.RowFilter = "1=1"
    End Sub

    ''' <summary>
    ''' Each detail row that prints adds one to count, and TT shows that value as the row's running
    ''' number.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count += 1
        TT.Text = count
    End Sub

End Class
