' Prints one student's grade record grouped by term. The student's full grade table is fetched,
' one summary row is built for each distinct term and year, and the terms are then walked in that
' order. For each term the code builds a term average, a running cumulative average over passed
' subjects and a conduct score. Retaken subjects are detected through a '#'-delimited list of
' subject IDs already seen, and each retake is compared with the best earlier attempt, found
' through a separate view over a copy of the grade table. The term summaries and the grand
' averages are copied back onto every grade row, the rows are sorted and numbered, and the result
' is shown in a modal report viewer.
Imports ESS.Bussines
Imports ESS.Objects
Imports TorvoLor
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the print button. Any exception along the way is caught at the end and shown as a
    ''' message, so a failure prints nothing.
    ''' </summary>
    Private Sub cmdPrint_BGDT_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BGDT.ItemClick
        Try
            ' Or evaluates both sides. The report is built when the form has a positive student ID
            ' or the grid shows rows, but the data itself always comes from ID_sv and objSV.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim Nam_hoc_thi As Integer = 0
                Dim Hoc_ky_thi As String = ""
                Dim tblKQ As New DataTable
                Dim strTieude As String = ""
                strTieude = "BẢNG GHI ĐIỂM THI"

                ' obj_Bussines is a form-level field and is replaced on every print, using the
                ' class ID of the student held in objSV.
                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                tblKQ = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                ' The returned table must already have Hoc_ky_thi, Nam_hoc_thi, ID_mon,
                ' So_hoc_trinh, TBCMH_Max, Khong_tinh_TBCHT, Tong_Diem_RL, ThongTin_Diem and
                ' ThongTin_Ky, because these are read or written below without being added here.
                Dim Table_Diem As DataTable = clsDiem.HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy(ID_sv)


                ' TT receives the print order number, Left_Right the side the term block is placed
                ' on, and TBC_TL and TBC_TK the grand averages, which are the same for every row.
                Table_Diem.Columns.Add("TT", GetType(Integer))
                Table_Diem.Columns.Add("Left_Right", GetType(String))
                Table_Diem.Columns.Add("TBC_TL", GetType(Double))
                Table_Diem.Columns.Add("TBC_TK", GetType(Double))
                Table_Diem.Columns.Add("Xep_loai", GetType(String))

                If Table_Diem.Rows.Count > 0 Then
                    ' Each list starts with '#', so a lookup of '#' & id & '#' matches whole IDs
                    ' only. For example, '#12#' is not found in '#112#'.
                    Dim strTongMonHoc_Dem As String = "#"
                    Dim strTongSoHocTrinh_Dem As String = "#"
                    Dim strTatCaMonHoc As String = "#"
                    Dim strTBCMH_Max As String = "#"

                    ' The copy's view can be filtered to earlier attempts of a subject without
                    ' disturbing Table_Diem.DefaultView, which stays filtered to the current term
                    ' while its rows are being walked.
                    Dim dv_TongHopDiem_CaNhan As DataView = Table_Diem.Copy.DefaultView

                    ' Holds one row per distinct term and year, with its display text, in the
                    ' order that pair first appears in Table_Diem.
                    Dim Table_ThongTin_DiemTheoKy As New DataTable
                    Table_ThongTin_DiemTheoKy.Columns.Add("Left_Right", GetType(String))
                    Table_ThongTin_DiemTheoKy.Columns.Add("Hoc_ky", GetType(Integer))
                    Table_ThongTin_DiemTheoKy.Columns.Add("Nam_hoc", GetType(String))
                    Table_ThongTin_DiemTheoKy.Columns.Add("TBCTL_Ky", GetType(Double))
                    Table_ThongTin_DiemTheoKy.Columns.Add("TBC_Ky", GetType(Double))
                    Table_ThongTin_DiemTheoKy.Columns.Add("ThongTin_Diem", GetType(String))
                    Table_ThongTin_DiemTheoKy.Columns.Add("ThongTin_Ky", GetType(String))

                    ' Removes duplicate pairs. Rows for term 1 of year A, term 1 of year A and
                    ' term 2 of year A give two summary rows.
                    For Hoc_Ky As Integer = 0 To Table_Diem.Rows.Count - 1
                        Table_ThongTin_DiemTheoKy.DefaultView.RowFilter = "Hoc_ky=" & Table_Diem.Rows(Hoc_Ky)("Hoc_ky_thi") & " AND Nam_hoc='" & Table_Diem.Rows(Hoc_Ky)("Nam_hoc_thi") & "'"

                        If Table_ThongTin_DiemTheoKy.DefaultView.Count = 0 Then
                            Dim dr_kq As DataRow = Table_ThongTin_DiemTheoKy.NewRow
                            dr_kq("Left_Right") = ""
                            dr_kq("Hoc_ky") = Table_Diem.Rows(Hoc_Ky)("Hoc_ky_thi")
                            dr_kq("Nam_hoc") = Table_Diem.Rows(Hoc_Ky)("Nam_hoc_thi")
                            dr_kq("ThongTin_Diem") = ""
                            dr_kq("ThongTin_Ky") = ""
                            dr_kq("TBCTL_Ky") = 0
                            dr_kq("TBC_Ky") = 0
                            Table_ThongTin_DiemTheoKy.Rows.Add(dr_kq)
                        End If
                    Next

                    ' These four totals run across all terms and are never reset, so every later
                    ' term builds on the earlier ones.
                    Dim TBC_Ky_Tong As Double = 0
                    Dim TBC_TK_Ky_Tong As Double = 0
                    Dim TBC_TL_Ky_Tong As Double = 0
                    Dim TBC_Ky_Mau As Double = 0

                    For Hoc_Ky As Integer = 0 To Table_ThongTin_DiemTheoKy.Rows.Count - 1
                        ' These accumulators are reset for each term.
                        Dim TBC_Ky_Mot_Ky As Double = 0
                        Dim TBC_Ky_Mau_Mot_Ky As Double = 0
                        Dim TBC_TL_Mot_ky As Double = 0
                        Dim TBC_TL_Mau_Mot_ky As Double = 0
                        Dim SoTinChi_Dat_Mot_ky As Double = 0
                        Dim Diem_RL_Mot_ky As Double = 0

                        ' Restricts the view to the grade rows of the term being summarised.
                        Table_Diem.DefaultView.RowFilter = "Hoc_ky_thi=" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Hoc_ky") & " AND Nam_hoc_thi='" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Nam_hoc") & "'"
                        For Row_Diem As Integer = 0 To Table_Diem.DefaultView.Count - 1
                            ' Rows with an empty flag, or with the flag set, are left out of every
                            ' average and are not added to the seen-subject list. Their conduct
                            ' score is still read below.
                            If Table_Diem.DefaultView(Row_Diem)("Khong_tinh_TBCHT").ToString <> "" AndAlso Table_Diem.DefaultView(Row_Diem)("Khong_tinh_TBCHT") = False Then
                                ' A subject already seen in an earlier processed row is treated as
                                ' a retake. The first time a subject appears, it goes through the
                                ' Else branch.
                                If strTongMonHoc_Dem.Contains("#" & Table_Diem.DefaultView(Row_Diem)("ID_mon").ToString & "#") Then
                                    'TBC kỳ
                                    If Table_Diem.DefaultView(Row_Diem)("TBCMH_Max").ToString <> "" AndAlso Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") >= 4 Then
                                        Dim DTB_Mon_MoiNhat As Double = Table_Diem.DefaultView(Row_Diem)("TBCMH_Max")
                                        Dim DTB_Mon_CuNhat As Double = -1
                                        ' Finds this subject's attempts in earlier terms of the
                                        ' same year or in earlier years. Years are compared as
                                        ' text, so the year strings must sort in chronological
                                        ' order.
                                        dv_TongHopDiem_CaNhan.RowFilter = "((Hoc_ky_thi<" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Hoc_ky").ToString & " AND Nam_hoc_thi='" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Nam_hoc").ToString & "')) AND ID_mon= " & Table_Diem.DefaultView(Row_Diem)("ID_mon").ToString
                                        For index2 As Integer = 0 To dv_TongHopDiem_CaNhan.Count - 1
                                            ' DTB_Mon_CuNhat ends as the best earlier grade, or
                                            ' stays -1 when no earlier attempt has a grade.
                                            If dv_TongHopDiem_CaNhan(index2)("TBCMH_Max").ToString <> "" AndAlso DTB_Mon_CuNhat < dv_TongHopDiem_CaNhan(index2)("TBCMH_Max") Then
                                                DTB_Mon_CuNhat = dv_TongHopDiem_CaNhan(index2)("TBCMH_Max")
                                            End If
                                        Next
                                        ' A retake only changes the passed-only totals when it
                                        ' beats the best earlier grade. For example, with an
                                        ' earlier 3.5, a new 6 and 3 credits, the 3 credits are
                                        ' added and the total grows by 18, because the failed
                                        ' attempt was never counted.
                                        If DTB_Mon_MoiNhat > DTB_Mon_CuNhat Then
                                            If DTB_Mon_CuNhat < 4 Then
                                                SoTinChi_Dat_Mot_ky += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                                DTB_Mon_CuNhat = 0
                                            End If
                                            ' When the earlier grade was a pass, only the
                                            ' difference is added. With an earlier 5, a new 7 and
                                            ' 2 credits, the total grows by 4 and the credits stay
                                            ' the same.
                                            TBC_Ky_Mot_Ky = TBC_Ky_Mot_Ky + (DTB_Mon_MoiNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")) - (DTB_Mon_CuNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                            If DTB_Mon_CuNhat < 4 Then
                                                TBC_Ky_Mau += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                            End If
                                            TBC_Ky_Tong = TBC_Ky_Tong + (DTB_Mon_MoiNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")) - (DTB_Mon_CuNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                        End If
                                    End If

                                    'TB tích lũy
                                    If Table_Diem.DefaultView(Row_Diem)("TBCMH_Max").ToString <> "" AndAlso Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") >= 0 Then
                                        Dim DTB_Mon_MoiNhat As Double = Table_Diem.DefaultView(Row_Diem)("TBCMH_Max")
                                        Dim DTB_Mon_CuNhat As Double = -1
                                        dv_TongHopDiem_CaNhan.RowFilter = "((Hoc_ky_thi<" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Hoc_ky").ToString & " AND Nam_hoc_thi='" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Nam_hoc").ToString & "')) AND ID_mon= " & Table_Diem.DefaultView(Row_Diem)("ID_mon").ToString
                                        For index2 As Integer = 0 To dv_TongHopDiem_CaNhan.Count - 1
                                            If dv_TongHopDiem_CaNhan(index2)("TBCMH_Max").ToString <> "" AndAlso DTB_Mon_CuNhat < dv_TongHopDiem_CaNhan(index2)("TBCMH_Max") Then
                                                DTB_Mon_CuNhat = dv_TongHopDiem_CaNhan(index2)("TBCMH_Max")
                                            End If
                                        Next
                                        ' The term average counts every graded attempt in the term
                                        ' at its full grade, whether or not it improves on earlier
                                        ' attempts.
                                        TBC_TL_Mot_ky += (DTB_Mon_MoiNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                        TBC_TL_Mau_Mot_ky += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                        If DTB_Mon_MoiNhat > DTB_Mon_CuNhat Then
                                            ' No earlier graded attempt counted, so this one adds its
                                            ' credits and its full grade.
                                            If DTB_Mon_CuNhat < 0 Then
                                                TBC_TL_Ky_Tong += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                                DTB_Mon_CuNhat = 0
                                            End If
                                            TBC_Ky_Mau_Mot_Ky = TBC_Ky_Mau_Mot_Ky + (DTB_Mon_MoiNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")) - (DTB_Mon_CuNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                            ' For all graded attempts, the cumulative total keeps
                                            ' only the best grade per subject by adding the
                                            ' improvement over the earlier best.
                                            TBC_TK_Ky_Tong = TBC_TK_Ky_Tong + (DTB_Mon_MoiNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")) - (DTB_Mon_CuNhat * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                        End If
                                    End If
                                    ' Clears the retake filter before the next row.
                                    dv_TongHopDiem_CaNhan.RowFilter = "1=1"
                                Else
                                    ' Records the subject as seen, so later rows for it take the
                                    ' retake branch.
                                    strTongMonHoc_Dem &= Table_Diem.DefaultView(Row_Diem)("ID_mon").ToString & "#"
                                    strTongSoHocTrinh_Dem &= Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh").ToString & "#"
                                    strTBCMH_Max &= Table_Diem.DefaultView(Row_Diem)("TBCMH_Max").ToString & "#"
                                    'TB kỳ
                                    If Table_Diem.DefaultView(Row_Diem)("TBCMH_Max").ToString <> "" AndAlso Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") >= 4 Then
                                        SoTinChi_Dat_Mot_ky += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                        TBC_Ky_Mot_Ky += (Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                        TBC_Ky_Mau += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                        TBC_Ky_Tong += (Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                    End If
                                    'TB tích lũy
                                    If Table_Diem.DefaultView(Row_Diem)("TBCMH_Max").ToString <> "" AndAlso Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") >= 0 Then
                                        TBC_TL_Mau_Mot_ky += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                        TBC_Ky_Mau_Mot_Ky += (Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                        TBC_TL_Mot_ky += (Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                        TBC_TL_Ky_Tong += Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh")
                                        TBC_TK_Ky_Tong += (Table_Diem.DefaultView(Row_Diem)("TBCMH_Max") * Table_Diem.DefaultView(Row_Diem)("So_hoc_trinh"))
                                    End If
                                End If
                            End If
                            'Lấy điểm rèn Luyện:
                            If Table_Diem.DefaultView(Row_Diem)("Tong_Diem_RL").ToString <> "" Then
                                Diem_RL_Mot_ky = Table_Diem.DefaultView(Row_Diem)("Tong_Diem_RL")
                            End If
                        Next

                        If TBC_TL_Ky_Tong <> 0 Then
                            ' The small addition pushes exact midpoints up, because Math.Round
                            ' defaults to rounding half to even. For example, 6.125 would become
                            ' 6.12, but 6.125001 becomes 6.13.
                            TBC_Ky_Mau_Mot_Ky = Math.Round(TBC_TK_Ky_Tong / TBC_TL_Ky_Tong + 0.000001, 2)
                        End If
                        If TBC_TL_Mau_Mot_ky <> 0 Then
                            ' The term average is this term's grade-times-credits sum divided by
                            ' its credits. Each of these divisions is skipped on a zero
                            ' denominator, leaving the raw sum in place.
                            TBC_TL_Mot_ky = Math.Round(TBC_TL_Mot_ky / TBC_TL_Mau_Mot_ky + 0.000001, 2)
                        End If
                        If TBC_Ky_Mau <> 0 Then
                            ' This is the cumulative average of passed subjects up to and
                            ' including this term, taken from the running totals.
                            TBC_Ky_Mot_Ky = Math.Round(TBC_Ky_Tong / TBC_Ky_Mau + 0.000001, 2)
                        End If

                        ' The term's average, its cumulative average and its conduct score are
                        ' shown as three lines of text.
                        Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("ThongTin_Diem") = " ĐTB Học tập Kỳ(Thang 10): " & TBC_TL_Mot_ky & vbCrLf & " ĐTB Tích lũy (Thang 10): " & TBC_Ky_Mot_Ky & vbCrLf & " ĐTB Rèn Luyện: " & Diem_RL_Mot_ky
                        Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("ThongTin_Ky") = "Học kỳ: " & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Hoc_ky") & "  -  Năm học: " & Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Nam_hoc")
                        ' The / operator divides as floating point, so with 5 terms the indices 0
                        ' to 2 (below 2.5) go left and 3 to 4 go right.
                        If Hoc_Ky < Table_ThongTin_DiemTheoKy.Rows.Count / 2 Then
                            Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Left_Right") = "L"
                        Else : Table_ThongTin_DiemTheoKy.Rows(Hoc_Ky)("Left_Right") = "R"
                        End If
                        Table_Diem.DefaultView.RowFilter = "1=1"
                    Next
                    ' The grand averages are worked out once, after all terms are processed:
                    ' best-grade-per-subject over all graded subjects, and over passed subjects
                    ' only.
                    If TBC_TL_Ky_Tong <> 0 Then
                        TBC_TK_Ky_Tong = Math.Round(TBC_TK_Ky_Tong / TBC_TL_Ky_Tong + 0.000001, 2)
                    End If
                    If TBC_Ky_Mau <> 0 Then
                        TBC_Ky_Tong = Math.Round(TBC_Ky_Tong / TBC_Ky_Mau + 0.000001, 2)
                    End If

                    ' Copies each term's text and side, together with the same grand averages,
                    ' onto every grade row of that term.
                    For index As Integer = 0 To Table_Diem.Rows.Count - 1
                        Table_ThongTin_DiemTheoKy.DefaultView.RowFilter = "Hoc_ky=" & Table_Diem.Rows(index)("Hoc_ky_thi") & " AND Nam_hoc='" & Table_Diem.Rows(index)("Nam_hoc_thi") & "'"
                        If Table_ThongTin_DiemTheoKy.DefaultView.Count > 0 Then
                            Table_Diem.Rows(index)("TBC_TL") = TBC_TK_Ky_Tong
                            Table_Diem.Rows(index)("TBC_TK") = TBC_Ky_Tong
                            Table_Diem.Rows(index)("Xep_loai") = ""
                            Table_Diem.Rows(index)("ThongTin_Diem") = Table_ThongTin_DiemTheoKy.DefaultView(0)("ThongTin_Diem")
                            Table_Diem.Rows(index)("ThongTin_Ky") = Table_ThongTin_DiemTheoKy.DefaultView(0)("ThongTin_Ky")
                            Table_Diem.Rows(index)("Left_Right") = Table_ThongTin_DiemTheoKy.DefaultView(0)("Left_Right")
                        End If
                    Next
                End If

                Table_Diem.DefaultView.RowFilter = "1=1"
                ' The sort follows year, term and the term text. Writing TT through the view does
                ' not reorder it, because TT is not a sort key.
                Dim dv_Ds As DataView = Table_Diem.DefaultView
                dv_Ds.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                For index As Integer = 0 To dv_Ds.Count - 1
                    ' TT runs from 1 in printed order. An empty grade table gives an empty view
                    ' and a report with no rows.
                    dv_Ds(index)("TT") = index + 1
                Next

                ' The Using block disposes the viewer once the modal dialog closes.
                Using frm_Report As lorlaVia_ReportView = New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_KyNam", dv_Ds, strTieude, "", "", "", "", "", "", False)
                    frm_Report.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            ' Errors from missing columns or empty values that cannot be converted also end here,
            ' and the message text is shown to the user.
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try

    End Sub

End Class
