' Builds a printable per-term transcript for one student on the 4-point scale and opens it in a
' report viewer when the print button is clicked. The handler loads the student's grade rows and
' groups them into terms in the order the terms first appear. It walks those terms in that order,
' keeping per-term sums that reset for each term and cumulative sums that carry forward to later
' terms. A subject met again is treated as a retake: its best earlier attempt is looked up in a
' separate copy of the rows, and only the improvement over it is added. Term summaries, left/right
' labels and overall averages are copied onto every grade row, which is then sorted, numbered and
' passed to the report.
Imports ESS
Imports ESS.Utility
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.Constant
Imports TorvoLor
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Windows.Forms
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraSpellChecker.Parser
Imports DevExpress.Utils


Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrint_BGDH4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrint_BGDH4.ItemClick
        Try
            ' Or does not short-circuit, so both sides are evaluated; the report is built when
            ' either a student id is set or the grid has rows, and in both cases the rows are
            ' loaded by Me.ID_sv.
            If Me.ID_sv > 0 Or Me.grvDiem.RowCount > 0 Then

                Dim dtDropData As Integer = 0
                Dim strDropLine As String = ""
                Dim dtCurr As New DataTable

                Dim strTitle As String = ""
                strTitle = "BẢNG GHI ĐIỂM THI"
                ' objSV must already be set; a null student here raises an exception that ends in
                ' the error message at the bottom instead of a report.
                obj_Bussines = New DiemRenLuyen_Bussines(Me.objSV.ID_lop.ToString())
                dtCurr = obj_Bussines.TongHop_DiemRenLuyenKhoa()


                ' The rest of the method reads Hoc_ky_thi, Nam_hoc_thi, ID_mon, So_hoc_trinh,
                ' Diem_so_max, TBCMH_Max, Khong_tinh_TBCHT, Tong_Diem_RL, ThongTin_Diem and
                ' ThongTin_Ky from this table, so the query must supply them.
                Dim dtImport As DataTable = clsDiem.HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy_He4(Me.ID_sv)

                ' Columns.Add throws if a column of the same name already exists, which would also
                ' end in the error message.
                dtImport.Columns.Add("TT", GetType(Integer))
                dtImport.Columns.Add("Left_Right", GetType(String))
                dtImport.Columns.Add("TBC_TL", GetType(Double))
                dtImport.Columns.Add("TBC_TK", GetType(Double))
                dtImport.Columns.Add("Xep_loai", GetType(String))

                If dtImport.Rows.Count > 0 Then
                    ' Each list starts as "#" and grows as "#id#id#", so the Contains test at the
                    ' retake check matches whole ids only: "#11#" is not found inside "#119#".
                    Dim strIDMon_Before As String = "#"
                    Dim strSohocTrinh_Before As String = "#"
                    Dim strDiem_Before As String = "#"
                    Dim strDiem_Max_Before As String = "#"

                    ' A copy, so the earlier-attempt lookups run over their own rows and filters,
                    ' independent of dtImport.DefaultView, which the term loop keeps re-filtering.
                    Dim dvRowDiem As DataView = dtImport.Copy.DefaultView 'dòng điểm của sv
                    Dim dtKy As New DataTable
                    dtKy.Columns.Add("Left_Right", GetType(String))
                    dtKy.Columns.Add("Hoc_ky", GetType(Integer))
                    dtKy.Columns.Add("Nam_hoc", GetType(String))
                    dtKy.Columns.Add("TBCTL_Ky", GetType(Double))
                    dtKy.Columns.Add("TBC_Ky", GetType(Double))
                    dtKy.Columns.Add("ThongTin_Diem", GetType(String))
                    dtKy.Columns.Add("ThongTin_Ky", GetType(String))
                    For j As Integer = 0 To dtImport.Rows.Count - 1
                        ' One dtKy row is created per distinct term and year pair, in the order
                        ' the pair first appears in dtImport. The cumulative sums below depend on
                        ' this order.
                        dtKy.DefaultView.RowFilter = "Hoc_ky=" & dtImport.Rows(j).Item("Hoc_ky_thi") & " AND Nam_hoc='" & dtImport.Rows(j).Item("Nam_hoc_thi") & "'"
                        If dtKy.DefaultView.Count = 0 Then
                            Dim drow_Before = dtKy.NewRow
                            drow_Before("Left_Right") = ""
                            drow_Before("Hoc_ky") = dtImport.Rows(j).Item("Hoc_ky_thi")
                            drow_Before("Nam_hoc") = dtImport.Rows(j).Item("Nam_hoc_thi")

                            drow_Before("ThongTin_Diem") = ""
                            drow_Before("ThongTin_Ky") = ""

                            drow_Before("TBCTL_Ky") = 0
                            drow_Before("TBC_Ky") = 0
                            dtKy.Rows.Add(drow_Before)
                        End If

                    Next

                    Dim tongDiem_Nhan_So_TC_TL As Double = 0
                    Dim tongDiem_Nhan_So_TC_TK As Double = 0
                    Dim tongDiem_Nhan_So_TC_TK_CT As Double = 0
                    Dim TC_TK As Double = 0
                    Dim TC_TL As Double = 0
                    ' Per-term sums are declared inside this loop and reset every term, while
                    ' TC_TL, TC_TK and the tongDiem_Nhan_So_TC_* sums declared above keep growing
                    ' across terms.
                    For i As Integer = 0 To dtKy.Rows.Count - 1

                        Dim tongDiem_Nhan_So_TC_Ky_TL As Double = 0
                        Dim tongDiem_Nhan_So_TC_Ky_TK As Double = 0
                        Dim tongDiem_Nhan_So_TC_Ky_TK_CT As Double = 0
                        Dim TC_Ky_TK As Double = 0
                        Dim TC_Ky_TL As Double = 0
                        Dim TBC_RL_Ky As Double = 0
                        ' Limits the view to the rows of the current term; it is reset at the end
                        ' of each pass.
                        dtImport.DefaultView.RowFilter = "Hoc_ky_thi=" & dtKy.Rows(i).Item("Hoc_ky") & " AND Nam_hoc_thi='" & dtKy.Rows(i).Item("Nam_hoc") & "'"

                        For k As Integer = 0 To dtImport.DefaultView.Count - 1
                            ' DBNull turns into "" here, so rows with no flag, or with the flag
                            ' set to True, are left out of every average; they still feed the
                            ' conduct score.
                            If dtImport.DefaultView.Item(k).Item("Khong_tinh_TBCHT").ToString() <> "" Then
                                If dtImport.DefaultView.Item(k).Item("Khong_tinh_TBCHT") = False Then
                                    ' The id was recorded earlier, in an earlier term or earlier
                                    ' in this term, so this row is a retake. First attempts go to
                                    ' the Else branch, which records the id.
                                    If strIDMon_Before.Contains("#" & dtImport.DefaultView.Item(k).Item("ID_mon").ToString() & "#") Then
                                        ' Passing attempts (Diem_so_max of 1 or more) update the
                                        ' accumulated-credit figures. SoMon_HP_PrevMax ends up
                                        ' holding the highest earlier TBCMH_Max, and
                                        ' diem_HP_PrevMax holds the Diem_so_max of that same
                                        ' earlier row.
                                        If dtImport.DefaultView.Item(k).Item("Diem_so_max") >= 1 Then
                                            If dtImport.DefaultView.Item(k).Item("ID_mon").ToString() = "119" Then dtImport.DefaultView.Item(k).Item("ID_mon") = 119
                                            Dim diem_HP_Current As Double = dtImport.DefaultView.Item(k).Item("TBCMH_Max")
                                            Dim Diem_Nhan_SoMon_HP_Current As Double = dtImport.DefaultView.Item(k).Item("Diem_so_max")

                                            Dim diem_HP_PrevMax As Double = -1
                                            Dim SoMon_HP_PrevMax As Double = -1

                                            ' Earlier attempts are the rows of the same subject
                                            ' from a lower term of the same year, or from any year
                                            ' that sorts before this one as a string.
                                            dvRowDiem.RowFilter = "((Hoc_ky_thi<" + dtKy.Rows(i).Item("Hoc_ky").ToString + " AND Nam_hoc_thi='" + dtKy.Rows(i).Item("Nam_hoc").ToString + "') OR (Nam_hoc_thi<'" + dtKy.Rows(i).Item("Nam_hoc").ToString + "')) AND ID_mon= " + dtImport.DefaultView.Item(k).Item("ID_mon").ToString
                                            For h = 0 To dvRowDiem.Count - 1
                                                If SoMon_HP_PrevMax < dvRowDiem.Item(h).Item("TBCMH_Max") Then
                                                    SoMon_HP_PrevMax = dvRowDiem.Item(h).Item("TBCMH_Max")
                                                    diem_HP_PrevMax = dvRowDiem.Item(h).Item("Diem_so_max")
                                                End If
                                            Next
                                            ' Only an improvement over an existing earlier attempt
                                            ' counts. Example with 3 credits: an earlier best of
                                            ' Diem_so_max 0 is now 2, so TC_TL gains 3 and the
                                            ' cumulative sum gains 2×3=6. An earlier best of 1.5
                                            ' is now 2.5, so the credits are already counted and
                                            ' the sum gains (2.5−1.5)×3=3.
                                            If diem_HP_Current > SoMon_HP_PrevMax AndAlso dvRowDiem.Count > 0 Then
                                                If diem_HP_PrevMax < 1 Then
                                                    TC_Ky_TL += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                                End If
                                                tongDiem_Nhan_So_TC_Ky_TL = tongDiem_Nhan_So_TC_Ky_TL + Diem_Nhan_SoMon_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh") - diem_HP_PrevMax * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")

                                                If diem_HP_PrevMax < 1 Then
                                                    TC_TL += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                                End If
                                                If diem_HP_PrevMax >= 1 Then
                                                    tongDiem_Nhan_So_TC_TL = tongDiem_Nhan_So_TC_TL + Diem_Nhan_SoMon_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh") - diem_HP_PrevMax * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                                Else
                                                    tongDiem_Nhan_So_TC_TL += Diem_Nhan_SoMon_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                                End If
                                            End If

                                        End If

                                        ' Every retake counts fully toward this term's own average
                                        ' through the _CT sum and TC_Ky_TK. The cumulative sums
                                        ' change only by the difference from the best earlier
                                        ' attempt, and TC_TK is not raised again, so each
                                        ' subject's credits enter the overall average once.
                                        If dtImport.DefaultView.Item(k).Item("Diem_so_max") >= 0 Then
                                            If dtImport.DefaultView.Item(k).Item("ID_mon").ToString() = "119" Then dtImport.DefaultView.Item(k).Item("ID_mon") = 119
                                            Dim diem_HP_Current As Double = dtImport.DefaultView.Item(k).Item("TBCMH_Max")
                                            Dim Diem_Nhan_SoMon_HP_Current As Double = dtImport.DefaultView.Item(k).Item("Diem_so_max")

                                            Dim diem_HP_PrevMax As Double = -1
                                            Dim SoMon_HP_PrevMax As Double = -1

                                            dvRowDiem.RowFilter = "((Hoc_ky_thi<" + dtKy.Rows(i).Item("Hoc_ky").ToString + " AND Nam_hoc_thi='" + dtKy.Rows(i).Item("Nam_hoc").ToString + "') OR (Nam_hoc_thi<'" + dtKy.Rows(i).Item("Nam_hoc").ToString + "')) AND ID_mon= " + dtImport.DefaultView.Item(k).Item("ID_mon").ToString
                                            For h = 0 To dvRowDiem.Count - 1
                                                If SoMon_HP_PrevMax < dvRowDiem.Item(h).Item("TBCMH_Max") Then
                                                    SoMon_HP_PrevMax = dvRowDiem.Item(h).Item("TBCMH_Max")
                                                    diem_HP_PrevMax = dvRowDiem.Item(h).Item("Diem_so_max")
                                                End If
                                            Next
                                            tongDiem_Nhan_So_TC_Ky_TK_CT += Diem_Nhan_SoMon_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            TC_Ky_TK += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            If diem_HP_Current > SoMon_HP_PrevMax AndAlso dvRowDiem.Count > 0 Then
                                                tongDiem_Nhan_So_TC_Ky_TK = tongDiem_Nhan_So_TC_Ky_TK + Diem_Nhan_SoMon_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh") - diem_HP_PrevMax * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                                tongDiem_Nhan_So_TC_TK = tongDiem_Nhan_So_TC_TK + Diem_Nhan_SoMon_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh") - diem_HP_PrevMax * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                                tongDiem_Nhan_So_TC_TK_CT = tongDiem_Nhan_So_TC_TK_CT + diem_HP_Current * dtImport.DefaultView.Item(k).Item("So_hoc_trinh") - SoMon_HP_PrevMax * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            End If

                                        End If
                                        ' Clears the filter so no stale subject filter stays on
                                        ' the copy.
                                        dvRowDiem.RowFilter = "1=1"
                                    Else
                                        ' First attempt of a subject: it is recorded, and its
                                        ' grade and credits enter the term and cumulative sums
                                        ' directly.
                                        If dtImport.DefaultView.Item(k).Item("ID_mon").ToString() = "119" Then dtImport.DefaultView.Item(k).Item("ID_mon") = 119
                                        strIDMon_Before = strIDMon_Before + dtImport.DefaultView.Item(k).Item("ID_mon").ToString() + "#"
                                        strSohocTrinh_Before = strSohocTrinh_Before + dtImport.DefaultView.Item(k).Item("So_hoc_trinh").ToString() + "#"
                                        strDiem_Before = strDiem_Before + dtImport.DefaultView.Item(k).Item("Diem_so_max").ToString() + "#"
                                        strDiem_Max_Before = strDiem_Max_Before + dtImport.DefaultView.Item(k).Item("TBCMH_Max").ToString() + "#"

                                        ' Only passing grades enter the accumulated-credit totals.
                                        ' Every grade of 0 or more enters the study-average
                                        ' totals, which here use Diem_so_max for both term sums
                                        ' but TBCMH_Max for the cumulative _CT sum.
                                        If dtImport.DefaultView.Item(k).Item("Diem_so_max") >= 1 Then
                                            TC_Ky_TL += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            tongDiem_Nhan_So_TC_Ky_TL += dtImport.DefaultView.Item(k).Item("Diem_so_max") * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            TC_TL += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            tongDiem_Nhan_So_TC_TL += dtImport.DefaultView.Item(k).Item("Diem_so_max") * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")

                                        End If

                                        If dtImport.DefaultView.Item(k).Item("Diem_so_max") >= 0 Then

                                            TC_Ky_TK += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            tongDiem_Nhan_So_TC_Ky_TK += dtImport.DefaultView.Item(k).Item("Diem_so_max") * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            tongDiem_Nhan_So_TC_Ky_TK_CT += dtImport.DefaultView.Item(k).Item("Diem_so_max") * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")

                                            TC_TK += dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            tongDiem_Nhan_So_TC_TK += dtImport.DefaultView.Item(k).Item("Diem_so_max") * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")
                                            tongDiem_Nhan_So_TC_TK_CT += dtImport.DefaultView.Item(k).Item("TBCMH_Max") * dtImport.DefaultView.Item(k).Item("So_hoc_trinh")

                                        End If

                                    End If
                                End If
                            End If

                            ' When several rows of a term carry a conduct score, the last
                            ' non-empty one in view order is printed.
                            If dtImport.DefaultView.Item(k).Item("Tong_Diem_RL").ToString() <> "" Then
                                TBC_RL_Ky = dtImport.DefaultView.Item(k).Item("Tong_Diem_RL")
                            End If

                        Next

                        ' Adding 0.000001 before Math.Round moves exact midpoints off the tie,
                        ' because the default rounding goes to even. Example: 2.125 alone rounds
                        ' to 2.12, but 2.125001 rounds to 2.13. With no counted credits the sums
                        ' stay 0.
                        If TC_Ky_TK <> 0 Then tongDiem_Nhan_So_TC_Ky_TK_CT = Math.Round(tongDiem_Nhan_So_TC_Ky_TK_CT / TC_Ky_TK + 0.000001, 2)
                        If TC_Ky_TK <> 0 Then tongDiem_Nhan_So_TC_Ky_TK = Math.Round(tongDiem_Nhan_So_TC_Ky_TK / TC_Ky_TK + 0.000001, 2)

                        ' The accumulated figure printed for a term is the running cumulative
                        ' average of all terms processed so far, not one for this term alone. This
                        ' replaces the term-only sum.
                        If TC_TL <> 0 Then tongDiem_Nhan_So_TC_Ky_TL = Math.Round(tongDiem_Nhan_So_TC_TL / TC_TL + 0.000001, 2)

                        dtKy.Rows(i).Item("ThongTin_Diem") = " ĐTB Học tập Kỳ: " + CStr(tongDiem_Nhan_So_TC_Ky_TK_CT) + Chr(13) + Chr(10) + " ĐTB Tích lũy: " + CStr(tongDiem_Nhan_So_TC_Ky_TL) + Chr(13) + Chr(10) + " ĐTB Rèn Luyện: " + CStr(TBC_RL_Ky)
                        dtKy.Rows(i).Item("ThongTin_Ky") = "Học kỳ: " & dtKy.Rows(i).Item("Hoc_ky") & "  -  Năm học: " & dtKy.Rows(i).Item("Nam_hoc")
                        ' The / operator here is floating division, so with 5 terms the limit is
                        ' 2.5: terms 0–2 are marked L and terms 3–4 are marked R.
                        If i < dtKy.Rows.Count / 2 Then
                            dtKy.Rows(i).Item("Left_Right") = "L"
                        Else
                            dtKy.Rows(i).Item("Left_Right") = "R"
                        End If

                        dtImport.DefaultView.RowFilter = "1=1"

                    Next

                    ' Final cumulative averages, rounded the same way as the term values.
                    If TC_TK <> 0 Then tongDiem_Nhan_So_TC_TK = Math.Round(tongDiem_Nhan_So_TC_TK / TC_TK + 0.000001, 2)
                    If TC_TL <> 0 Then tongDiem_Nhan_So_TC_TL = Math.Round(tongDiem_Nhan_So_TC_TL / TC_TL + 0.000001, 2)

                    ' Every grade row gets the same overall averages, plus the summary text and
                    ' side label of its own term looked up in dtKy.
                    For i = 0 To dtImport.Rows.Count - 1
                        dtKy.DefaultView.RowFilter = "Hoc_ky=" & dtImport.Rows(i).Item("Hoc_ky_thi") & " AND Nam_hoc='" & dtImport.Rows(i).Item("Nam_hoc_thi") & "'"
                        If dtKy.DefaultView.Count > 0 Then
                            dtImport.Rows(i).Item("TBC_TL") = tongDiem_Nhan_So_TC_TL
                            dtImport.Rows(i).Item("TBC_TK") = tongDiem_Nhan_So_TC_TK
                            dtImport.Rows(i).Item("Xep_loai") = ""
                            dtImport.Rows(i).Item("ThongTin_Diem") = dtKy.DefaultView.Item(0).Item("ThongTin_Diem")
                            dtImport.Rows(i).Item("ThongTin_Ky") = dtKy.DefaultView.Item(0).Item("ThongTin_Ky")
                            dtImport.Rows(i).Item("Left_Right") = dtKy.DefaultView.Item(0).Item("Left_Right")
                        End If
                    Next

                End If

                ' Clears the last term filter so the report view holds every row.
                dtImport.DefaultView.RowFilter = "1=1"

                Dim dtView As DataView = dtImport.DefaultView
                ' Nam_hoc_thi sorts as a string. TT is numbered after sorting, so the numbers
                ' follow report order rather than load order.
                dtView.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                For i As Integer = 0 To dtView.Count - 1
                    dtView.Item(i).Item("TT") = i + 1
                Next
                ' The sorted view is passed as the data source, and the Using block disposes the
                ' viewer once the dialog closes.
                Using frm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_KyNam_He4", dtView, strTitle, "", "", "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            End If

        Catch ex As Exception
            ' Any failure above, including missing columns or a null student, shows this message,
            ' and no report is opened.
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " + ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
