' Prints a student's term-by-term transcript with per-term and cumulative grade averages. It loads
' the student's per-term grade rows and builds a helper table with one row per distinct term and
' year. It then walks those terms in order, keeping running credit and grade-point totals. Retaken
' courses replace earlier results only when the new score is higher. Each term's summary text and
' the final cumulative averages are copied back onto the grade rows, which are sorted and passed
' to a report viewer.
Imports DevExpress.XtraBars
Imports System

Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form
#Region "KhaiBao"
#End Region

    ''' <summary>
    ''' Runs only when there is a student ID or the grid holds rows; any exception is shown in a
    ''' message box instead of propagating.
    ''' </summary>
    Private Sub cmdPrint_BD_Ky_TL_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrint_BD_Ky_TL.ItemClick
        Try
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim vitri = 0
                Dim lstIn As String = ""
                Dim dtKhoa As New DataTable


                Dim strTitle_report As String = ""
                strTitle_report = "KẾT QUẢ HỌC TẬP"
                obj_Bussines = New ESS.Bussines.DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                dtKhoa = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                ' Each row is one course result in one exam term. Later steps read Hoc_ky_thi,
                ' Nam_hoc_thi, ID_mon, So_hoc_trinh, Diem_so_max, TBCMH_Max, Khong_tinh_TBCHT,
                ' Tong_Diem_RL, ThongTin_Diem and ThongTin_Ky.
                Dim dt = clsDiem.HienThi_ChiTietBangDiemSinhVien_TheoKy(ID_sv)
                'thực hiện tính điểm trung bình chung ky và trung bình chung tích lũy
                dt.Columns.Add("TT", GetType(Integer))
                dt.Columns.Add("Left_Right", GetType(String))

                dt.Columns.Add("TBC_TL", GetType(Double))
                dt.Columns.Add("TBC_TK", GetType(Double))
                dt.Columns.Add("Xep_loai", GetType(String))
                Dim dvThongTin As DataView
                If dt.Rows.Count > 0 Then
                    'thực hiện tính điểm tung bình chung tích 
                    Dim ID_Mon_KeyFind As String = "#"
                    Dim So_hoc_trinh_KeyFind As String = "#"
                    Dim Diem_So_ID_Mon_KeyFind As String = "#"
                    Dim TBCMH_Max_KeyFind As String = "#"
                    ' Works on a copy so that filtering for earlier attempts of a course does not
                    ' reset dt.DefaultView, which the inner loop is iterating.
                    Dim dvMon As DataView = dt.Copy.DefaultView
                    Dim dtTmp As New DataTable
                    'Tạo thông tin điểm
                    dtTmp.Columns.Add("Left_Right", GetType(String))
                    dtTmp.Columns.Add("Hoc_ky", GetType(Integer))
                    dtTmp.Columns.Add("Nam_hoc", GetType(String))
                    dtTmp.Columns.Add("TBCTL_Ky", GetType(Double))
                    dtTmp.Columns.Add("TBC_Ky", GetType(Double))
                    dtTmp.Columns.Add("ThongTin_Diem", GetType(String))
                    dtTmp.Columns.Add("ThongTin_Ky", GetType(String))
                    ' Adds one helper row per distinct term and year, in the order each first
                    ' appears in dt. Terms are later processed in that order, so the first attempt
                    ' of a course is the one in the earliest term processed.
                    For k As Integer = 0 To dt.Rows.Count - 1 Step 1
                        dtTmp.DefaultView.RowFilter = "Hoc_ky=" & dt.Rows(k).Item("Hoc_ky_thi") & " AND Nam_hoc='" & dt.Rows(k).Item("Nam_hoc_thi") & "'"
                        If dtTmp.DefaultView.Count = 0 Then
                            Dim drTmp As DataRow = dtTmp.NewRow
                            drTmp.Item("Left_Right") = ""
                            drTmp.Item("Hoc_ky") = dt.Rows(k).Item("Hoc_ky_thi")
                            drTmp.Item("Nam_hoc") = dt.Rows(k).Item("Nam_hoc_thi")
                            drTmp.Item("ThongTin_Diem") = ""
                            drTmp.Item("ThongTin_Ky") = ""
                            drTmp.Item("TBCTL_Ky") = 0
                            drTmp.Item("TBC_Ky") = 0
                            dtTmp.Rows.Add(drTmp)
                        End If
                    Next
                    'Kiểm tra xem có thay thế học phần không qua thì cập nhật
                    Dim DTong_TuTL As Double = 0
                    ' These totals span all terms, so each term's cumulative figures include every
                    ' earlier term.
                    Dim DTong_TuTK As Double = 0
                    Dim T12_DTong_TL As Double = 0
                    Dim Tong_TC_TK As Double = 0
                    Dim Tong_TC_TL As Double = 0
                    For i As Integer = 0 To dtTmp.Rows.Count - 1 Step 1
                        Dim DTong_TL_Ky As Double = 0
                        Dim DTong_Ky As Double = 0
                        Dim DTB_Ky As Double = 0
                        Dim Tong_TC_Ky As Double = 0
                        Dim Tong_TC_TL_Ky As Double = 0
                        Dim Tong_DRL As Double = 0
                        ' Narrows dt's default view to the current term; the filter is cleared
                        ' again before the report is built.
                        dt.DefaultView.RowFilter = "Hoc_ky_thi=" & dtTmp.Rows(i).Item("Hoc_ky") & " AND Nam_hoc_thi='" & dtTmp.Rows(i).Item("Nam_hoc") & "'"

                        For j As Integer = 0 To dt.DefaultView.Count - 1 Step 1
                            ' Rows with a null exclusion flag give an empty string and are
                            ' skipped, as are rows flagged True; only rows flagged False count
                            ' toward averages.
                            If dt.DefaultView(j).Item("Khong_tinh_TBCHT").ToString <> "" Then
                                If dt.DefaultView(j).Item("Khong_tinh_TBCHT") = False Then
                                    'Kiểm tra xem học phần đó có thay thế hay không?
                                    If ID_Mon_KeyFind.Contains("#" & dt.DefaultView(j).Item("ID_mon").ToString & "#") Then
                                        ' Retake of a passed course (score at least 1) adjusts the
                                        ' accumulated totals by swapping in the better result.
                                        ' This only happens if it beats the best earlier attempt.
                                        If dt.DefaultView(j).Item("Diem_so_max") >= 1 Then
                                            Dim Diem_Phan_Cu As Double = dt.DefaultView(j).Item("TBCMH_Max")
                                            Dim Diem_So_Cu As Double = dt.DefaultView(j).Item("Diem_so_max")
                                            Dim Diem_Phan_Moi As Double = -1
                                            Dim Diem_So_Moi As Double = -1
                                            ' Selects earlier attempts of the same course: an
                                            ' earlier term in the same year, or any term in an
                                            ' earlier year. The year comparison is a string
                                            ' comparison.
                                            dvMon.RowFilter = "((Hoc_ky_thi<" & dtTmp.Rows(i).Item("Hoc_ky").ToString & " AND Nam_hoc_thi='" & dtTmp.Rows(i).Item("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & dtTmp.Rows(i).Item("Nam_hoc").ToString & "')" & ") AND ID_mon= " & dt.DefaultView(j).Item("ID_mon").ToString
                                            For k As Integer = 0 To dvMon.Count - 1 Step 1
                                                If Diem_Phan_Moi < dvMon(k).Item("TBCMH_Max") Then
                                                    Diem_Phan_Moi = dvMon(k).Item("TBCMH_Max")
                                                    Diem_So_Moi = dvMon(k).Item("Diem_so_max")
                                                End If
                                            Next
                                            ' If the earlier best was a fail (below 1), the
                                            ' credits were never accumulated, so they are added
                                            ' now. Example: 3 credits failed with 0, then retaken
                                            ' with 2.5, adds 3 credits and 7.5 points.
                                            If Diem_Phan_Cu > Diem_Phan_Moi AndAlso dvMon.Count > 0 Then
                                                If Diem_So_Moi < 1 Then
                                                    Tong_TC_TL_Ky += dt.DefaultView(j).Item("So_hoc_trinh")
                                                End If
                                                ' Otherwise the old points are swapped for the new
                                                ' ones. Example: 3 credits, 2.0 to 3.0 gives (3.0 −
                                                ' 2.0) × 3 = 3 extra points and no new credits.
                                                DTong_TL_Ky = DTong_TL_Ky + Diem_So_Cu * dt.DefaultView(j).Item("So_hoc_trinh") - Diem_So_Moi * dt.DefaultView(j).Item("So_hoc_trinh")
                                                If Diem_So_Moi < 1 Then
                                                    Tong_TC_TL += dt.DefaultView(j).Item("So_hoc_trinh")
                                                End If
                                                If Diem_So_Moi >= 1 Then
                                                    DTong_TuTL = DTong_TuTL + Diem_So_Cu * dt.DefaultView(j).Item("So_hoc_trinh") - Diem_So_Moi * dt.DefaultView(j).Item("So_hoc_trinh")
                                                Else
                                                    DTong_TuTL += (Diem_So_Cu * dt.DefaultView(j).Item("So_hoc_trinh"))
                                                End If
                                            End If
                                        End If
                                        ' Every scored retake counts fully in this term's own
                                        ' average. The cumulative attempted totals change only by
                                        ' the score difference, since the credits were counted on
                                        ' the first attempt.
                                        If dt.DefaultView(j).Item("Diem_so_max") >= 0 Then
                                            Dim Diem_Phan_Cu As Double = dt.DefaultView(j).Item("TBCMH_Max")
                                            Dim Diem_So_Cu As Double = dt.DefaultView(j).Item("Diem_so_max")
                                            Dim Diem_Phan_Moi As Double = -1
                                            Dim Diem_So_Moi As Double = -1
                                            dvMon.RowFilter = "((Hoc_ky_thi<" & dtTmp.Rows(i).Item("Hoc_ky").ToString & " AND Nam_hoc_thi='" & dtTmp.Rows(i).Item("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & dtTmp.Rows(i).Item("Nam_hoc").ToString & "')" & ") AND ID_mon= " & dt.DefaultView(j).Item("ID_mon").ToString
                                            For k As Integer = 0 To dvMon.Count - 1 Step 1
                                                If Diem_Phan_Moi < dvMon(k).Item("TBCMH_Max") Then
                                                    Diem_Phan_Moi = dvMon(k).Item("TBCMH_Max")
                                                    Diem_So_Moi = dvMon(k).Item("Diem_so_max")
                                                End If
                                            Next
                                            DTB_Ky += (Diem_So_Cu * dt.DefaultView(j).Item("So_hoc_trinh"))
                                            Tong_TC_Ky += dt.DefaultView(j).Item("So_hoc_trinh")

                                            If Diem_Phan_Cu > Diem_Phan_Moi AndAlso dvMon.Count > 0 Then
                                                DTong_Ky = DTong_Ky + Diem_So_Cu * dt.DefaultView(j).Item("So_hoc_trinh") - Diem_So_Moi * dt.DefaultView(j).Item("So_hoc_trinh")
                                                DTong_TuTK = DTong_TuTK + Diem_So_Cu * dt.DefaultView(j).Item("So_hoc_trinh") - Diem_So_Moi * dt.DefaultView(j).Item("So_hoc_trinh")
                                                ' Adjusts the TBCMH_Max-based total in the same way,
                                                ' using the 10-point-style column values rather than
                                                ' Diem_so_max.
                                                T12_DTong_TL = T12_DTong_TL + Diem_Phan_Cu * dt.DefaultView(j).Item("So_hoc_trinh") - Diem_Phan_Moi * dt.DefaultView(j).Item("So_hoc_trinh")
                                            End If
                                        End If

                                        ' Resets the copy's filter so the next lookup starts
                                        ' clean.
                                        dvMon.RowFilter = "1=1"
                                    Else
                                        ' Records the course as seen. Each ID is wrapped in #, as
                                        ' in "#12#34#", so the later Contains check for "#3#"
                                        ' cannot match inside 34.
                                        ID_Mon_KeyFind &= dt.DefaultView(j).Item("ID_mon").ToString & "#"
                                        So_hoc_trinh_KeyFind &= dt.DefaultView(j).Item("So_hoc_trinh").ToString & "#"
                                        Diem_So_ID_Mon_KeyFind &= dt.DefaultView(j).Item("Diem_so_max").ToString & "#"
                                        TBCMH_Max_KeyFind &= dt.DefaultView(j).Item("TBCMH_Max").ToString & "#"
                                        ' A first attempt adds to the accumulated totals only when
                                        ' it is a pass (at least 1).
                                        If dt.DefaultView(j).Item("Diem_so_max") >= 1 Then
                                            Tong_TC_TL_Ky += dt.DefaultView(j).Item("So_hoc_trinh")
                                            DTong_TL_Ky += (dt.DefaultView(j).Item("Diem_so_max") * dt.DefaultView(j).Item("So_hoc_trinh"))
                                            Tong_TC_TL += dt.DefaultView(j).Item("So_hoc_trinh")
                                            DTong_TuTL += (dt.DefaultView(j).Item("Diem_so_max") * dt.DefaultView(j).Item("So_hoc_trinh"))
                                        End If
                                        ' Any non-negative score adds to both the term totals and
                                        ' the cumulative attempted totals.
                                        If dt.DefaultView(j).Item("Diem_so_max") >= 0 Then
                                            Tong_TC_Ky += dt.DefaultView(j).Item("So_hoc_trinh")
                                            DTong_Ky += (dt.DefaultView(j).Item("Diem_so_max") * dt.DefaultView(j).Item("So_hoc_trinh"))
                                            DTB_Ky += (dt.DefaultView(j).Item("Diem_so_max") * dt.DefaultView(j).Item("So_hoc_trinh"))
                                            Tong_TC_TK += dt.DefaultView(j).Item("So_hoc_trinh")
                                            DTong_TuTK += (dt.DefaultView(j).Item("Diem_so_max") * dt.DefaultView(j).Item("So_hoc_trinh"))
                                            T12_DTong_TL += (dt.DefaultView(j).Item("TBCMH_Max") * dt.DefaultView(j).Item("So_hoc_trinh"))
                                        End If
                                    End If
                                End If
                            End If
                            ' The term's conduct score is taken from the last row in the term that
                            ' has a non-empty Tong_Diem_RL.
                            If dt.DefaultView(j).Item("Tong_Diem_RL").ToString <> "" Then
                                Tong_DRL = dt.DefaultView(j).Item("Tong_Diem_RL")
                            End If

                        Next
                        If Tong_TC_Ky <> 0 Then
                            ' The tiny offset pushes exact halves upward before Math.Round, which
                            ' rounds halves to even by default. For example, 3.125 gives 3.13
                            ' instead of 3.12.
                            DTB_Ky = Math.Round(DTB_Ky / Tong_TC_Ky + 0.000001, 2)
                        End If
                        If Tong_TC_TK <> 0 Then
                            ' DTong_Ky is overwritten with the cumulative attempted average up to
                            ' this term, not the term's own value.
                            DTong_Ky = Math.Round(DTong_TuTK / Tong_TC_TK + 0.000001, 2)
                        End If
                        If Tong_TC_TL <> 0 Then
                            ' Running accumulated average up to and including this term. It is the
                            ' ĐTBTL value shown for the term.
                            DTong_TL_Ky = Math.Round(DTong_TuTL / Tong_TC_TL + 0.000001, 2)
                        End If
                        dtTmp.Rows(i).Item("ThongTin_Diem") = "ĐTB Kỳ: " & DTB_Ky & "    ĐTBTL: " & DTong_TL_Ky & "   ĐRL kỳ: " & Tong_DRL
                        dtTmp.Rows(i).Item("ThongTin_Ky") = "Học kỳ: " & dtTmp.Rows(i).Item("Hoc_ky") & "  -  Năm học: " & dtTmp.Rows(i).Item("Nam_hoc")

                        ' Splits terms between two report columns using real division. With 5
                        ' terms the limit is 2.5, so terms 0–2 go left and 3–4 go right.
                        If i < dtTmp.Rows.Count / 2 Then
                            dtTmp.Rows(i).Item("Left_Right") = "L"
                        Else
                            dtTmp.Rows(i).Item("Left_Right") = "R"
                        End If
                    Next
                    ' Final cumulative averages after all terms, using the same rounding as the
                    ' per-term figures.
                    If Tong_TC_TK <> 0 Then
                        DTong_TuTK = Math.Round(DTong_TuTK / Tong_TC_TK + 0.000001, 2)
                        T12_DTong_TL = Math.Round(T12_DTong_TL / Tong_TC_TK + 0.000001, 2)
                    End If
                    If Tong_TC_TL <> 0 Then
                        DTong_TuTL = Math.Round(DTong_TuTL / Tong_TC_TL + 0.000001, 2)
                    End If

                    ' Every row receives the same final cumulative averages, plus its own term's
                    ' summary text and column side from the helper table.
                    For j As Integer = 0 To dt.Rows.Count - 1 Step 1
                        dtTmp.DefaultView.RowFilter = "Hoc_ky=" & dt.Rows(j).Item("Hoc_ky_thi") & " AND Nam_hoc='" & dt.Rows(j).Item("Nam_hoc_thi") & "'"
                        If dtTmp.DefaultView.Count > 0 Then
                            dt.Rows(j).Item("TBC_TL") = DTong_TuTL
                            dt.Rows(j).Item("TBC_TK") = DTong_TuTK
                            dt.Rows(j).Item("Xep_loai") = ""
                            dt.Rows(j).Item("ThongTin_Diem") = dtTmp.DefaultView.Item(0).Item("ThongTin_Diem")
                            dt.Rows(j).Item("ThongTin_Ky") = dtTmp.DefaultView.Item(0).Item("ThongTin_Ky")
                            dt.Rows(j).Item("Left_Right") = dtTmp.DefaultView.Item(0).Item("Left_Right")
                        End If
                    Next
                End If
                dvThongTin = dt.DefaultView
                ' Clears the last per-term filter left by the loop so every row reaches the
                ' report. If dt had no rows, an empty view is still shown.
                dvThongTin.RowFilter = ""
                ' Sorts by year, then term, so each term's rows stay grouped with their summary
                ' text.
                dvThongTin.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                Using obj = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_TheoKy", dvThongTin, strTitle_report, "", "", "", "", "", "", False)
                    obj.ShowDialog(False, Nothing)
                End Using

            End If

        Catch ex As Exception
            ' Shows the exception message in a critical message box.
            mdlMsg.Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
