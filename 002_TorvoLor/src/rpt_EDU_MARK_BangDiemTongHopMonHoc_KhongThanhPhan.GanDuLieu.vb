' Fills the report with bound row fields and a summary of counts per TBCMH band and per Ghi_chu
' code. The report's BeforePrint resets the count field and each Detail print increments it, so
' row numbers restart whenever the document is rebuilt. binding must run after DataSource holds a
' DataTable. It adds the bindings, then computes every summary label once by repeatedly
' re-filtering the table's DefaultView, so the summary shows the data as it was at that call.
Partial Public Class rpt_EDU_MARK_BangDiemTongHopMonHoc_KhongThanhPhan
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Rows are numbered by counting Detail prints. count is set back to 0 each time the report
    ''' starts building its document, so the first row shows 1.
    ''' </summary>
    Private Sub ResetRowCount(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

    ''' <summary>
    ''' Runs once per data row printed, and count is a field that keeps its value between rows, so
    ''' TT shows each row's position in print order.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count += 1
        TT.Text = count
    End Sub

    ''' <summary>
    ''' Summary labels get plain values rather than bindings. The DataTable cast below fails for any
    ''' other type of data source.
    ''' </summary>
    Sub binding()
        Ma_sv.DataBindings.Add("Text", DataSource, "Ma_sv")
        Ho_dem.DataBindings.Add("Text", DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", DataSource, "Ten")
        Ten_lop.DataBindings.Add("Text", DataSource, "Ten_lop")
        Diem_chu.DataBindings.Add("Text", DataSource, "Diem_chu")
        ' {0:n1} shows one decimal place, for example 7.46 as 7.5.
        Diem_thi.DataBindings.Add("Text", DataSource, "Diem_thi", "{0:n1}")
        TBCMH.DataBindings.Add("Text", DataSource, "TBCMH", "{0:n1}")
        Bang_chu.DataBindings.Add("Text", DataSource, "TBCMH_Chu")
        Ghi_chu.DataBindings.Add("Text", DataSource, "Ghi_chu")
        Dim dv As DataView = CType(DataSource, DataTable).DefaultView
        Dim _tong As Integer
        Dim _So0, _So1, _So2, _So3, _So4, _So5, _So6, _So7, _So8, _So9, _So10 As Integer
        Dim _Ty_le0, _Ty_le1, _Ty_le2, _Ty_le3, _Ty_le4, _Ty_le5, _Ty_le6, _Ty_le7, _Ty_le8, _Ty_le9, _Ty_le10 As Double

        ' Tong_so and every percentage are based on the view's row count at this point, before any
        ' filter is set here.
        _tong = dv.Count
        Tong_so.Text = _tong
        ' Each RowFilter assignment replaces the previous filter entirely, so every count below is
        ' taken over the whole table and not over the previous band.
        dv.RowFilter = "1=1"
        ' A band excludes its lower bound and includes its upper one. A TBCMH of exactly 5 counts
        ' in So_5 (4<x<=5), while 5.1 counts in So_6. A null TBCMH matches no band, and a value
        ' above 10 falls outside So_10.
        dv.RowFilter = "TBCMH<=0"
        _So0 = dv.Count
        If ((_tong > 0) And (_So0 > 0)) Then
            ' Using / gives a Double, which is rounded to two decimals with halves away from zero.
            ' For example, 1 of 3 rows gives 33.33, and 1 of 32 gives 3.125, then 3.13. The _tong
            ' > 0 test keeps an empty table at 0 instead of the NaN from 0/0.
            _Ty_le0 = Math.Round((_So0 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le0 = 0
        End If
        So_0.Text = _So0
        Ty_le0.Text = _Ty_le0
        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>0 and TBCMH<=1"
        _So1 = dv.Count
        If ((_tong > 0) And (_So1 > 0)) Then
            _Ty_le1 = Math.Round((_So1 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le1 = 0
        End If
        So_1.Text = _So1
        Ty_le1.Text = _Ty_le1

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>1 and TBCMH<=2"
        _So2 = dv.Count
        If ((_tong > 0) And (_So2 > 0)) Then
            _Ty_le2 = Math.Round((_So2 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le2 = 0
        End If
        So_2.Text = _So2
        Ty_le2.Text = _Ty_le2

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>2 and TBCMH<=3"
        _So3 = dv.Count
        If ((_tong > 0) And (_So3 > 0)) Then
            _Ty_le3 = Math.Round((_So3 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le3 = 0
        End If
        So_3.Text = _So3
        Ty_le3.Text = _Ty_le3

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>3 and TBCMH<=4"
        _So4 = dv.Count
        If ((_tong > 0) And (_So4 > 0)) Then
            _Ty_le4 = Math.Round((_So4 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le4 = 0
        End If
        So_4.Text = _So4
        Ty_le4.Text = _Ty_le4

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>4 and TBCMH<=5"
        _So5 = dv.Count
        If ((_tong > 0) And (_So5 > 0)) Then
            _Ty_le5 = Math.Round((_So5 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le5 = 0
        End If
        So_5.Text = _So5
        Ty_le5.Text = _Ty_le5

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>5 and TBCMH<=6"
        _So6 = dv.Count
        If ((_tong > 0) And (_So6 > 0)) Then
            _Ty_le6 = Math.Round((_So6 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le6 = 0
        End If
        So_6.Text = _So6
        Ty_le6.Text = _Ty_le6

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>6 and TBCMH<=7"
        _So7 = dv.Count
        If ((_tong > 0) And (_So7 > 0)) Then
            _Ty_le7 = Math.Round((_So7 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le7 = 0
        End If
        So_7.Text = _So7
        Ty_le7.Text = _Ty_le7

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>7 and TBCMH<=8"
        _So8 = dv.Count
        If ((_tong > 0) And (_So8 > 0)) Then
            _Ty_le8 = Math.Round((_So8 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le8 = 0
        End If
        So_8.Text = _So8
        Ty_le8.Text = _Ty_le8

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>8 and TBCMH<=9"
        _So9 = dv.Count
        If ((_tong > 0) And (_So9 > 0)) Then
            _Ty_le9 = Math.Round((_So9 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le9 = 0
        End If
        So_9.Text = _So9
        Ty_le9.Text = _Ty_le9

        dv.RowFilter = "1=1"
        dv.RowFilter = "TBCMH>9 and TBCMH<=10"
        _So10 = dv.Count
        If ((_tong > 0) And (_So10 > 0)) Then
            _Ty_le10 = Math.Round((_So10 * 100) / _tong, 2, MidpointRounding.AwayFromZero)
        Else
            _Ty_le10 = 0
        End If
        So_10.Text = _So10
        Ty_le10.Text = _Ty_le10

        dv.RowFilter = "1=1"
        ' Vang_mat counts both codes, so it equals Co_ly_do plus Khong_ly_do. Any other or null
        ' Ghi_chu counts in none of the three.
        dv.RowFilter = "Ghi_chu='P' or Ghi_chu='V'"
        Vang_mat.Text = dv.Count
        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='P'"
        Co_ly_do.Text = dv.Count
        dv.RowFilter = "1=1"
        dv.RowFilter = "Ghi_chu='V'"
        Khong_ly_do.Text = dv.Count
        dv.RowFilter = "1=1"
        ' 'K' rows are counted on their own and are not part of Vang_mat.
        dv.RowFilter = "Ghi_chu='K'"
        Khong_DKDT.Text = dv.Count
        ' Leaves the table's default view matching every row instead of only the 'K' rows.
        dv.RowFilter = "1=1"
    End Sub
End Class
