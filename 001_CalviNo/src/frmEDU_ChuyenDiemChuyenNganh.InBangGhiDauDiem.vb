' Prints a per-term transcript of exam marks for the student held in ID_sv. The handler loads the
' student's full mark table and groups its rows by term. It walks the terms in the order they
' first appear, keeping running credit-weighted totals across terms, and turns each term's results
' into a text block. It copies those blocks and the final overall averages back onto every mark
' row, then numbers the rows and passes the sorted view to the report viewer as a modal dialog.
Imports DevExpress.XtraGrid.Views.Base
Imports ESS.Bussines
Imports ESS.Objects
Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

#Region "Printing"

    Private Sub cmdPrint_BGDT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BGDT.ItemClick
        Try
            ' The guard passes when either a student is selected or the grid has rows, so ID_sv
            ' may still be 0 when the mark query runs.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim kkk As Integer = 0

                Dim strMa_TN As String = ""
                Dim dt_TN As New DataTable
                Dim Source_0 As String = ""

                Source_0 = "BẢNG GHI ĐIỂM THI"

                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                dt_TN = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                Dim dt0 As DataTable

                ' dt0 is the single working table and becomes the report source; the columns added
                ' next are filled further down. ThongTin_Diem and ThongTin_Ky are written later
                ' but not added here, so the query result must already contain them.
                dt0 = clsDiem.HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy(ID_sv)
                dt0.Columns.Add("TT", Type.GetType("System.Int32"))
                dt0.Columns.Add("Left_Right", Type.GetType("System.String"))
                dt0.Columns.Add("TBC_TL", Type.GetType("System.Double"))
                dt0.Columns.Add("TBC_TK", Type.GetType("System.Double"))
                dt0.Columns.Add("Xep_loai", Type.GetType("System.String"))



                If dt0.Rows.Count > 0 Then
                    Dim temp As String = "#"
                    Dim temp_shp As String = "#"
                    Dim temp_stcl As String = "#"
                    Dim temp_tbcmh As String = "#"
                    ' A copy keeps the look-ups into earlier terms from changing dt0.DefaultView
                    ' while the outer loops iterate it through its own RowFilter.
                    Dim dv3_temp As DataView = dt0.Copy.DefaultView
                    ' dt_temp holds one row per distinct (Hoc_ky_thi, Nam_hoc_thi) pair in
                    ' first-seen order of dt0, and it carries that term's display strings.
                    Dim dt_temp As New DataTable
                    dt_temp.Columns.Add("Left_Right", Type.GetType("System.String"))
                    dt_temp.Columns.Add("Hoc_ky", Type.GetType("System.Int32"))
                    dt_temp.Columns.Add("Nam_hoc", Type.GetType("System.String"))
                    dt_temp.Columns.Add("TBCTL_Ky", Type.GetType("System.Double"))
                    dt_temp.Columns.Add("TBC_Ky", Type.GetType("System.Double"))
                    dt_temp.Columns.Add("ThongTin_Diem", Type.GetType("System.String"))
                    dt_temp.Columns.Add("ThongTin_Ky", Type.GetType("System.String"))
                    Dim i As Integer
                    For i = 0 To dt0.Rows.Count - 1
                        dt_temp.DefaultView.RowFilter = "Hoc_ky=" & dt0.Rows(i)("Hoc_ky_thi") & " AND Nam_hoc='" & dt0.Rows(i)("Nam_hoc_thi") & "'"
                        If dt_temp.DefaultView.Count = 0 Then
                            Dim nrow As DataRow = dt_temp.NewRow
                            nrow("Left_Right") = ""
                            nrow("Hoc_ky") = dt0.Rows(i)("Hoc_ky_thi")
                            nrow("Nam_hoc") = dt0.Rows(i)("Nam_hoc_thi")
                            nrow("ThongTin_Diem") = ""
                            nrow("ThongTin_Ky") = ""
                            nrow("TBCTL_Ky") = 0
                            nrow("TBC_Ky") = 0
                            dt_temp.Rows.Add(nrow)
                        End If
                    Next
                    ' The TK pair sums only marks of at least 4 and the TL pair sums every mark of
                    ' at least 0. Both run over all terms processed so far.
                    Dim TBC_TK As Double = 0
                    Dim TBC_TL As Double = 0
                    Dim So_HT_TK As Double = 0
                    Dim So_HT_TL As Double = 0
                    For k = 0 To dt_temp.Rows.Count - 1
                        Dim TBCTK_Ky As Double = 0
                        Dim TBCTL_Ky As Double = 0
                        Dim So_HT_Ky As Double = 0
                        Dim So_HT_TL_Ky As Double = 0
                        Dim TBC_Ky As Double = 0
                        Dim Tong_RL As Double = 0
                        ' Nam_hoc values are compared as strings here and in the look-ups below.
                        dt0.DefaultView.RowFilter = "Hoc_ky_thi=" & dt_temp.Rows(k)("Hoc_ky") & " AND Nam_hoc_thi='" & dt_temp.Rows(k)("Nam_hoc") & "'"
                        For j = 0 To dt0.DefaultView.Count - 1
                            ' A row counts toward the averages only when Khong_tinh_TBCHT has a
                            ' value and that value is False. Rows with no value are skipped.
                            If dt0.DefaultView.Item(j)("Khong_tinh_TBCHT").ToString <> "" AndAlso dt0.DefaultView.Item(j)("Khong_tinh_TBCHT") = False Then
                                ' temp is a "#id#id#" list of subjects already met, so a subject
                                ' counts as repeated based on the row order of dt0, not on dates.
                                If temp.Contains("#" + dt0.DefaultView.Item(j)("ID_mon").ToString + "#") Then

                                    ' For a repeated subject with a passing mark, the cumulative
                                    ' TK totals only gain the improvement over the best
                                    ' earlier-term mark.
                                    If dt0.DefaultView.Item(j)("TBCMH_Max").ToString <> "" AndAlso dt0.DefaultView.Item(j)("TBCMH_Max") >= 4 Then
                                        Dim TBCMH_Max As Double = dt0.DefaultView.Item(j)("TBCMH_Max")
                                        Dim TBCMH_Max_cu As Double = -1
                                        ' This selects earlier attempts of the same subject: an
                                        ' earlier term in the same year, or any term from a
                                        ' lexically smaller year.
                                        dv3_temp.RowFilter = "((Hoc_ky_thi<" + dt_temp.Rows(k)("Hoc_ky").ToString + " AND Nam_hoc_thi='" + dt_temp.Rows(k)("Nam_hoc").ToString + "') OR (Nam_hoc_thi<'" + dt_temp.Rows(k)("Nam_hoc").ToString + "')) AND ID_mon= " + dt0.DefaultView.Item(j)("ID_mon").ToString

                                        For l = 0 To dv3_temp.Count - 1
                                            If TBCMH_Max_cu < dv3_temp.Item(l)("TBCMH_Max") Then
                                                TBCMH_Max_cu = dv3_temp.Item(l)("TBCMH_Max")
                                            End If
                                        Next
                                        ' If no earlier-term row exists, for example a second row
                                        ' in the same term, nothing is added to the cumulative TK
                                        ' sums.
                                        If TBCMH_Max > TBCMH_Max_cu AndAlso dv3_temp.Count > 0 Then
                                            ' When the earlier best was below 4, its credits were
                                            ' never counted, so they are added now and the whole
                                            ' new mark counts. For example, earlier 3.5 and now 6
                                            ' with 3 credits adds 3 credits and 18 points. Earlier
                                            ' 5 and now 7 with 2 credits adds (7-5)*2 = 4 points
                                            ' and no credits.
                                            If TBCMH_Max_cu < 4 Then
                                                So_HT_Ky += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                                TBCMH_Max_cu = 0
                                            End If
                                            TBCTK_Ky = TBCTK_Ky + TBCMH_Max * dt0.DefaultView.Item(j)("So_hoc_trinh") - TBCMH_Max_cu * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                            If TBCMH_Max_cu < 4 Then
                                                So_HT_TK += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                            End If
                                            TBC_TK = TBC_TK + TBCMH_Max * dt0.DefaultView.Item(j)("So_hoc_trinh") - TBCMH_Max_cu * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        End If
                                    End If
                                    If dt0.DefaultView.Item(j)("TBCMH_Max").ToString <> "" AndAlso dt0.DefaultView.Item(j)("TBCMH_Max") >= 0 Then
                                        Dim TBCMH_Max As Double = dt0.DefaultView.Item(j)("TBCMH_Max")
                                        Dim TBCMH_Max_cu As Double = -1
                                        dv3_temp.RowFilter = "((Hoc_ky_thi<" + dt_temp.Rows(k)("Hoc_ky").ToString + " AND Nam_hoc_thi='" + dt_temp.Rows(k)("Nam_hoc").ToString + "') OR (Nam_hoc_thi<'" + dt_temp.Rows(k)("Nam_hoc").ToString + "')) AND ID_mon= " + dt0.DefaultView.Item(j)("ID_mon").ToString

                                        For l = 0 To dv3_temp.Count - 1
                                            If TBCMH_Max_cu < dv3_temp.Item(l)("TBCMH_Max") Then
                                                TBCMH_Max_cu = dv3_temp.Item(l)("TBCMH_Max")
                                            End If
                                        Next
                                        ' The term average counts every attempt taken in the term
                                        ' at full weight, whether or not it improves on an earlier
                                        ' one.
                                        TBC_Ky += TBCMH_Max * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        So_HT_TL_Ky += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        ' The cumulative TL sums only gain the improvement. No
                                        ' credits are added because the first attempt already
                                        ' counted them.
                                        If TBCMH_Max > TBCMH_Max_cu AndAlso dv3_temp.Count > 0 Then
                                            TBCTL_Ky = TBCTL_Ky + TBCMH_Max * dt0.DefaultView.Item(j)("So_hoc_trinh") - TBCMH_Max_cu * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                            TBC_TL = TBC_TL + TBCMH_Max * dt0.DefaultView.Item(j)("So_hoc_trinh") - TBCMH_Max_cu * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        End If
                                    End If
                                    dv3_temp.RowFilter = "1=1"
                                Else
                                    ' This is the first time the subject appears, so it is
                                    ' recorded as seen. temp_shp and temp_tbcmh collect the
                                    ' credits and marks in the same "#" format.
                                    temp += dt0.DefaultView.Item(j)("ID_mon").ToString + "#"
                                    temp_shp += dt0.DefaultView.Item(j)("So_hoc_trinh").ToString + "#"
                                    temp_tbcmh += dt0.DefaultView.Item(j)("TBCMH_Max").ToString + "#"
                                    ' On a first attempt, a mark of at least 4 goes in full into
                                    ' the term's and the cumulative TK credits and points.
                                    If dt0.DefaultView.Item(j)("TBCMH_Max").ToString <> "" AndAlso dt0.DefaultView.Item(j)("TBCMH_Max") >= 4 Then
                                        So_HT_Ky += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        TBCTK_Ky += dt0.DefaultView.Item(j)("TBCMH_Max") * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        So_HT_TK += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        TBC_TK += dt0.DefaultView.Item(j)("TBCMH_Max") * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                    End If

                                    ' Any non-negative first attempt feeds the term average and
                                    ' the cumulative TL totals.
                                    If dt0.DefaultView.Item(j)("TBCMH_Max").ToString <> "" AndAlso dt0.DefaultView.Item(j)("TBCMH_Max") >= 0 Then
                                        So_HT_TL_Ky += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        TBCTL_Ky += dt0.DefaultView.Item(j)("TBCMH_Max") * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        TBC_Ky += dt0.DefaultView.Item(j)("TBCMH_Max") * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        So_HT_TL += dt0.DefaultView.Item(j)("So_hoc_trinh")
                                        TBC_TL += dt0.DefaultView.Item(j)("TBCMH_Max") * dt0.DefaultView.Item(j)("So_hoc_trinh")
                                    End If
                                End If
                            End If
                            ' When several rows of the term carry Tong_Diem_RL, the last one in
                            ' view order wins.
                            If dt0.DefaultView.Item(j)("Tong_Diem_RL").ToString <> "" Then
                                Tong_RL = dt0.DefaultView.Item(j)("Tong_Diem_RL")
                            End If
                        Next
                        If So_HT_TL <> 0 Then
                            ' Each per-term figure is the running total divided by its credits so
                            ' far. The 0.000001 nudge makes a value stored just under a .xx5
                            ' boundary round up, where Math.Round's default to-even rule could
                            ' round it down; for example 7.125 becomes 7.13. With zero credits the
                            ' raw sum is left as it is.
                            TBCTL_Ky = Math.Round((TBC_TL / So_HT_TL) + 0.000001, 2)
                        End If
                        If So_HT_TL_Ky <> 0 Then
                            TBC_Ky = Math.Round((TBC_Ky / So_HT_TL_Ky) + 0.000001, 2)
                        End If
                        If So_HT_TK <> 0 Then
                            TBCTK_Ky = Math.Round((TBC_TK / So_HT_TK) + 0.000001, 2)
                        End If
                        ' The displayed cumulative average is TBCTK_Ky, which counts only marks of
                        ' at least 4.
                        dt_temp.Rows(k)("ThongTin_Diem") = " ĐTB Học tập Kỳ(Thang 10): " + CStr(TBC_Ky) + vbNewLine _
                                    + " ĐTB Tích lũy (Thang 10): " + CStr(TBCTK_Ky) + vbNewLine _
                                    + " ĐTB Rèn Luyện: " + CStr(Tong_RL)

                        dt_temp.Rows(k)("ThongTin_Ky") = "Học kỳ: " & dt_temp.Rows(k)("Hoc_ky") & "  -  Năm học: " & dt_temp.Rows(k)("Nam_hoc")
                        ' The first half of the terms go to the left column and the rest to the
                        ' right; with 5 terms, k values 0, 1 and 2 are below 2.5 and become "L".
                        If k < dt_temp.Rows.Count / 2 Then
                            dt_temp.Rows(k)("Left_Right") = "L"
                        Else
                            dt_temp.Rows(k)("Left_Right") = "R"
                        End If

                        dt0.DefaultView.RowFilter = "1=1"
                    Next
                    ' After all terms, the running sums become overall averages with the same
                    ' rounding. These are shared by every row.
                    If So_HT_TL <> 0 Then
                        TBC_TL = Math.Round((TBC_TL / So_HT_TL) + 0.000001, 2)
                    End If
                    If So_HT_TK <> 0 Then
                        TBC_TK = Math.Round((TBC_TK / So_HT_TK) + 0.000001, 2)
                    End If
                    ' This copies each row's term block and the overall averages back onto the
                    ' mark rows by matching the term. Xep_loai is left blank.
                    For k = 0 To dt0.Rows.Count - 1
                        dt_temp.DefaultView.RowFilter = "Hoc_ky=" & dt0.Rows(k)("Hoc_ky_thi") & " AND Nam_hoc='" & dt0.Rows(k)("Nam_hoc_thi") & "'"
                        If dt_temp.DefaultView.Count > 0 Then
                            dt0.Rows(k)("TBC_TL") = TBC_TL
                            dt0.Rows(k)("TBC_TK") = TBC_TK
                            dt0.Rows(k)("Xep_loai") = ""
                            dt0.Rows(k)("ThongTin_Diem") = dt_temp.DefaultView(0)("ThongTin_Diem")
                            dt0.Rows(k)("ThongTin_Ky") = dt_temp.DefaultView(0)("ThongTin_Ky")
                            dt0.Rows(k)("Left_Right") = dt_temp.DefaultView(0)("Left_Right")
                        End If
                    Next

                End If


                dt0.DefaultView.RowFilter = "1=1"
                Dim TBC As DataView = dt0.DefaultView
                ' The sort sets report order, and TT numbers rows 1..n in that sorted order. When
                ' dt0 was empty, the viewer still opens with an empty view.
                TBC.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                Dim tt As Integer
                For tt = 0 To TBC.Count - 1
                    TBC(tt)("TT") = tt + 1
                Next

                ' The Using block disposes the viewer form once the modal dialog closes.
                Using frm_Print_TN As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_KyNam", TBC, Source_0, "", "", "", "", "", "", False)
                    frm_Print_TN.ShowDialog(False, Nothing)
                End Using

            End If
        Catch ex As Exception
            ' Any failure while loading, computing or showing the report is reported to the user
            ' with the exception message instead of being raised.
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " + ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try


    End Sub

#End Region

End Class
