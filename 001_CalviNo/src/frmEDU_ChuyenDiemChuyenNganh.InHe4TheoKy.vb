' Prints a term-by-term transcript of the 4-point grades for one student. The click handler loads
' the student's graded course rows and groups them into distinct term/year pairs in a helper
' table. It then walks each term to compute a term average, a term accumulated average and two
' cumulative averages. A course met again after its first attempt is treated as a retake, so it
' adds only its improvement and is not counted twice. Each term's text and the cumulative figures
' are copied back onto every course row, and the rows are then sorted, numbered and shown in a
' modal report viewer.
Imports DevExpress.XtraEditors
Imports ESS.Bussines
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports DevExpress.Utils
Imports ESS.Objects
Imports System.Math
Imports DevExpress.XtraPrinting
Imports TorvoLor

Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrint_BGTH4_Ky_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BGTH4_Ky.ItemClick
        Try
            ' Printing goes ahead when a student id is set or the grade grid has rows, but the
            ' data is always fetched by ID_sv.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then

                Dim i As Integer = 0
                Dim strLoaiHinhDaoTao As String = ""
                Dim dtTmpAll As New DataTable

                Dim ReportName As String = ""
                ReportName = "BẢNG GHI ĐIỂM THI"

                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                dtTmpAll = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                ' Each returned row is one course result, read below through Hoc_ky_thi,
                ' Nam_hoc_thi, ID_mon, So_hoc_trinh, Diem_so_max, TBCMH_Max, Khong_tinh_TBCHT and
                ' Tong_Diem_RL. ThongTin_Diem and ThongTin_Ky are written later but not added
                ' here, so the returned table must already carry them.
                Dim dtData As DataTable = clsDiem.HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy_He4(ID_sv)
                'THONG TIN HỌC PHẦN THI LẦN 1: CÁC HỌC PHẦN THI LẦN 2, 3: 1 Dòng
                dtData.Columns.Add("TT", GetType(Integer))
                ' These columns are filled later: TT is the print sequence, Left_Right is the
                ' report side of the term block, TBC_TL and TBC_TK hold the cumulative averages,
                ' and Xep_loai is set to an empty string.
                dtData.Columns.Add("Left_Right", GetType(String))
                dtData.Columns.Add("TBC_TL", GetType(Double))
                dtData.Columns.Add("TBC_TK", GetType(Double))
                dtData.Columns.Add("Xep_loai", GetType(String))

                ' With no rows, all averaging is skipped and the empty view still goes to the
                ' report.
                If dtData.Rows.Count > 0 Then
                    '2. Tổng hợp học phần cần lọc
                    Dim IDMonMax As String = "#"
                    ' These '#'-delimited strings grow as each course is first met, and only
                    ' IDMonMax is read back, by searching for '#id#'. The leading '#' lets the
                    ' first id match the same pattern: after ids 12 and 5 it reads '#12#5#', so id
                    ' 2 does not falsely match.
                    Dim SoHocTrinhMax As String = "#"
                    Dim DiemThiLan1 As String = "#"
                    Dim DiemThiLan1Max As String = "#"

                    ' This view sits over a copy, so filtering it for earlier attempts leaves the
                    ' filter on dtData.DefaultView, which the term loop depends on, undisturbed.
                    Dim DV_DataKetQuaThiLan2 As DataView = dtData.Copy.DefaultView
                    '5. Tong hop thu tu hoc ky
                    Dim dtKy As New DataTable

                    ' Holds one row per distinct term, in the order the terms first appear in
                    ' dtData. Its text and side columns are filled in the next loop.
                    dtKy.Columns.Add("Left_Right", GetType(String))
                    dtKy.Columns.Add("Hoc_ky", GetType(Integer))
                    dtKy.Columns.Add("Nam_hoc", GetType(String))
                    dtKy.Columns.Add("TBCTL_Ky", GetType(Double))
                    dtKy.Columns.Add("TBC_Ky", GetType(Double))
                    dtKy.Columns.Add("ThongTin_Diem", GetType(String))
                    dtKy.Columns.Add("ThongTin_Ky", GetType(String))

                    ' A row is added only when no existing row matches this term and year. The
                    ' year is quoted because it is compared as a string.
                    For i = 0 To dtData.Rows.Count - 1
                        dtKy.DefaultView.RowFilter = "Hoc_ky=" & dtData.Rows(i)("Hoc_ky_thi") & " AND Nam_hoc='" & dtData.Rows(i)("Nam_hoc_thi") & "'"
                        If dtKy.DefaultView.Count = 0 Then
                            Dim dr As DataRow = dtKy.NewRow
                            dr("Left_Right") = ""
                            dr("Hoc_ky") = dtData.Rows(i)("Hoc_ky_thi")
                            dr("Nam_hoc") = dtData.Rows(i)("Nam_hoc_thi")
                            dr("ThongTin_Diem") = ""
                            dr("ThongTin_Ky") = ""
                            dr("TBCTL_Ky") = 0
                            dr("TBC_Ky") = 0
                            dtKy.Rows.Add(dr)
                        End If
                    Next

                    'Biến dùng để tính điểm trung bình tích lũy hệ 10
                    Dim iTotalDiemTrungBinh10 = 0.0
                    ' These cumulative sums are kept across all terms and divided at the end.
                    ' iTotalDiemTrungBinh10 and iTotalSoHocTrinh10_MonDat take only passing
                    ' courses (grade at least 1), while the _TL sum and MonTL credits take every
                    ' counted course.
                    Dim iTotalDiemTrungBinh10_TL = 0.0
                    Dim iTotalDiemTBCMH10 = 0.0
                    Dim iTotalSoHocTrinh10_MonTL = 0.0
                    Dim iTotalSoHocTrinh10_MonDat = 0.0
                    ' Terms are visited in dtKy order, so which attempt of a course gets logged
                    ' first in IDMonMax depends on the row order the data call returns.
                    For i = 0 To dtKy.Rows.Count - 1
                        'Biến dùng để tính điểm trung bình HỌC KỲ
                        Dim iTotalDiemTrungBinhTL_KY = 0.0
                        ' These per-term totals are reset for each term. Ky covers every counted
                        ' course, TL_KY covers only passed credit, and HP is the plain weighted
                        ' grade sum with no retake adjustment.
                        Dim iTotalDiemTrungBinhKy = 0.0
                        Dim iTotalDiemTrungBinhHP = 0.0
                        Dim iTotalSoHocTrinhKy = 0.0
                        Dim iTotalSoHocTrinhTL_KY = 0.0
                        Dim iDiemTichLuyHT As Double = 0
                        ' Restricts dtData's default view to the current term. It is reset to
                        ' '1=1' after each term so the final loop and the report see all rows.
                        dtData.DefaultView.RowFilter = "Hoc_ky_thi=" & dtKy.Rows(i)("Hoc_ky") & " AND Nam_hoc_thi='" & dtKy.Rows(i)("Nam_hoc") & "'"
                        For j As Integer = 0 To dtData.DefaultView.Count - 1
                            ' Rows whose Khong_tinh_TBCHT is empty (DBNull gives an empty string)
                            ' or True add nothing to any average; only their conduct score below
                            ' is still read.
                            If dtData.DefaultView(j)("Khong_tinh_TBCHT").ToString <> "" Then
                                If dtData.DefaultView(j)("Khong_tinh_TBCHT") = False Then
                                    ' A course id already logged is handled as a retake; otherwise
                                    ' the Else branch treats the row as a first attempt.
                                    If IDMonMax.Contains("#" & dtData.DefaultView(j)("ID_mon").ToString & "#") Then
                                        'lần 2 trở đi
                                        'lần 1 đạt và điểm thi lần 2 đạt
                                        If dtData.DefaultView(j)("Diem_so_max") >= 1 Then
                                            '1. Tính điểm TBCHT điểm đạt
                                            Dim DiemThiMax As Double = 0
                                            ' A passing retake looks up the best earlier attempt
                                            ' so that only the improvement enters the accumulated
                                            ' totals.
                                            Dim DiemThiHSMax As Double = 0
                                            Dim DiemTic_luy_dat As Double = -1
                                            Dim DiemTic_luy_chua_dat As Double = -1

                                            DiemThiMax = dtData.DefaultView(j)("TBCMH_Max")
                                            DiemThiHSMax = dtData.DefaultView(j)("Diem_so_max")

                                            ' Earlier attempts are rows of the same course in an
                                            ' earlier term of the same year, or in any year that
                                            ' sorts lower as a string.
                                            DV_DataKetQuaThiLan2.RowFilter = "((Hoc_ky_thi<" & dtKy.Rows(i)("Hoc_ky").ToString & " AND Nam_hoc_thi='" & dtKy.Rows(i)("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & dtKy.Rows(i)("Nam_hoc").ToString & "')) AND ID_mon= " & dtData.DefaultView(j)("ID_mon").ToString
                                            ' Keeps the earlier attempt with the highest TBCMH_Max
                                            ' and records its grade in DiemTic_luy_dat. On ties
                                            ' the first one found wins, and with no match both
                                            ' values stay at -1.
                                            For k As Integer = 0 To DV_DataKetQuaThiLan2.Count - 1
                                                If DiemTic_luy_chua_dat < DV_DataKetQuaThiLan2(k)("TBCMH_Max") Then
                                                    DiemTic_luy_chua_dat = DV_DataKetQuaThiLan2(k)("TBCMH_Max")
                                                    DiemTic_luy_dat = DV_DataKetQuaThiLan2(k)("Diem_so_max")
                                                End If
                                            Next

                                            ' Only an improvement over the best earlier attempt
                                            ' counts, and only when at least one earlier attempt
                                            ' exists.
                                            If DiemThiMax > DiemTic_luy_chua_dat AndAlso DV_DataKetQuaThiLan2.Count > 0 Then

                                                'Cộng tuần tự điểm tích lũy kỳ
                                                If DiemTic_luy_dat < 1 Then
                                                    ' If the earlier best had not passed, its credits
                                                    ' were never counted as passed, so they are added
                                                    ' now.
                                                    iTotalSoHocTrinhTL_KY += dtData.DefaultView(j)("So_hoc_trinh")
                                                End If
                                                ' Adds the difference so the course carries its new
                                                ' grade. Example: with 3 credits, an earlier grade
                                                ' of 2 and a new grade of 3, it adds 3*3 - 2*3 = 3.
                                                iTotalDiemTrungBinhTL_KY = iTotalDiemTrungBinhTL_KY + DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh") - DiemTic_luy_dat * dtData.DefaultView(j)("So_hoc_trinh")
                                                'Cộng tuần tự điểm tích lũy TỔNG
                                                ' Cộng dồn cho môn thi lại phần đạt và chưa đạt trừ nhau
                                                If DiemTic_luy_dat < 1 Then
                                                    iTotalSoHocTrinh10_MonDat += dtData.DefaultView(j)("So_hoc_trinh")
                                                End If
                                                ' If the course had passed before, its old
                                                ' contribution is swapped for the new one. If it had
                                                ' failed, nothing was added for it, so the full new
                                                ' weighted grade goes in.
                                                If DiemTic_luy_dat >= 1 Then
                                                    iTotalDiemTrungBinh10 = iTotalDiemTrungBinh10 + DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh") - DiemTic_luy_dat * dtData.DefaultView(j)("So_hoc_trinh")
                                                Else
                                                    ' phần những môn mà trước đó đạt mà sau này thi lại chưa đạt, cộng dồn dạt, 
                                                    iTotalDiemTrungBinh10 += DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh")
                                                End If

                                            End If

                                        End If
                                        'lần 1 chưa đạt và thi lần 2 đạt

                                        If dtData.DefaultView(j)("Diem_so_max") >= 0 Then
                                            '1. Tính điểm TBCHT điểm đạt
                                            Dim DiemThiMax As Double = 0
                                            ' This block handles every retake with a grade of at
                                            ' least 0, including the passing ones handled above,
                                            ' and repeats the same earlier-attempt lookup.
                                            Dim DiemThiHSMax As Double = 0
                                            Dim DiemTic_luy_dat As Double = -1
                                            Dim DiemTic_luy_chua_dat As Double = -1

                                            DiemThiMax = dtData.DefaultView(j)("TBCMH_Max")
                                            DiemThiHSMax = dtData.DefaultView(j)("Diem_so_max")

                                            DV_DataKetQuaThiLan2.RowFilter = "((Hoc_ky_thi<" & dtKy.Rows(i)("Hoc_ky").ToString & " AND Nam_hoc_thi='" & dtKy.Rows(i)("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & dtKy.Rows(i)("Nam_hoc").ToString & "')) AND ID_mon= " & dtData.DefaultView(j)("ID_mon").ToString
                                            For k As Integer = 0 To DV_DataKetQuaThiLan2.Count - 1
                                                If DiemTic_luy_chua_dat < DV_DataKetQuaThiLan2(k)("TBCMH_Max") Then
                                                    DiemTic_luy_chua_dat = DV_DataKetQuaThiLan2(k)("TBCMH_Max")
                                                    DiemTic_luy_dat = DV_DataKetQuaThiLan2(k)("Diem_so_max")
                                                End If
                                            Next

                                            ' The HP sum and the term credits take the retake at
                                            ' full weight, whatever the earlier results were.
                                            iTotalDiemTrungBinhHP += DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalSoHocTrinhKy += dtData.DefaultView(j)("So_hoc_trinh")
                                            ' When the retake improves on an earlier attempt, the
                                            ' term and cumulative sums take only the difference,
                                            ' because the cumulative credits were already counted
                                            ' at the first attempt. Otherwise the term sum takes
                                            ' the full weighted grade.
                                            If DiemThiMax > DiemTic_luy_chua_dat AndAlso DV_DataKetQuaThiLan2.Count > 0 Then
                                                iTotalDiemTrungBinhKy = iTotalDiemTrungBinhKy + DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh") - DiemTic_luy_dat * dtData.DefaultView(j)("So_hoc_trinh")
                                                iTotalDiemTrungBinh10_TL = iTotalDiemTrungBinh10_TL + DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh") - DiemTic_luy_dat * dtData.DefaultView(j)("So_hoc_trinh")
                                                iTotalDiemTBCMH10 = iTotalDiemTBCMH10 + DiemThiMax * dtData.DefaultView(j)("So_hoc_trinh") - DiemTic_luy_chua_dat * dtData.DefaultView(j)("So_hoc_trinh")
                                            Else
                                                iTotalDiemTrungBinhKy += DiemThiHSMax * dtData.DefaultView(j)("So_hoc_trinh")
                                            End If
                                        End If
                                        DV_DataKetQuaThiLan2.RowFilter = "1=1"
                                    Else

                                        ' A first attempt is logged here so that later rows of the
                                        ' same course are treated as retakes.
                                        IDMonMax &= dtData.DefaultView(j)("ID_mon").ToString & "#"
                                        SoHocTrinhMax &= dtData.DefaultView(j)("So_hoc_trinh").ToString & "#"
                                        DiemThiLan1 &= dtData.DefaultView(j)("Diem_so_max").ToString & "#"
                                        DiemThiLan1Max &= dtData.DefaultView(j)("TBCMH_Max").ToString & "#"

                                        '2. Tính điểm TBCHT điểm đạt
                                        If dtData.DefaultView(j)("Diem_so_max") >= 1 Then
                                            ' A passing first attempt adds its credits and
                                            ' weighted grade to both the term accumulated totals
                                            ' and the cumulative passed totals.
                                            iTotalSoHocTrinhTL_KY += dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalDiemTrungBinhTL_KY += dtData.DefaultView(j)("Diem_so_max") * dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalSoHocTrinh10_MonDat += dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalDiemTrungBinh10 += dtData.DefaultView(j)("Diem_so_max") * dtData.DefaultView(j)("So_hoc_trinh")
                                        End If
                                        ' A first attempt with a grade of at least 0 goes into the
                                        ' term, HP and cumulative all-course totals. A negative
                                        ' grade is left out of every sum.
                                        If dtData.DefaultView(j)("Diem_so_max") >= 0 Then
                                            '1. Tính điểm TBCHT điểm thi lần đầu
                                            iTotalSoHocTrinhKy += dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalDiemTrungBinhKy += dtData.DefaultView(j)("Diem_so_max") * dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalDiemTrungBinhHP += dtData.DefaultView(j)("Diem_so_max") * dtData.DefaultView(j)("So_hoc_trinh")

                                            iTotalSoHocTrinh10_MonTL += dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalDiemTrungBinh10_TL += dtData.DefaultView(j)("Diem_so_max") * dtData.DefaultView(j)("So_hoc_trinh")
                                            iTotalDiemTBCMH10 += dtData.DefaultView(j)("TBCMH_Max") * dtData.DefaultView(j)("So_hoc_trinh")
                                        End If
                                    End If

                                End If
                            End If
                            ' The conduct score shown is the last non-empty Tong_Diem_RL among the
                            ' term's rows, or 0 if there is none.
                            If dtData.DefaultView(j)("Tong_Diem_RL").ToString <> "" Then
                                iDiemTichLuyHT = dtData.DefaultView(j)("Tong_Diem_RL")
                            End If


                        Next
                        If iTotalSoHocTrinhKy <> 0 Then
                            ' Divides by credits and rounds to 2 places. Math.Round defaults to
                            ' round-half-to-even, so the 0.000001 nudge makes halves round up:
                            ' 3.125 would give 3.12, but 3.125001 gives 3.13. With zero credits
                            ' the raw sum is kept.
                            iTotalDiemTrungBinhKy = Round((iTotalDiemTrungBinhKy / iTotalSoHocTrinhKy) + 0.000001, 2)
                        End If
                        If iTotalSoHocTrinhTL_KY <> 0 Then
                            iTotalDiemTrungBinhTL_KY = Round((iTotalDiemTrungBinhTL_KY / iTotalSoHocTrinhTL_KY) + 0.000001, 2)
                        End If
                        If iTotalSoHocTrinhKy <> 0 Then
                            iTotalDiemTrungBinhHP = Round((iTotalDiemTrungBinhHP / iTotalSoHocTrinhKy) + 0.000001, 2)
                        End If

                        dtKy.Rows(i)("ThongTin_Diem") = " ĐTB Học tập Kỳ: " & iTotalDiemTrungBinhKy & vbNewLine & " ĐTB Tích lũy Kỳ: " & iTotalDiemTrungBinhTL_KY & vbNewLine & " ĐTB Rèn Luyện Kỳ: " & iDiemTichLuyHT

                        dtKy.Rows(i)("ThongTin_Ky") = "Học kỳ: " & dtKy.Rows(i)("Hoc_ky") & "  -  Năm học: " & dtKy.Rows(i)("Nam_hoc")

                        ' Splits the terms between two report sides. Count / 2 is floating-point
                        ' division, so with 5 terms it is 2.5: terms 0 to 2 go left and terms 3
                        ' and 4 go right.
                        If i < dtKy.Rows.Count / 2 Then
                            dtKy.Rows(i)("Left_Right") = "L"
                        Else
                            dtKy.Rows(i)("Left_Right") = "R"
                        End If

                        dtData.DefaultView.RowFilter = "1=1"

                    Next

                    ' The cumulative averages are divided once, after all terms, with the same
                    ' rounding nudge.
                    If iTotalSoHocTrinh10_MonTL <> 0 Then
                        iTotalDiemTrungBinh10_TL = Round((iTotalDiemTrungBinh10_TL / iTotalSoHocTrinh10_MonTL) + 0.000001, 2)
                    End If

                    If iTotalSoHocTrinh10_MonDat <> 0 Then
                        iTotalDiemTrungBinh10 = Round((iTotalDiemTrungBinh10 / iTotalSoHocTrinh10_MonDat) + 0.000001, 2)
                    End If


                    ' Copies results back onto each course row: the two cumulative averages, which
                    ' are identical on every row, plus the row's own term text and side, found
                    ' with the same filter used to build dtKy.
                    For i = 0 To dtData.Rows.Count - 1
                        dtKy.DefaultView.RowFilter = "Hoc_ky=" & dtData.Rows(i)("Hoc_ky_thi") & " AND Nam_hoc='" & dtData.Rows(i)("Nam_hoc_thi") & "'"
                        If dtKy.DefaultView.Count > 0 Then
                            dtData.Rows(i)("TBC_TL") = iTotalDiemTrungBinh10
                            dtData.Rows(i)("TBC_TK") = iTotalDiemTrungBinh10_TL
                            dtData.Rows(i)("Xep_loai") = ""
                            dtData.Rows(i)("ThongTin_Diem") = dtKy.DefaultView(0)("ThongTin_Diem")
                            dtData.Rows(i)("ThongTin_Ky") = dtKy.DefaultView(0)("ThongTin_Ky")
                            dtData.Rows(i)("Left_Right") = dtKy.DefaultView(0)("Left_Right")

                        End If
                    Next

                End If

                ' Clears any filter left from the term loop, so every row is shown; filtering only
                ' hides rows and never deletes them.
                dtData.DefaultView.RowFilter = "1=1" ' chỉ hiểu thị những cái này thôi, không xóa dữ liệu 
                Dim DV_Diem As DataView = dtData.DefaultView
                ' Sorts by year and term, then by the term text, so each term's courses stay
                ' together in the report.
                DV_Diem.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                For i = 0 To DV_Diem.Count - 1
                    ' Numbers the rows in sorted order. TT is not a sort key, so writing it does
                    ' not reorder the view while the loop runs.
                    DV_Diem(i)("TT") = i + 1
                Next
                ' Passes the sorted view to the named report layout and shows it modally; the
                ' Using block disposes the viewer once it closes.
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_KyNam_He4", DV_Diem, ReportName, "", "", "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            End If

        Catch ex As Exception
            ' Any failure in loading, computing or showing the report ends here and is shown with
            ' the exception text.
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


End Class
