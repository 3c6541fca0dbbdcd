' Prints a per-semester transcript for the selected student and handles picking that student
' through a search dialog. The search handler sets the shared ID_sv and objSV fields, which the
' print handler then reads, so a search normally comes first. Printing groups the student's score
' rows by semester and year. It computes credit-weighted averages for each semester and for all
' semesters together, then writes them back onto every score row. Those rows go to the report
' viewer sorted by year and semester.
Imports DevExpress.XtraBars
Imports ESS.Bussines
Imports CalviNo.mdlCommon
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    ' Declare your own private instance variable
#Region "DBC"
    ''' <summary>
    ''' Runs when either a student ID is set or the grade grid has rows; objSV.ID_lop is read
    ''' unconditionally, so objSV must already be loaded.
    ''' </summary>
    Private Sub cmdPrint_DBC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DBC.ItemClick
        Try
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim lngTK As Integer = 0
                Dim strTK As String = ""
                Dim dt As New DataTable
                Dim Title As String = ""
                Title = "KẾT QUẢ HỌC TẬP"

                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString())
                dt = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                Dim dtDiem As DataTable
                dtDiem = clsDiem.HienThi_ChiTietBangDiemSinhVien_TheoKy_ALL(ID_sv)

                ' These extra columns receive the overall averages and the left/right placement
                ' filled in further down.
                dtDiem.Columns.Add("TT", GetType(Integer))
                dtDiem.Columns.Add("Left_Right", GetType(String))
                dtDiem.Columns.Add("TBC_TL", GetType(Double))
                dtDiem.Columns.Add("TBC_TK", GetType(Double))
                dtDiem.Columns.Add("Xep_loai", GetType(String))

                If dtDiem.Rows.Count > 0 Then
                    Dim dtDetail As DataTable = New DataTable()
                    dtDetail.Columns.Add("Left_Right", GetType(String))
                    dtDetail.Columns.Add("Hoc_ky", GetType(Integer))
                    dtDetail.Columns.Add("Nam_hoc", GetType(String))
                    dtDetail.Columns.Add("TBCTL_Ky", GetType(Double))
                    dtDetail.Columns.Add("TBC_Ky", GetType(Double))
                    dtDetail.Columns.Add("ThongTin_Diem", GetType(String))
                    dtDetail.Columns.Add("ThongTin_Ky", GetType(String))

                    ' Builds one dtDetail row per distinct (Hoc_ky_thi, Nam_hoc_thi) pair, in
                    ' order of first appearance, by checking whether the pair is already present
                    ' before adding it.
                    For i As Integer = 0 To dtDiem.Rows.Count - 1
                        dtDetail.DefaultView.RowFilter = "Hoc_ky=" & dtDiem.Rows(i)("Hoc_ky_thi") & " AND Nam_hoc='" & dtDiem.Rows(i)("Nam_hoc_thi") & "'"
                        If dtDetail.DefaultView.Count = 0 Then
                            Dim rowDetail As DataRow
                            rowDetail = dtDetail.NewRow
                            rowDetail("Left_Right") = ""
                            rowDetail("Hoc_ky") = dtDiem.Rows(i)("Hoc_ky_thi")
                            rowDetail("Nam_hoc") = dtDiem.Rows(i)("Nam_hoc_thi")
                            rowDetail("ThongTin_Diem") = ""
                            rowDetail("ThongTin_Ky") = ""
                            rowDetail("TBCTL_Ky") = 0
                            rowDetail("TBC_Ky") = 0

                            dtDetail.Rows.Add(rowDetail)
                        End If
                    Next

                    ' The TK sums run across every semester; they stay weighted totals until
                    ' divided after the semester loop.
                    Dim TBCTL_TK, TBC_TK, HS_TBCTL_TK, HS_TBC_TK As Double
                    TBCTL_TK = 0
                    TBC_TK = 0
                    HS_TBCTL_TK = 0
                    HS_TBC_TK = 0

                    For i As Integer = 0 To dtDetail.Rows.Count - 1
                        Dim TBCTL_Ky As Double = 0
                        Dim TBC_Ky As Double = 0
                        Dim HS_TBCTL_Ky As Double = 0
                        Dim HS_TBC_Ky As Double = 0
                        Dim DRL_Ky As Double = 0

                        dtDiem.DefaultView.RowFilter = "Hoc_ky_thi=" & dtDetail.Rows(i)("Hoc_ky") & " AND Nam_hoc_thi='" & dtDetail.Rows(i)("Nam_hoc") & "'"
                        For j As Integer = 0 To dtDiem.DefaultView.Count - 1
                            ' A row counts toward the averages only when Khong_tinh_TBCHT holds a
                            ' value and that value is False; empty flags are skipped entirely.
                            If dtDiem.DefaultView(j)("Khong_tinh_TBCHT").ToString() <> "" AndAlso dtDiem.DefaultView(j)("Khong_tinh_TBCHT") = False Then
                                ' Both averages are weighted by So_hoc_trinh, but the accumulated
                                ' average (TBCTL) only takes scores of at least 1, while TBC takes
                                ' any score of 0 or more. A 0.5 score on 3 credits adds 1.5 to
                                ' TBC_Ky and nothing to TBCTL_Ky.
                                If (dtDiem.DefaultView(j)("Diem_so_max") >= 1) Then
                                    HS_TBCTL_Ky += dtDiem.DefaultView(j)("So_hoc_trinh")
                                    TBCTL_Ky += dtDiem.DefaultView(j)("Diem_so_max") * dtDiem.DefaultView(j)("So_hoc_trinh")

                                    HS_TBCTL_TK += dtDiem.DefaultView(j)("So_hoc_trinh")
                                    TBCTL_TK += dtDiem.DefaultView(j)("Diem_so_max") * dtDiem.DefaultView(j)("So_hoc_trinh")
                                End If
                                If (dtDiem.DefaultView(j)("Diem_so_max") >= 0) Then
                                    HS_TBC_Ky += dtDiem.DefaultView(j)("So_hoc_trinh")
                                    TBC_Ky += dtDiem.DefaultView(j)("Diem_so_max") * dtDiem.DefaultView(j)("So_hoc_trinh")

                                    HS_TBC_TK += dtDiem.DefaultView(j)("So_hoc_trinh")
                                    TBC_TK += dtDiem.DefaultView(j)("Diem_so_max") * dtDiem.DefaultView(j)("So_hoc_trinh")
                                End If
                            End If
                            ' When several rows in a semester carry Tong_Diem_RL, the last one in
                            ' view order wins.
                            If (dtDiem.DefaultView(j)("Tong_Diem_RL").ToString() <> "") Then
                                DRL_Ky = dtDiem.DefaultView(j)("Tong_Diem_RL")
                            End If
                        Next

                        ' A zero weight leaves the average at 0, avoiding division by zero. The
                        ' small offset before Math.Round pushes midpoints upward despite its
                        ' default round-half-to-even behaviour, e.g. 2.675 becomes 2.675001 and
                        ' then 2.68. Example: scores 7 and 8 on 3 and 2 credits give 37 / 5 = 7.4.
                        If HS_TBC_Ky <> 0 Then
                            TBC_Ky = Math.Round(TBC_Ky / HS_TBC_Ky + 0.000001, 2)
                        End If

                        If HS_TBCTL_Ky <> 0 Then
                            TBCTL_Ky = Math.Round(TBCTL_Ky / HS_TBCTL_Ky + 0.000001, 2)
                        End If
                        dtDetail.Rows(i)("ThongTin_Diem") = "ĐTB của Kỳ: " & TBC_Ky & "    ĐTBTL của Kỳ: " & TBCTL_Ky & "   ĐRL của Kỳ: " & DRL_Ky
                        dtDetail.Rows(i)("ThongTin_Ky") = "Học kỳ: " & dtDetail.Rows(i)("Hoc_ky") & "  -  Năm học: " & dtDetail.Rows(i)("Nam_hoc")

                        ' The division gives a Double, so with 5 semesters the limit is 2.5.
                        ' Indexes 0–2 become "L" and 3–4 become "R", putting the extra semester on
                        ' the left.
                        If i < dtDetail.Rows.Count / 2 Then
                            dtDetail.Rows(i)("Left_Right") = "L"
                        Else
                            dtDetail.Rows(i)("Left_Right") = "R"
                        End If
                    Next

                    ' Overall averages use the same zero-weight guard and rounding as the
                    ' per-semester figures.
                    If HS_TBC_TK <> 0 Then
                        TBC_TK = Math.Round(TBC_TK / HS_TBC_TK + 0.000001, 2)
                    End If

                    If HS_TBCTL_TK <> 0 Then
                        TBCTL_TK = Math.Round(TBCTL_TK / HS_TBCTL_TK + 0.000001, 2)
                    End If

                    ' Each score row receives the overall averages plus its own semester's summary
                    ' text and side. The filter always matches because dtDetail was built from
                    ' these same rows.
                    For i As Integer = 0 To dtDiem.Rows.Count - 1
                        dtDetail.DefaultView.RowFilter = "Hoc_ky=" & dtDiem.Rows(i)("Hoc_ky_thi") & " AND Nam_hoc='" & dtDiem.Rows(i)("Nam_hoc_thi") & "'"
                        If dtDetail.DefaultView.Count > 0 Then
                            dtDiem.Rows(i)("TBC_TL") = TBCTL_TK
                            dtDiem.Rows(i)("TBC_TK") = TBC_TK
                            dtDiem.Rows(i)("Xep_loai") = ""

                            dtDiem.Rows(i)("ThongTin_Diem") = dtDetail.DefaultView(0)("ThongTin_Diem")
                            dtDiem.Rows(i)("ThongTin_Ky") = dtDetail.DefaultView(0)("ThongTin_Ky")
                            dtDiem.Rows(i)("Left_Right") = dtDetail.DefaultView(0)("Left_Right")
                        End If
                    Next

                End If

                ' The semester loop left dtDiem's view filtered to the last semester. Clearing the
                ' filter here is what lets every row reach the report.
                Dim dtView As DataView = dtDiem.DefaultView
                dtView.RowFilter = ""
                dtView.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"

                ' The view is handed to the report viewer along with its report name and title.
                ' The Using block disposes the viewer once its dialog closes.
                Using Report As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_TheoKy", dtView, Title, "", "", "", "", "", "", False)
                    Report.ShowDialog(False, Nothing)
                End Using
            End If
            Exit Sub
        Catch ex As Exception
            ' Any failure while building or showing the report is reported to the user here
            ' instead of propagating.
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, vbCritical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

#Region "Xử lý tìm kiếm thông tin sinh viên"
    ''' <summary>
    ''' Opens the student search dialog modally. A Tag of 1 means a student was chosen, and that
    ''' choice sets ID_sv and objSV for later printing.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim f As New lorlaVia_TimKiemSinhVien
            f.ShowDialog()
            If f.Tag = 1 Then
                ID_sv = f.mID_sv
                If ID_sv > 0 Then
                    ' objSV is reloaded from the chosen ID so that txtMa_sv and the print handler
                    ' use the same student.
                    objSV = (New ThongTinSinhVien_Bussines(ID_sv, False)).ESSThongTinSinhVien
                    txtMa_sv.Text = objSV.Ma_sv

                    ' Refreshes the grade grid for the newly selected student.
                    Load_BangDiem()
                Else
                    Thongbao("Không tìm thấy sinh viên này, nhập lại mã khác", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            ' Errors from the search or from loading are shown as a message rather than rethrown.
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

End Class
