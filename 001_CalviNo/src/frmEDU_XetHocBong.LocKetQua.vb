' Radio-button handlers on a scholarship review form switch the grid grdView between prepared
' tables (dtChuaXet, dtDuDK, dtDaXet). For the considered and supplementary lists they also run a
' ranked allocation that writes award flags back to ACC_DanhSachHocBong one student at a time.
' Every handler does nothing while Loader is false, and reports exceptions through Thongbao
' instead of rethrowing. Most lists are ranked by ID_xep_loai_hb ascending, then TBCHT_HB or
' TBCHT10_HB descending (chosen by radThang4), then Tong_diem_rl descending. The considered view
' stores the fund totals and the spent/remaining counters in form fields, and the summary text
' boxes show those fields.
Imports C1.Win.C1FlexGrid
Imports ESS.Bussines
Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

    Private Sub optChua_xet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optChua_xet.CheckedChanged
        Try
            If Not Loader Then Exit Sub
            If cmbID_phan_bo.SelectedValue Is Nothing Then Exit Sub
            Dim ob As New ESS.Bussines.QuyHocBongPhanBo_Bussines(mQuy_hb.ID_hb, gobjUser.dsID_lop)
            Dim objPhan_bo As New ESS.Objects.ESSQuyHocBongPhanBo
            objPhan_bo = ob.HienThi_ESSQuyHocBongPhanBo(cmbID_phan_bo.SelectedValue)
            ' dsID_lop is reloaded for the selected allocation each time this view is chosen.
            dsID_lop = ob.Lop_Phan_Bo(cmbID_phan_bo.SelectedValue)
            If dtChuaXet IsNot Nothing Then
                grdView.DataSource = dtChuaXet.DefaultView
            Else
                grdView.DataSource = Nothing
            End If


            ' The count comes from the table's rows rather than the grid, and falls back to 0 when
            ' no table is loaded.
            If dtChuaXet IsNot Nothing Then lblNum_sv.Text = dtChuaXet.Rows.Count.ToString Else lblNum_sv.Text = 0
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            ' Runs on every path, including the early Exit Sub returns, so the cursor is always
            ' restored.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub opt_DuDK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_DuDK.CheckedChanged
        Try
            If Not Loader Then Exit Sub
            If cmbID_phan_bo.SelectedValue Is Nothing Then Exit Sub
            If dtDuDK IsNot Nothing Then
                If dtDuDK.Rows.Count > 0 Then
                    ' radThang4 picks the 4-point average as the second sort key, otherwise the
                    ' 10-point one. Students in the same ID_xep_loai_hb are ordered by that
                    ' average, with ties broken by Tong_diem_rl.
                    If radThang4.Checked = True Then
                        dtDuDK.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT_HB DESC,Tong_diem_rl DESC"
                    Else
                        dtDuDK.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT10_HB DESC,Tong_diem_rl DESC"
                    End If

                End If
                grdView.DataSource = dtDuDK.DefaultView
                ' The count is read from the grid after binding, so it matches what the view
                ' shows.
                lblNum_sv.Text = grdView.RowCount.ToString
            Else
                lblNum_sv.Text = 0
                grdView.DataSource = Nothing
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Walks dtDaXet in rank order and grants awards until the fund runs out. Each decision is
    ''' written to the database immediately, and the grid then shows only students with Tien_HB &gt;
    ''' 0.
    ''' </summary>
    Private Sub optDa_xet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDa_xet.CheckedChanged
        Try
            If Not Loader Then Exit Sub
            ' CheckedChanged also fires when the option is cleared; this guard runs the allocation
            ' only when it becomes checked.
            If Not optDa_xet.Checked Then Exit Sub
            If cmbID_phan_bo.SelectedValue Is Nothing Then
                grdView.DataSource = Nothing
                Exit Sub
            End If
            Dim ob As New DanhMuc_Bussines
            If dtDaXet IsNot Nothing AndAlso dtDaXet.Rows.Count > 0 Then
                ' Clears any filter left by an earlier run before counting and sorting.
                dtDaXet.DefaultView.RowFilter = ""
                txtSo_sv.Text = dtDaXet.Rows.Count
                lblNum_sv.Text = dtDaXet.Rows.Count
                If dtDaXet.Rows.Count > 0 Then
                    If radThang4.Checked = True Then
                        dtDaXet.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT10_HB DESC, ID_sv"
                    Else
                        dtDaXet.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT10_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT_HB DESC, ID_sv"
                    End If

                End If
                Dim dtPhan_bo As New DataTable
                Dim dtPhanLoaiHB As New DataTable
                dtPhan_bo = ob.DanhMuc_Load("SELECT * FROM STU_QuyHocBongPhanBoLop B INNER JOIN STU_QuyHocBongPhanBo C ON C.ID_phan_bo = B.ID_phan_bo WHERE B.ID_phan_bo = " & cmbID_phan_bo.SelectedValue.ToString)
                If dtDaXet.Rows.Count = 0 Then Exit Sub
                ' Categories are found through the first row's student (class, then ID_he), so
                ' that student's ID_he categories are applied to every row.
                dtPhanLoaiHB = ob.DanhMuc_Load("SELECT * FROM STU_PhanLoaiHocBong A INNER JOIN STU_Lop B ON A.ID_he = B.ID_he INNER JOIN STU_DanhSach C ON C.ID_lop = B.ID_lop WHERE Hoc_ky=" & cmbHoc_ky.SelectedValue.ToString & " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "' AND C.ID_sv=" & dtDaXet.Rows(0)("ID_sv").ToString)
                ' With no allocation row for the selected ID, the summary is zeroed and the grid
                ' emptied. Tong_so_xuat still shows whatever value the field held from earlier.
                If dtPhan_bo.Rows.Count = 0 Then
                    Thongbao("Lớp chưa có thông tin trong quỹ học bổng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    txtSotien_chi.Text = 0
                    txtTong_soxuat.Text = Tong_so_xuat
                    txtSoxuat_con.Text = 0
                    txtSo_sv.Text = 0
                    lblNum_sv.Text = 0
                    grdView.DataSource = Nothing
                    Exit Sub
                End If
                ' So_tien is the money budget and So_xuat the number of awards. The mode checkbox
                ' decides which one limits the walk below.
                Tien_de_chi = CInt(dtPhan_bo.Rows(0)("So_tien").ToString)
                Tong_so_xuat = CInt(dtPhan_bo.Rows(0)("So_xuat").ToString)
                txtSotien_chi.Text = Format(Tien_de_chi, "###,###")

                Dim dv As New DataView
                dv = dtDaXet.DefaultView
                ' "1=1" keeps every row, so rows hidden by a previous "Tien_HB > 0" filter are
                ' walked again.
                dv.RowFilter = "1=1"
                dv.AllowEdit = True
                ' Checked means the number of awards is the limit; unchecked means the total money
                ' is the limit.
                If chkXet_Xuat_Tien.Checked = True Then
                    Xuat_da_chi = 0
                    Xuat_con_lai = Tong_so_xuat
                    For i As Integer = 0 To dv.Count - 1
                        For j As Integer = 0 To dtPhanLoaiHB.Rows.Count - 1
                            ' A row whose ID_xep_loai_HB matches no category keeps its existing
                            ' Tien_HB and uses no award.
                            If dv(i)("ID_xep_loai_HB") = dtPhanLoaiHB.Rows(j)("ID_xep_loai_hb") Then
                                If Xuat_con_lai > 0 Then
                                    ob.Execute("UPDATE ACC_DanhSachHocBong SET Duoc_nhan_hb = 1 WHERE ID_phan_bo = " & cmbID_phan_bo.SelectedValue & " AND ID_sv = " & dv(i)("ID_sv"))
                                    ' The award is HB_HT × Phan_tram_HB / 100 × 5. For example,
                                    ' HB_HT 1,000,000 and Phan_tram_HB 120 give 6,000,000.
                                    dv(i)("Tien_HB") = (dtPhanLoaiHB.Rows(j)("HB_HT") * dtPhanLoaiHB.Rows(j)("Phan_tram_HB")) / 100 * 5
                                    Xuat_da_chi += 1
                                    Xuat_con_lai = Tong_so_xuat - Xuat_da_chi
                                Else
                                    ' Once no awards remain, the current row and every later row,
                                    ' matching or not, are set to 0 and flagged not receiving. The
                                    ' jump then skips the rest of the walk.
                                    For k As Integer = i To dv.Count - 1
                                        dv(k)("Tien_HB") = 0
                                        ob.Execute("UPDATE ACC_DanhSachHocBong SET Duoc_nhan_hb = 0 WHERE ID_phan_bo = " & cmbID_phan_bo.SelectedValue & " AND ID_sv = " & dv(k)("ID_sv"))
                                    Next
                                    GoTo ThoatPhanXet
                                End If

                                Exit For
                            End If
                        Next
                    Next
                Else
                    Tien_da_chi = 0
                    Tien_con_lai = Tien_de_chi
                    For i As Integer = 0 To dv.Count - 1
                        For j As Integer = 0 To dtPhanLoaiHB.Rows.Count - 1
                            If dv(i)("ID_xep_loai_HB") = dtPhanLoaiHB.Rows(j)("ID_xep_loai_hb") Then
                                ' The fund must cover the whole award. With 10,000,000 and awards
                                ' of 6,000,000, the first student is paid and 4,000,000 remains.
                                ' The next 6,000,000 award fails, which cuts off that row and all
                                ' rows after it.
                                If Tien_con_lai >= (dtPhanLoaiHB.Rows(j)("HB_HT") * dtPhanLoaiHB.Rows(j)("Phan_tram_HB")) / 100 * 5 Then
                                    ob.Execute("UPDATE ACC_DanhSachHocBong SET Duoc_nhan_hb = 1 WHERE ID_phan_bo = " & cmbID_phan_bo.SelectedValue & " AND ID_sv = " & dv(i)("ID_sv"))
                                    dv(i)("Tien_HB") = (dtPhanLoaiHB.Rows(j)("HB_HT") * dtPhanLoaiHB.Rows(j)("Phan_tram_HB")) / 100 * 5
                                    Tien_da_chi += (dtPhanLoaiHB.Rows(j)("HB_HT") * dtPhanLoaiHB.Rows(j)("Phan_tram_HB")) / 100 * 5
                                    Tien_con_lai = Tien_de_chi - Tien_da_chi
                                Else
                                    For k As Integer = i To dv.Count - 1
                                        dv(k)("Tien_HB") = 0
                                        ob.Execute("UPDATE ACC_DanhSachHocBong SET Duoc_nhan_hb = 0 WHERE ID_phan_bo = " & cmbID_phan_bo.SelectedValue & " AND ID_sv = " & dv(k)("ID_sv"))
                                    Next
                                    GoTo ThoatPhanXet
                                End If

                                Exit For
                            End If
                        Next
                    Next
                End If
ThoatPhanXet:
                ' Commits the in-memory Tien_HB edits. The database flags were already written per
                ' row by Execute.
                dv.Table.AcceptChanges()
                ' Only paid students stay visible, but the view still holds the whole ranked
                ' table.
                dv.RowFilter = "Tien_HB > 0"
                grdView.DataSource = dv

                lblNum_sv.Text = grdView.RowCount.ToString
                txtSo_sv.Text = dv.Count.ToString
                ' In count mode this shows the remaining award count, otherwise the remaining money.
                If chkXet_Xuat_Tien.Checked = True Then
                    txtSoxuat_con.Text = Xuat_con_lai.ToString
                Else
                    txtSoxuat_con.Text = Format(Tien_con_lai, "###,###")
                End If
            Else
                ' No considered students: only the fund totals are shown, and the counters and
                ' grid are cleared.
                Dim dtPhan_bo As New DataTable
                dtPhan_bo = ob.DanhMuc_Load("SELECT * FROM STU_QuyHocBongPhanBoLop B INNER JOIN STU_QuyHocBongPhanBo C ON C.ID_phan_bo = B.ID_phan_bo WHERE B.ID_phan_bo = " & cmbID_phan_bo.SelectedValue.ToString)
                If dtPhan_bo.Rows.Count = 0 Then
                    Thongbao("Lớp chưa có thông tin trong quỹ học bổng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    txtSotien_chi.Text = 0
                    txtTong_soxuat.Text = Tong_so_xuat
                    txtSoxuat_con.Text = 0
                    txtSo_sv.Text = 0
                    lblNum_sv.Text = 0
                    grdView.DataSource = Nothing
                    Exit Sub
                End If
                Tien_de_chi = CInt(dtPhan_bo.Rows(0)("So_tien").ToString)
                Tong_so_xuat = CInt(dtPhan_bo.Rows(0)("So_xuat").ToString)
                txtSotien_chi.Text = Tien_de_chi
                txtTong_soxuat.Text = Tong_so_xuat
                txtSoxuat_con.Text = 0
                txtSo_sv.Text = 0
                lblNum_sv.Text = 0
                grdView.DataSource = Nothing
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Redistributes money left over after the first pass, first within each faculty and then
    ''' across the whole system. The result is written to Bo_sung_hb, and the grid shows the
    ''' students who received a supplement.
    ''' </summary>
    Private Sub optBo_sung_CheckedChanged(sender As Object, e As EventArgs) Handles optBo_sung.CheckedChanged
        Try
            If Not Loader Then Exit Sub
            ' Unchecking only restores the label. Nothing already written is undone.
            If optBo_sung.Checked = False Then
                lblSotien_chi.Text = "Tổng tiền HB học tập:"
                Exit Sub
            Else
                lblSotien_chi.Text = "Tổng tiền còn dư"
            End If
            Dim ob As New DanhSachHocBong_Bussines(gobjUser.dsID_lop, cmbHoc_ky.Text, cmbNam_hoc.Text)
            Dim dt As DataTable
            dt = ob.DanhSachSV_DaXet_HetTien_ChuaNhanHB()
            If dt Is Nothing Then Exit Sub
            ' Added per call to the freshly returned table; it stays DBNull for rows never visited
            ' below.
            dt.Columns.Add("Bo_sung", GetType(Integer))
            Dim Tong_da_chi, Tong_da_bo_sung As Integer
            Tong_da_chi = 0
            Tong_da_bo_sung = 0
            Dim ob1 As New DanhMuc_Bussines
            Dim dtPhanLoaiHB As New DataTable
            ' The category rows here come from the selected ID_he. The award below is HB_HT ×
            ' Phan_tram_HB / 100, without the ×5 used in optDa_xet.
            dtPhanLoaiHB = ob1.DanhMuc_Load("SELECT * FROM STU_PhanLoaiHocBong A WHERE Hoc_ky=" & cmbHoc_ky.SelectedValue.ToString & " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "' AND ID_he=" & cmbID_he.SelectedValue.ToString)
            For i As Integer = 0 To cmbID_khoa.Items.Count - 1
                ' Each faculty is selected in the combo in turn so that its SelectedValue and Text
                ' can be passed to the business calls and to the row filter.
                cmbID_khoa.SelectedIndex = i
                Dim Tien_da_chi_khoa As Integer = ob.Tinh_TongDaChi(cmbID_quy.SelectedValue, cmbID_he.SelectedValue, cmbID_khoa.SelectedValue)
                Dim Tong_tien_pb As Integer = ob.Tinh_TongTienPhanBo(cmbID_quy.SelectedValue, cmbID_he.SelectedValue, cmbID_khoa.SelectedValue)
                ' The faculty's leftover is its allocated total minus what it has spent. For
                ' example, 10,000,000 − 7,000,000 = 3,000,000. Tong_da_chi adds up these
                ' leftovers, not amounts spent.
                Dim Tien_con_dv_khoa As Integer = Tong_tien_pb - Tien_da_chi_khoa
                Tong_da_chi += Tien_con_dv_khoa
                dt.DefaultView.RowFilter = "Ten_khoa  = '" & cmbID_khoa.Text.Trim & "' and Ten_he = '" & cmbID_he.Text.Trim & "'"
                dt.DefaultView.AllowEdit = True
                If dt.Rows.Count > 0 Then
                    If radThang4.Checked = True Then
                        dt.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT10_HB DESC, ID_sv"
                    Else
                        dt.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT10_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT_HB DESC, ID_sv"
                    End If

                End If
                For j As Integer = 0 To dt.DefaultView.Count - 1
                    For k As Integer = 0 To dtPhanLoaiHB.Rows.Count - 1
                        If dt.DefaultView(j)("ID_xep_loai_HB") = dtPhanLoaiHB.Rows(k)("ID_xep_loai_hb") Then
                            ' The comparison uses the unrounded Double award, while the
                            ' subtraction below uses the award rounded by CInt.
                            If Tien_con_dv_khoa >= (dtPhanLoaiHB.Rows(k)("HB_HT") * dtPhanLoaiHB.Rows(k)("Phan_tram_HB")) / 100 Then
                                ob1.Execute("UPDATE ACC_DanhSachHocBong SET Bo_sung_hb = 1 WHERE ID_sv = " & dt.DefaultView(j)("ID_sv") & " AND ID_phan_bo = " & dt.DefaultView(j)("ID_phan_bo"))
                                dt.DefaultView(j)("Bo_sung") = 1
                                dt.DefaultView(j)("Tien_HB") = (dtPhanLoaiHB.Rows(k)("HB_HT") * dtPhanLoaiHB.Rows(k)("Phan_tram_HB")) / 100
                                Tien_con_dv_khoa -= CInt((dtPhanLoaiHB.Rows(k)("HB_HT") * dtPhanLoaiHB.Rows(k)("Phan_tram_HB")) / 100)
                            Else
                                ' If the leftover cannot cover the current award, this and all
                                ' later rows of the faculty get Bo_sung 0. Advancing j to Count
                                ' ends the outer For as well.
                                Do While j < dt.DefaultView.Count
                                    dt.DefaultView(j)("Bo_sung") = 0
                                    ob1.Execute("UPDATE ACC_DanhSachHocBong SET Bo_sung_hb = 0 WHERE ID_sv = " & dt.DefaultView(j)("ID_sv") & " AND ID_phan_bo = " & dt.DefaultView(j)("ID_phan_bo"))
                                    j += 1
                                Loop
                            End If

                            Exit For
                        End If
                    Next
                Next
                ' Whatever each faculty did not use joins a shared pool for the system-wide pass.
                Tong_da_bo_sung += Tien_con_dv_khoa
            Next
            ' Clears the faculty selection left by the loop.
            cmbID_khoa.SelectedIndex = -1
            dt.DefaultView.RowFilter = "Ten_he = '" & cmbID_he.Text.Trim & "'"
            If dt.Rows.Count > 0 Then
                If radThang4.Checked = True Then
                    dt.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT10_HB DESC, ID_sv"
                Else
                    dt.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT10_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT_HB DESC, ID_sv"
                End If

            End If
            For j As Integer = 0 To dt.DefaultView.Count - 1
                ' The second pass revisits only rows still unsupplemented, across all faculties of
                ' the system.
                If IsDBNull(dt.DefaultView(j)("Bo_sung")) = True OrElse dt.DefaultView(j)("Bo_sung") = 0 Then
                    For k As Integer = 0 To dtPhanLoaiHB.Rows.Count - 1
                        If dt.DefaultView(j)("ID_xep_loai_HB") = dtPhanLoaiHB.Rows(k)("ID_xep_loai_hb") Then
                            ' There is no cut-off in this pass. With a pool of 1,000,000, an award
                            ' of 1,500,000 is skipped but a later 800,000 award is still granted.
                            If Tong_da_bo_sung >= (dtPhanLoaiHB.Rows(k)("HB_HT") * dtPhanLoaiHB.Rows(k)("Phan_tram_HB")) / 100 Then
                                ob1.Execute("UPDATE ACC_DanhSachHocBong SET Bo_sung_hb = 1 WHERE ID_sv = " & dt.DefaultView(j)("ID_sv") & " AND ID_phan_bo = " & dt.DefaultView(j)("ID_phan_bo"))
                                dt.DefaultView(j)("Bo_sung") = 1
                                dt.DefaultView(j)("Tien_HB") = (dtPhanLoaiHB.Rows(k)("HB_HT") * dtPhanLoaiHB.Rows(k)("Phan_tram_HB")) / 100
                                Tong_da_bo_sung -= CInt((dtPhanLoaiHB.Rows(k)("HB_HT") * dtPhanLoaiHB.Rows(k)("Phan_tram_HB")) / 100)
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
            ' Puts supplemented students first. The filter below then keeps only those students.
            dt.DefaultView.Sort = "Bo_sung DESC, ID_xep_loai_hb ASC,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT10_HB DESC, ID_sv"
            dt.DefaultView.RowFilter = "Bo_sung = 1"
            ' Total candidate rows, the pooled leftover, and the pool remaining after both passes
            ' fill the three summary boxes.
            txtTong_soxuat.Text = dt.Rows.Count
            txtSotien_chi.Text = Tong_da_chi
            txtSoxuat_con.Text = Tong_da_bo_sung
            txtSo_sv.Text = dt.DefaultView.Count
            lblNum_sv.Text = dt.DefaultView.Count
            grdView.DataSource = dt.DefaultView
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exports whatever view the grid is currently bound to, so the output follows the last
            ' option chosen.
            If grdView.DataSource IsNot Nothing Then
                Dim ob As New ESSUtility.ExportCommon
                ob.ExportFromDataGridViewToExcel(grdView, Nothing, 1, 1, "Arial", 10)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        ' Placed after the Try, so it runs whether or not an exception was caught.
        Me.Cursor = Cursors.Default
    End Sub
End Class
