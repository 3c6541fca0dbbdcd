' Builds and shows a student's transcript report on the 4-point scale, grouped by term, with a
' term average, a running cumulative average and a conduct score for each term. The click handler
' loads the student's graded rows into dt_HT and derives one row per term in dt_Loc. It then walks
' the terms in that order, using a view over a copy of dt_HT to find earlier attempts at the same
' subject, so that a retake replaces an earlier result in the cumulative sums instead of adding to
' them. The per-term text and the final cumulative figures are written back onto the dt_HT rows,
' which are then sorted, numbered and passed to the report viewer; any exception ends in an error
' message box.
Imports C1.Win.C1FlexGrid
Imports ESS.Bussines
Imports ESS.Objects.MARK

Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrint_BGDH4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BGDH4.ItemClick
        Try
            ' Or evaluates both sides. The report is built when there is a student id or the grade
            ' grid has rows; otherwise the click does nothing.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim _index As Integer = 0
                Dim str As String = ""
                Dim dt_RenLuyen As New DataTable
                Dim _Params As String = ""

                _Params = "BẢNG GHI ĐIỂM THI"
                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                dt_RenLuyen = obj_Bussines.TongHop_DiemRenLuyenKhoa()
                ' ThongTin_Diem and ThongTin_Ky are written to dt_HT later but are not added here,
                ' so the returned table must already contain them. This handler fills the five
                ' columns added below.
                Dim dt_HT As DataTable = clsDiem.HienThi_TongHopDiem_DayDu_Ky_SinhVien_TheoKy_He4(Me.ID_sv)
                dt_HT.Columns.Add("TT", GetType(Integer))
                dt_HT.Columns.Add("Left_Right", GetType(String))
                dt_HT.Columns.Add("TBC_TL", GetType(Double))
                dt_HT.Columns.Add("TBC_TK", GetType(Double))
                dt_HT.Columns.Add("Xep_loai", GetType(String))
                If dt_HT.Rows.Count > 0 Then
                    ' Each string is a '#'-delimited list. The '#id#' check on strDiem separates a
                    ' subject's first attempt from a retake; for example, after subjects 5 and 12,
                    ' strDiem is '#5#12#'.
                    Dim strDiem As String = "#" : Dim strTC As String = "#" : Dim strDiemMax As String = "#" : Dim strDiemHe10 As String = "#"
                    ' dv_Loc views a copy of the table, so setting its RowFilter to find earlier
                    ' attempts never disturbs the filter on dt_HT's DefaultView that the term loop
                    ' relies on.
                    Dim dv_Loc As DataView = dt_HT.Copy.DefaultView
                    'Bo sung Học ky xuong duoi cac ky co diem de phan biet cac ky dang nhu la co diem
                    Dim dt_Loc As New DataTable
                    dt_Loc.Columns.Add("Left_Right", GetType(String))
                    dt_Loc.Columns.Add("Hoc_ky", GetType(Integer))
                    dt_Loc.Columns.Add("Nam_hoc", GetType(String))
                    dt_Loc.Columns.Add("TBCTL_Ky", GetType(Double))
                    dt_Loc.Columns.Add("TBC_Ky", GetType(Double))
                    dt_Loc.Columns.Add("ThongTin_Diem", GetType(String))
                    dt_Loc.Columns.Add("ThongTin_Ky", GetType(String))
                    ' Removes duplicate (term, year) pairs through the RowFilter. Terms keep the
                    ' order in which they first appear in dt_HT, and the running sums are built in
                    ' that order, so the cumulative figures assume dt_HT arrives in chronological
                    ' order.
                    For i As Integer = 0 To dt_HT.Rows.Count - 1
                        dt_Loc.DefaultView.RowFilter = "Hoc_ky=" & dt_HT.Rows(i).Item("Hoc_ky_thi") & " AND Nam_hoc='" & dt_HT.Rows(i).Item("Nam_hoc_thi") & "'"
                        If dt_Loc.DefaultView.Count = 0 Then
                            Dim dr As DataRow = dt_Loc.NewRow
                            dr.Item("Left_Right") = ""
                            dr.Item("Hoc_ky") = dt_HT.Rows(i).Item("Hoc_ky_thi")
                            dr.Item("Nam_hoc") = dt_HT.Rows(i).Item("Nam_hoc_thi")
                            dr.Item("ThongTin_Diem") = ""
                            dr.Item("ThongTin_Ky") = ""
                            dr.Item("TBCTL_Ky") = 0
                            dr.Item("TBC_Ky") = 0
                            dt_Loc.Rows.Add(dr)
                        End If
                    Next
                    ' These totals run across terms. TongKH divided by MaxTongTinChi is the
                    ' cumulative average over passed credits (Diem_so_max >= 1). TongTichLuy
                    ' divided by TongTBC_HeDiem is the cumulative average over every graded credit
                    ' (>= 0). MaxTongKH sums 10-point scores but is never divided.
                    Dim TongKH As Double = 0 : Dim TongTichLuy As Double = 0 : Dim MaxTongKH As Double = 0 : Dim TongTBC_HeDiem As Double = 0 : Dim MaxTongTinChi As Double = 0
                    For i As Integer = 0 To dt_Loc.Rows.Count - 1
                        ' These sums are reset for each term; Max_SoHocTrinhKy divided by
                        ' SoHocTrinhKyNay becomes the term average shown on the report.
                        Dim ky_kh As Double = 0 : Dim MaxKyLy As Double = 0 : Dim Max_SoHocTrinhKy As Double = 0
                        Dim SoHocTrinhKyNay As Double = 0 : Dim Max_SoHocTrinhKyNay As Double = 0
                        Dim ketquarl As Double = 0
                        dt_HT.DefaultView.RowFilter = "Hoc_ky_thi=" & dt_Loc.Rows(i).Item("Hoc_ky") & " AND Nam_hoc_thi='" & dt_Loc.Rows(i).Item("Nam_hoc") & "'"
                        For j As Integer = 0 To dt_HT.DefaultView.Count - 1
                            ' Rows whose Khong_tinh_TBCHT is empty or true stay out of every
                            ' average, but their Tong_Diem_RL still counts further down.
                            If dt_HT.DefaultView.Item(j)("Khong_tinh_TBCHT").ToString <> "" AndAlso dt_HT.DefaultView.Item(j)("Khong_tinh_TBCHT") = False Then
                                ' This is the retake branch. Example: a 3-credit subject gets an F
                                ' in term 1 (Diem_so_max 0, TBCMH_Max 3.5) and a 2 in term 2
                                ' (6.0). In term 2 the best earlier score is 3.5 with grade 0.
                                ' Since 6.0 > 3.5 and 0 < 1, MaxTongTinChi gains 3 and TongKH
                                ' gains 6, while TongTichLuy gains 6 - 0 with no new credits. Both
                                ' cumulative averages come out as 2.0.
                                If strDiem.Contains("#" & dt_HT.DefaultView.Item(j)("ID_mon").ToString & "#") Then

                                    If dt_HT.DefaultView.Item(j)("Diem_so_max") >= 1 Then
                                        If dt_HT.DefaultView.Item(j)("ID_mon").ToString = "119" Then dt_HT.DefaultView.Item(j)("ID_mon") = 119
                                        Dim DiemHe10KhongHocLanDauTien As Double = CDbl(dt_HT.DefaultView.Item(j)("TBCMH_Max"))
                                        Dim DiemTrenThangDiemKhongHocLanDauTien As Double = CDbl(dt_HT.DefaultView.Item(j)("Diem_so_max"))

                                        Dim DiemTrenThangDiemDauTien As Double = -1
                                        Dim DiemHe10DauTien As Double = -1
                                        ' An earlier attempt is one in a lower term of the same
                                        ' year, or in any year string that is lexically smaller,
                                        ' so year labels must sort chronologically as text.
                                        dv_Loc.RowFilter = "((Hoc_ky_thi<" & dt_Loc.Rows(i).Item("Hoc_ky").ToString & " AND Nam_hoc_thi='" & dt_Loc.Rows(i).Item("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & dt_Loc.Rows(i).Item("Nam_hoc").ToString & "')) AND ID_mon= " & dt_HT.DefaultView.Item(j)("ID_mon").ToString

                                        ' Keeps the earlier attempt with the highest TBCMH_Max,
                                        ' not the most recent one. Both values stay -1 when there
                                        ' is no earlier attempt.
                                        For k As Integer = 0 To dv_Loc.Count - 1
                                            'lay diem moi nhat.
                                            If DiemHe10DauTien < dv_Loc.Item(k)("TBCMH_Max") Then
                                                DiemHe10DauTien = CDbl(dv_Loc.Item(k)("TBCMH_Max"))
                                                DiemTrenThangDiemDauTien = CDbl(dv_Loc.Item(k)("Diem_so_max"))
                                            End If
                                        Next
                                        ' Only a retake that beats the best earlier 10-point score
                                        ' changes these sums, swapping the earlier grade for the
                                        ' new one. A weaker retake leaves the passed-credit sums
                                        ' unchanged.
                                        If DiemHe10KhongHocLanDauTien > DiemHe10DauTien Then 'TH hoc ko dau tien tot hon hoc dau tien thi dau tien la 0
                                            If DiemTrenThangDiemDauTien < 1 Then Max_SoHocTrinhKyNay += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                            ky_kh = ky_kh + (DiemTrenThangDiemKhongHocLanDauTien * dt_HT.DefaultView.Item(j)("So_hoc_trinh")) - (DiemTrenThangDiemDauTien * dt_HT.DefaultView.Item(j)("So_hoc_trinh"))
                                            ' An earlier grade below 1 was never counted as
                                            ' passed, so the credits enter MaxTongTinChi now and
                                            ' TongKH takes the full new grade instead of a
                                            ' difference.
                                            If DiemTrenThangDiemDauTien < 1 Then
                                                MaxTongTinChi += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                            End If

                                            If DiemTrenThangDiemDauTien >= 1 Then
                                                TongKH = TongKH + (DiemTrenThangDiemKhongHocLanDauTien * dt_HT.DefaultView.Item(j)("So_hoc_trinh")) - (DiemTrenThangDiemDauTien * dt_HT.DefaultView.Item(j)("So_hoc_trinh"))
                                            Else
                                                TongKH += DiemTrenThangDiemKhongHocLanDauTien * dt_HT.DefaultView.Item(j)("So_hoc_trinh")

                                            End If
                                        End If
                                    End If
                                    ' In the graded-credit part, the term sums take every graded
                                    ' attempt in this term, retakes included, before the
                                    ' comparison with earlier attempts.
                                    If dt_HT.DefaultView.Item(j)("Diem_so_max") >= 0 Then 'lay diem chu ko lay diem F
                                        If dt_HT.DefaultView.Item(j)("ID_mon").ToString = "119" Then dt_HT.DefaultView.Item(j)("ID_mon") = 119
                                        Dim DiemHe10KhongHocLanDauTien4 As Double = CDbl(dt_HT.DefaultView.Item(j)("TBCMH_Max"))
                                        Dim DiemTrenThangDiemKhongHocLanDauTien4 As Double = CDbl(dt_HT.DefaultView.Item(j)("Diem_so_max"))

                                        Dim DiemTrenThangDiemDauTien4 As Double = -1
                                        Dim DiemHe10DauTien4 As Double = -1
                                        dv_Loc.RowFilter = "((Hoc_ky_thi<" & dt_Loc.Rows(i).Item("Hoc_ky").ToString & " AND Nam_hoc_thi='" & dt_Loc.Rows(i).Item("Nam_hoc").ToString & "') OR (Nam_hoc_thi<'" & dt_Loc.Rows(i).Item("Nam_hoc").ToString & "')) AND ID_mon= " & dt_HT.DefaultView.Item(j)("ID_mon").ToString

                                        For k As Integer = 0 To dv_Loc.Count - 1
                                            'lay diem moi nhat.
                                            If DiemHe10DauTien4 < dv_Loc.Item(k)("TBCMH_Max") Then
                                                DiemHe10DauTien4 = CDbl(dv_Loc.Item(k)("TBCMH_Max"))
                                                DiemTrenThangDiemDauTien4 = CDbl(dv_Loc.Item(k)("Diem_so_max"))
                                            End If
                                        Next

                                        Max_SoHocTrinhKy += DiemTrenThangDiemKhongHocLanDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        SoHocTrinhKyNay += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        If DiemHe10KhongHocLanDauTien4 > DiemHe10DauTien4 Then 'TH hoc ko dau tien tot hon hoc dau tien thi dau tien la 0
                                            MaxKyLy = MaxKyLy + (DiemTrenThangDiemKhongHocLanDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh")) - (DiemTrenThangDiemDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh"))
                                            ' A value of -1 means no earlier attempt was found, so
                                            ' the credits join TongTBC_HeDiem here. Otherwise they
                                            ' were already counted with the first attempt and only
                                            ' the grade difference is applied.
                                            If DiemTrenThangDiemDauTien4 < 0 Then
                                                TongTBC_HeDiem += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                                TongTichLuy += DiemTrenThangDiemKhongHocLanDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                            Else
                                                TongTichLuy = TongTichLuy + (DiemTrenThangDiemKhongHocLanDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh")) - (DiemTrenThangDiemDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh"))
                                            End If
                                            MaxTongKH = MaxTongKH + (DiemHe10KhongHocLanDauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh")) - (DiemHe10DauTien4 * dt_HT.DefaultView.Item(j)("So_hoc_trinh"))
                                        End If
                                    End If

                                    ' Clears dv_Loc's filter before the next row sets its own.
                                    dv_Loc.RowFilter = "1=1"
                                Else
                                    If dt_HT.DefaultView.Item(j)("ID_mon").ToString = "119" Then dt_HT.DefaultView.Item(j)("ID_mon") = 119
                                    strDiem = strDiem & dt_HT.DefaultView.Item(j)("ID_mon").ToString & "#"
                                    strTC = strTC & dt_HT.DefaultView.Item(j)("So_hoc_trinh").ToString & "#"
                                    strDiemMax = strDiemMax & dt_HT.DefaultView.Item(j)("Diem_so_max").ToString & "#"
                                    strDiemHe10 = strDiemHe10 & dt_HT.DefaultView.Item(j)("TBCMH_Max").ToString & "#"
                                    ' On a first attempt, a grade of at least 1 enters the
                                    ' passed-credit sums, and any graded result (>= 0) enters the
                                    ' graded-credit and term sums.
                                    If dt_HT.DefaultView.Item(j)("Diem_so_max") >= 1 Then
                                        Max_SoHocTrinhKyNay += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        ky_kh += dt_HT.DefaultView.Item(j)("Diem_so_max") * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        MaxTongTinChi += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        TongKH += dt_HT.DefaultView.Item(j)("Diem_so_max") * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                    End If
                                    If dt_HT.DefaultView.Item(j)("Diem_so_max") >= 0 Then
                                        SoHocTrinhKyNay += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        MaxKyLy += dt_HT.DefaultView.Item(j)("Diem_so_max") * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        Max_SoHocTrinhKy += dt_HT.DefaultView.Item(j)("Diem_so_max") * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        ' Credits enter TongTBC_HeDiem on a subject's first graded
                                        ' attempt, so retakes swap scores in TongTichLuy without
                                        ' counting credits twice.
                                        TongTBC_HeDiem += dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        TongTichLuy += dt_HT.DefaultView.Item(j)("Diem_so_max") * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                        MaxTongKH += dt_HT.DefaultView.Item(j)("TBCMH_Max") * dt_HT.DefaultView.Item(j)("So_hoc_trinh")
                                    End If
                                End If

                            End If
                            ' Keeps the last non-empty conduct total among this term's rows,
                            ' whatever their Khong_tinh_TBCHT value.
                            If dt_HT.DefaultView.Item(j)("Tong_Diem_RL").ToString <> "" Then ketquarl = dt_HT.DefaultView.Item(j)("Tong_Diem_RL")
                        Next
                        If SoHocTrinhKyNay <> 0 Then
                            ' Math.Round rounds halves to even by default, and adding 0.000001
                            ' first makes a midpoint round up. On its own, 3.125 would give 3.12,
                            ' but here it gives 3.13; 2.675, stored slightly below its value, also
                            ' reaches 2.68.
                            Max_SoHocTrinhKy = Math.Round(Max_SoHocTrinhKy / SoHocTrinhKyNay + 0.000001, 2)
                        End If

                        If SoHocTrinhKyNay <> 0 Then
                            MaxKyLy = Math.Round(MaxKyLy / SoHocTrinhKyNay + 0.000001, 2)
                        End If
                        ' TongKH and MaxTongTinChi are never reset between terms, so this shows
                        ' the cumulative passed-credit average up to and including this term, not
                        ' the term's own average.
                        If MaxTongTinChi <> 0 Then ky_kh = Math.Round(TongKH / MaxTongTinChi + 0.000001, 2)
                        dt_Loc.Rows(i).Item("ThongTin_Diem") = " ĐTB Học tập Kỳ: " & Max_SoHocTrinhKy & vbNewLine & " ĐTB Tích lũy: " & ky_kh & vbNewLine & " ĐTB Rèn Luyện: " & ketquarl
                        dt_Loc.Rows(i).Item("ThongTin_Ky") = "Học kỳ: " & dt_Loc.Rows(i).Item("Hoc_ky") & "  -  Năm học: " & dt_Loc.Rows(i).Item("Nam_hoc")
                        ' The / operator does floating-point division, so with 5 terms, rows 0 to
                        ' 2 (below 2.5) go left and rows 3 and 4 go right.
                        If i < (dt_Loc.Rows.Count / 2) Then
                            dt_Loc.Rows(i).Item("Left_Right") = "L"
                        Else
                            dt_Loc.Rows(i).Item("Left_Right") = "R"
                        End If
                        ' Clears the term filter so the next term's filter starts from all rows
                        ' and the write-back below sees every row.
                        dt_HT.DefaultView.RowFilter = "1=1"
                    Next
                    ' These are the final cumulative averages, using the same rounding nudge; a
                    ' zero credit total leaves the raw sum in place.
                    If TongTBC_HeDiem <> 0 Then
                        TongTichLuy = Math.Round(TongTichLuy / TongTBC_HeDiem + 0.000001, 2)
                    End If
                    If MaxTongTinChi <> 0 Then
                        TongKH = Math.Round(TongKH / MaxTongTinChi + 0.000001, 2)
                    End If

                    'ghi nhan TBC Tich luy
                    For i As Integer = 0 To dt_HT.Rows.Count - 1
                        ' Every dt_HT row has a matching term in dt_Loc. Each row therefore gets
                        ' the same overall TBC_TL and TBC_TK, plus its own term's text and side.
                        dt_Loc.DefaultView.RowFilter = "Hoc_ky=" & dt_HT.Rows(i).Item("Hoc_ky_thi") & " AND Nam_hoc='" & dt_HT.Rows(i).Item("Nam_hoc_thi") & "'"
                        If dt_Loc.DefaultView.Count > 0 Then
                            dt_HT.Rows(i).Item("TBC_TL") = (TongKH)
                            dt_HT.Rows(i).Item("TBC_TK") = TongTichLuy
                            dt_HT.Rows(i).Item("Xep_loai") = ""
                            dt_HT.Rows(i).Item("ThongTin_Diem") = dt_Loc.DefaultView.Item(0)("ThongTin_Diem")
                            dt_HT.Rows(i).Item("ThongTin_Ky") = dt_Loc.DefaultView.Item(0)("ThongTin_Ky")
                            dt_HT.Rows(i).Item("Left_Right") = dt_Loc.DefaultView.Item(0)("Left_Right")
                        End If
                    Next

                End If
                dt_HT.DefaultView.RowFilter = "1=1"
                Dim dv As DataView
                dv = dt_HT.DefaultView
                ' Nam_hoc_thi sorts as text. TT numbers the rows in this sorted order, not in
                ' table order.
                dv.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                For i As Integer = 0 To dv.Count - 1
                    dv(i)("TT") = i + 1
                Next
                ' Passes the sorted and numbered DefaultView of dt_HT, with _Params as a
                ' parameter. The Using block disposes the viewer once its dialog closes.
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_KyNam_He4", dv, _Params, "", "", "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            End If
        Catch ex As Exception
            ' Any failure while loading, computing or showing the report ends here, with the
            ' exception message shown in a message box.
            Thongbao("Lỗi khi in bảng điểm sinh viên," & " thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
