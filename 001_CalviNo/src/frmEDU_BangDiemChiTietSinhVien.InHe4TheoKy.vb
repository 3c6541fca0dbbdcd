' Prints a term-by-term transcript for the current student. The subject rows that clsDiem returns
' for ID_sv are grouped into terms keyed by Hoc_ky_thi and Nam_hoc_thi. For each term the handler
' builds averages and label text, and keeps running totals across terms for the cumulative
' figures. A subject already met in an earlier-processed term is checked against its best earlier
' attempt, so only an improvement changes the totals. The term texts, the L/R side and the final
' cumulative values are copied onto every subject row, which is then numbered in sorted order and
' passed to the report viewer as a DataView.
Imports ESS.Bussines.NghiepVu
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.XtraReports.UI
Imports TorvoLor

Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole pipeline on click: load rows, compute term and cumulative averages, number
    ''' the rows, show the report. Any exception along the way ends up in the message box in the
    ''' Catch.
    ''' </summary>
    Private Sub cmdPrint_BGTH4_Ky_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BGTH4_Ky.ItemClick
        Try
            ' Or does not short-circuit, so both sides are evaluated. The print proceeds when
            ' either a student id is set or the grid has rows, and the data is then loaded with
            ' whatever ID_sv holds.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then

                Dim st As Integer = 0
                Dim id_sv_selected As String = ""
                Dim table_TB As New DataTable
                Dim stLyDo As String = ""
                stLyDo = "BẢNG GHI ĐIỂM THI"


                ' Reads objSV.ID_lop, so objSV must already be set before printing.
                obj_Bussines = New ESS.Bussines.DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                table_TB = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                ' Only five columns are added here. Rows are later written to ThongTin_Diem and
                ' ThongTin_Ky, so those columns must already come in the returned table, or the
                ' DataRow access throws.
                Dim tableGPT As DataTable = clsDiem.HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy_He4(ID_sv)
                tableGPT.Columns.Add("TT", GetType(Integer))
                tableGPT.Columns.Add("Left_Right", GetType(String))
                tableGPT.Columns.Add("TBC_TL", GetType(Double))
                tableGPT.Columns.Add("TBC_TK", GetType(Double))
                tableGPT.Columns.Add("Xep_loai", GetType(String))

                If tableGPT.Rows.Count > 0 Then
                    '---Tong hop diem theo ky
                    Dim listID_Mon As String = "#"
                    Dim listSo_Hoc_Trinh As String = "#"
                    Dim listDiem_So_Max As String = "#"
                    Dim listTBCMH_Max As String = "#"
                    ' Uses a separate copy so the earlier-attempt lookups can change its RowFilter
                    ' without disturbing tableGPT.DefaultView, which the inner loop is iterating
                    ' over.
                    Dim view_TBMH As DataView = tableGPT.Copy.DefaultView

                    ' Holds one row per distinct term, in the order each term first appears in
                    ' tableGPT. That order is the order in which terms are processed below.
                    Dim tableKy As New DataTable
                    tableKy.Columns.Add("Left_Right", GetType(String))
                    tableKy.Columns.Add("Hoc_ky", GetType(Integer))
                    tableKy.Columns.Add("Nam_hoc", GetType(String))
                    tableKy.Columns.Add("TBCTL_Ky", GetType(Double))
                    tableKy.Columns.Add("TBC_Ky", GetType(Double))
                    tableKy.Columns.Add("ThongTin_Diem", GetType(String))
                    tableKy.Columns.Add("ThongTin_Ky", GetType(String))

                    For k As Integer = 0 To tableGPT.Rows.Count - 1
                        ' Filtering on the pair acts as a duplicate check: a row is added only
                        ' when no row for that term exists yet.
                        tableKy.DefaultView.RowFilter = "Hoc_ky=" & tableGPT.Rows(k).Item("Hoc_ky_thi") & " AND Nam_hoc='" & tableGPT.Rows(k).Item("Nam_hoc_thi") & "'"
                        If tableKy.DefaultView.Count = 0 Then
                            Dim rowKy As DataRow = tableKy.NewRow
                            rowKy.Item("Left_Right") = ""
                            rowKy.Item("Hoc_ky") = tableGPT.Rows(k).Item("Hoc_ky_thi")
                            rowKy.Item("Nam_hoc") = tableGPT.Rows(k).Item("Nam_hoc_thi")
                            rowKy.Item("ThongTin_Diem") = ""
                            rowKy.Item("ThongTin_Ky") = ""
                            rowKy.Item("TBCTL_Ky") = 0
                            rowKy.Item("TBC_Ky") = 0
                            tableKy.Rows.Add(rowKy)
                        End If
                    Next

                    ' These totals run across all terms. They are divided only after the last
                    ' term, so the cumulative figures include every term processed.
                    Dim TBC_TK_10 As Double = 0
                    Dim TBC_TK_4 As Double = 0
                    Dim TBC_TL_10 As Double = 0
                    Dim TBC_TL_4 As Double = 0
                    Dim So_tin_chi_mhthi_tichluy As Double = 0

                    For a As Integer = 0 To tableKy.Rows.Count - 1
                        Dim TBC_Tong As Double = 0
                        Dim TBC_Tong_4 As Double = 0
                        Dim Tong_so_hoc_trinh_So_diem As Double = 0
                        Dim Tong_so_hoc_trinh_So_diem_4 As Double = 0
                        Dim Price As Double = 0
                        Dim Price_4 As Double = 0
                        ' Limits the default view to this term's subject rows. The filter is reset
                        ' to "1=1" (always true) at the end of each pass.
                        tableGPT.DefaultView.RowFilter = "Hoc_ky_thi=" & tableKy.Rows(a).Item("Hoc_ky") & " AND Nam_hoc_thi='" & tableKy.Rows(a).Item("Nam_hoc") & "'"

                        For b As Integer = 0 To tableGPT.DefaultView.Count - 1
                            ' Rows with a blank Khong_tinh_TBCHT, or with the value True, are left
                            ' out of every average. Their Tong_Diem_RL is still read below.
                            If tableGPT.DefaultView(b).Item("Khong_tinh_TBCHT").ToString <> "" Then
                                If tableGPT.DefaultView(b).Item("Khong_tinh_TBCHT") = False Then

                                    ' Wrapping the id in # on both sides makes the check match
                                    ' whole ids, so "#1#" is not found inside "#12#". A subject
                                    ' seen earlier in processing order, including earlier in this
                                    ' same term, takes this branch.
                                    If listID_Mon.Contains("#" + tableGPT.DefaultView(b).Item("ID_mon").ToString + "#") Then
                                        ' The 10-scale totals only consider attempts with
                                        ' Diem_so_max of at least 1. The 4-scale block below
                                        ' accepts 0 as well.
                                        If tableGPT.DefaultView(b).Item("Diem_so_max") >= 1 Then
                                            Dim TBCMH_Max As Double = tableGPT.DefaultView(b).Item("TBCMH_Max")
                                            Dim Diem_So_Max As Double = tableGPT.DefaultView(b).Item("Diem_so_max")
                                            ' -1 marks "no earlier attempt found". Any
                                            ' non-negative TBCMH_Max then counts as an
                                            ' improvement.
                                            Dim Diem_So_Max_lan_thi_truoc_do As Double = -1
                                            Dim TBCMH_Max_lan_thi_truoc_do As Double = -1

                                            ' Earlier means a lower Hoc_ky_thi in the same
                                            ' Nam_hoc_thi, or a smaller Nam_hoc_thi. Years are
                                            ' compared as text, so the order is lexical.
                                            view_TBMH.RowFilter = "((Hoc_ky_thi<" + tableKy.Rows(a).Item("Hoc_ky").ToString + " AND Nam_hoc_thi='" + tableKy.Rows(a).Item("Nam_hoc").ToString + "') OR (Nam_hoc_thi<'" + tableKy.Rows(a).Item("Nam_hoc").ToString + "')) AND ID_mon= " + tableGPT.DefaultView(b).Item("ID_mon").ToString

                                            ' Keeps the earlier attempt with the highest
                                            ' TBCMH_Max, together with its Diem_so_max. On ties
                                            ' the first one found stays.
                                            For i As Integer = 0 To view_TBMH.Count - 1
                                                If TBCMH_Max_lan_thi_truoc_do < view_TBMH(i).Item("TBCMH_Max") Then
                                                    TBCMH_Max_lan_thi_truoc_do = view_TBMH(i).Item("TBCMH_Max")
                                                    Diem_So_Max_lan_thi_truoc_do = view_TBMH(i).Item("Diem_so_max")
                                                End If
                                            Next

                                            ' If the earlier best scored under 1, its credits were
                                            ' never counted, so the credits are added now along
                                            ' with the full points. Otherwise only the difference
                                            ' goes in. Example: 3 credits, earlier 2, now 3 gives
                                            ' TBC_TK_10 += 3*3 - 2*3 = 3, and the credit count
                                            ' stays the same.
                                            If TBCMH_Max > TBCMH_Max_lan_thi_truoc_do Then
                                                If Diem_So_Max_lan_thi_truoc_do < 1 Then
                                                    Price += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                End If

                                                If Diem_So_Max_lan_thi_truoc_do >= 1 Then
                                                    TBC_Tong = TBC_Tong + Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh") - Diem_So_Max_lan_thi_truoc_do * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                Else
                                                    TBC_Tong += Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                End If
                                                If Diem_So_Max_lan_thi_truoc_do < 1 Then
                                                    So_tin_chi_mhthi_tichluy += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                End If

                                                If Diem_So_Max_lan_thi_truoc_do >= 1 Then
                                                    TBC_TK_10 = TBC_TK_10 + Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh") - Diem_So_Max_lan_thi_truoc_do * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                Else
                                                    TBC_TK_10 += Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                End If

                                            End If
                                        End If
                                        '---Tính điểm hệ 4
                                        If tableGPT.DefaultView(b).Item("Diem_so_max") >= 0 Then
                                            Dim TBCMH_Max As Double = tableGPT.DefaultView(b).Item("TBCMH_Max")
                                            Dim Diem_So_Max As Double = tableGPT.DefaultView(b).Item("Diem_so_max")
                                            Dim Diem_So_Max_lan_thi_truoc_do As Double = -1
                                            Dim TBCMH_Max_lan_thi_truoc_do As Double = -1

                                            view_TBMH.RowFilter = "((Hoc_ky_thi<" + tableKy.Rows(a).Item("Hoc_ky").ToString + " AND Nam_hoc_thi='" + tableKy.Rows(a).Item("Nam_hoc").ToString + "') OR (Nam_hoc_thi<'" + tableKy.Rows(a).Item("Nam_hoc").ToString + "')) AND ID_mon= " + tableGPT.DefaultView(b).Item("ID_mon").ToString

                                            For i As Integer = 0 To view_TBMH.Count - 1
                                                If TBCMH_Max_lan_thi_truoc_do < view_TBMH(i).Item("TBCMH_Max") Then
                                                    TBCMH_Max_lan_thi_truoc_do = view_TBMH(i).Item("TBCMH_Max")
                                                    Diem_So_Max_lan_thi_truoc_do = view_TBMH(i).Item("Diem_so_max")
                                                End If
                                            Next

                                            ' These two per-term sums take every attempt, improved
                                            ' or not.
                                            Tong_so_hoc_trinh_So_diem += Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            Tong_so_hoc_trinh_So_diem_4 += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            If TBCMH_Max > TBCMH_Max_lan_thi_truoc_do Then
                                                ' The cumulative sums replace the old points with
                                                ' the new ones. TBC_TL_4 grows only when no earlier
                                                ' graded attempt counted, so a retaken subject's
                                                ' credits are counted once.
                                                If Diem_So_Max_lan_thi_truoc_do < 0 Then
                                                    TBC_TL_4 += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                    ' Zeroing the sentinel makes the subtractions below
                                                    ' remove nothing, so the full new points are added
                                                    ' rather than points plus 1 × credits.
                                                    Diem_So_Max_lan_thi_truoc_do = 0
                                                    TBCMH_Max_lan_thi_truoc_do = 0
                                                End If
                                                TBC_Tong_4 = TBC_Tong_4 + Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh") - Diem_So_Max_lan_thi_truoc_do * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                TBC_TK_4 = TBC_TK_4 + Diem_So_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh") - Diem_So_Max_lan_thi_truoc_do * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                                ' TBC_TL_10 follows the same replace-old-with-new
                                                ' rule, but on TBCMH_Max rather than Diem_so_max.
                                                TBC_TL_10 = TBC_TL_10 + TBCMH_Max * tableGPT.DefaultView(b).Item("So_hoc_trinh") - TBCMH_Max_lan_thi_truoc_do * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            End If
                                        End If
                                        ' Clears the earlier-attempt filter so the next subject
                                        ' starts from an unfiltered copy.
                                        view_TBMH.RowFilter = "1=1"
                                    Else


                                        ' Only listID_Mon is read back. The other three lists are
                                        ' appended to but not consulted.
                                        listID_Mon += tableGPT.DefaultView(b).Item("ID_mon").ToString + "#"
                                        listSo_Hoc_Trinh += tableGPT.DefaultView(b).Item("So_hoc_trinh").ToString + "#"
                                        listDiem_So_Max += tableGPT.DefaultView(b).Item("Diem_so_max").ToString + "#"
                                        listTBCMH_Max += tableGPT.DefaultView(b).Item("TBCMH_Max").ToString + "#"

                                        '---Tính điểm hệ 10
                                        If tableGPT.DefaultView(b).Item("Diem_so_max") >= 1 Then
                                            ' A first attempt scoring at least 1 adds its credits
                                            ' to both the term and the cumulative 10-scale counts.
                                            Price += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            TBC_Tong += tableGPT.DefaultView(b).Item("Diem_so_max") * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            So_tin_chi_mhthi_tichluy += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            TBC_TK_10 += tableGPT.DefaultView(b).Item("Diem_so_max") * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                        End If

                                        '---Tính điểm hệ 4
                                        If tableGPT.DefaultView(b).Item("Diem_so_max") >= 0 Then
                                            ' A first attempt scoring 0 or more counts toward the
                                            ' 4-scale sums and the cumulative credit total
                                            ' TBC_TL_4.
                                            Tong_so_hoc_trinh_So_diem_4 += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            TBC_Tong_4 += tableGPT.DefaultView(b).Item("Diem_so_max") * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            Tong_so_hoc_trinh_So_diem += tableGPT.DefaultView(b).Item("Diem_so_max") * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            TBC_TL_4 += tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            TBC_TK_4 += tableGPT.DefaultView(b).Item("Diem_so_max") * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                            TBC_TL_10 += tableGPT.DefaultView(b).Item("TBCMH_Max") * tableGPT.DefaultView(b).Item("So_hoc_trinh")
                                        End If
                                    End If
                                End If
                            End If

                            ' Price_4 is overwritten rather than summed, so it ends up holding the
                            ' last non-blank Tong_Diem_RL among the term's rows.
                            If tableGPT.DefaultView(b).Item("Tong_Diem_RL").ToString <> "" Then
                                '---Tinh TBC rèn luyện
                                Price_4 = tableGPT.DefaultView(b).Item("Tong_Diem_RL")
                            End If
                        Next

                        If Tong_so_hoc_trinh_So_diem_4 <> 0 Then
                            ' The tiny addition pushes exact midpoints upward before Math.Round,
                            ' whose default rounds halves to even. Example: 2.125 would become
                            ' 2.12, but 2.125001 becomes 2.13. A zero divisor leaves the raw sum,
                            ' which is 0 when nothing was added.
                            TBC_Tong_4 = Math.Round(TBC_Tong_4 / Tong_so_hoc_trinh_So_diem_4 + 0.000001, 2)
                        End If
                        If Price <> 0 Then
                            TBC_Tong = Math.Round(TBC_Tong / Price + 0.000001, 2)
                        End If
                        If Tong_so_hoc_trinh_So_diem_4 <> 0 Then
                            Tong_so_hoc_trinh_So_diem = Math.Round(Tong_so_hoc_trinh_So_diem / Tong_so_hoc_trinh_So_diem_4 + 0.000001, 2)
                        End If

                        ' Three lines of label text per term: TBC_Tong_4, TBC_Tong and Price_4, in
                        ' that order.
                        tableKy.Rows(a).Item("ThongTin_Diem") = " ĐTB Học tập Kỳ: " & TBC_Tong_4 & vbCrLf & " ĐTB Tích lũy Kỳ: " & TBC_Tong & vbCrLf & " ĐTB Rèn Luyện Kỳ: " & Price_4
                        tableKy.Rows(a).Item("ThongTin_Ky") = "Học kỳ: " & tableKy.Rows(a).Item("Hoc_ky") & "  -  Năm học: " & tableKy.Rows(a).Item("Nam_hoc")

                        '--VT in l va in R
                        If a < tableKy.Rows.Count / 2 Then
                            ' The division is floating-point, so with 5 terms a < 2.5 puts terms 0
                            ' to 2 on L and terms 3 and 4 on R.
                            tableKy.Rows(a).Item("Left_Right") = "L"
                        Else
                            tableKy.Rows(a).Item("Left_Right") = "R"
                        End If

                        ' Restores the full view before the next term applies its own filter. It
                        ' also leaves no stale filter if the loop ends here.
                        tableGPT.DefaultView.RowFilter = "1=1"
                    Next

                    If TBC_TL_4 <> 0 Then
                        ' The cumulative averages are divided once, after all terms. A zero credit
                        ' total leaves the raw sum unchanged.
                        TBC_TK_4 = Math.Round(TBC_TK_4 / TBC_TL_4 + 0.000001, 2)
                    End If
                    If So_tin_chi_mhthi_tichluy <> 0 Then
                        TBC_TK_10 = Math.Round(TBC_TK_10 / So_tin_chi_mhthi_tichluy + 0.000001, 2)
                    End If
                    ' Copies each row's term texts and side from the tableKy row that matches its
                    ' term. The cumulative values are the same for every row: TBC_TL receives
                    ' TBC_TK_10 and TBC_TK receives TBC_TK_4.
                    For i As Integer = 0 To tableGPT.Rows.Count - 1
                        tableKy.DefaultView.RowFilter = "Hoc_ky=" & tableGPT.Rows(i).Item("Hoc_ky_thi") & " AND Nam_hoc='" & tableGPT.Rows(i).Item("Nam_hoc_thi") & "'"
                        If tableKy.DefaultView.Count > 0 Then
                            tableGPT.Rows(i).Item("TBC_TL") = TBC_TK_10
                            tableGPT.Rows(i).Item("TBC_TK") = TBC_TK_4
                            tableGPT.Rows(i).Item("Xep_loai") = ""
                            tableGPT.Rows(i).Item("ThongTin_Diem") = tableKy.DefaultView.Item(0).Item("ThongTin_Diem")
                            tableGPT.Rows(i).Item("ThongTin_Ky") = tableKy.DefaultView.Item(0).Item("ThongTin_Ky")
                            tableGPT.Rows(i).Item("Left_Right") = tableKy.DefaultView.Item(0).Item("Left_Right")
                        End If
                    Next

                End If
                ' The report reads tableGPT.DefaultView, so any leftover filter would hide rows.
                ' If tableGPT had no rows, the report still opens with nothing to show.
                tableGPT.DefaultView.RowFilter = "1=1"

                Dim view_GTP As DataView = tableGPT.DefaultView
                ' Nam_hoc_thi sorts as text and Hoc_ky_thi as an integer. The two label columns
                ' break ties between rows of the same term.
                view_GTP.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                For i As Integer = 0 To view_GTP.Count - 1
                    ' Writing through the DataRowView stores TT on the underlying row, numbering
                    ' rows 1, 2, 3 in the sorted order.
                    view_GTP(i).Item("TT") = i + 1
                Next
                ' Passes the sorted view and the title stLyDo to the report named by the string.
                ' The Using block disposes the viewer once the dialog returns.
                Using clsReport As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_KyNam_He4", view_GTP, stLyDo, "", "", "", "", "", "", False)


                    clsReport.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            ' Any failure in loading, computing or showing is reported with the exception message
            ' instead of being thrown to the caller.
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " + ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


End Class
