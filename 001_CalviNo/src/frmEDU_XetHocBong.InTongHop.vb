' Prints and exports the scholarship review data. Three report buttons each fetch a table through
' DanhSachHocBong_Bussines, build up to three title lines from the semester, year and faculty
' combos, and pass a DataView to the modal lorlaVia_ReportView. Two of them first build a
' comma-separated list of allocation IDs from cmbID_phan_bo, using either the chosen entry or
' every entry. Other buttons open scholarship catalogue dialogs. A radio handler re-sorts the
' assessed table shown in grdView, and the export button writes that grid to Excel. The print,
' sort and export handlers catch exceptions and show the message through Thongbao.
Imports ESS.Objects
Imports ESS.Bussines

Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrint_DSHB_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSHB.ItemClick
        Try
            ' A fund must be chosen first. An ID_hb of 0 or less counts as none, and the Else
            ' branch asks the user to pick one.
            If mQuy_hb.ID_hb > 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim dtb As DataView
                ' The semester is read with CInt(cmbHoc_ky.Text), so non-numeric combo text throws
                ' here and the Catch shows the error.
                Dim bus = New DanhSachHocBong_Bussines(gobjUser.dsID_lop, CInt(cmbHoc_ky.Text), cmbNam_hoc.Text)
                dtb = bus.TongHop_DanhSachSV_DaXet_HocBong(mQuy_hb.ID_hb).DefaultView


                Dim strTitle As String = ""
                strTitle = "DANH SÁCH  SINH VIÊN NHẬN  HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
                Dim strTitle2 As String = ""
                Dim strTitle3 As String = ""


                ' Any SelectedValue other than 1 is titled as semester 2.
                If cmbHoc_ky.SelectedValue = 1 Then
                    strTitle += " HỌC KỲ 1 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    strTitle += " HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                End If

                ' A chosen faculty narrows the view to rows whose Ten_khoa exactly equals the
                ' combo text, and that faculty is named in the second title. With no faculty,
                ' every row stays and the second line becomes a month-span template stamped with
                ' the current year.
                If cmbID_khoa.Text <> "" Then
                    dtb.RowFilter = "Ten_khoa='" & cmbID_khoa.Text & "'"
                    strTitle2 = "KHOA " & cmbID_khoa.Text.ToUpper
                Else
                    strTitle2 = "05 tháng ( Từ tháng    / " & Date.Now.Year.ToString & " đến tháng     /" & Date.Now.Year.ToString & ")"
                End If


                strTitle3 = "(Ban hành kèm theo Quyết định số        QĐ- ĐHABC  ngày    tháng     năm " & Date.Now.Year.ToString & " của Hiệu trưởng Trường ĐH ABC)"

                ' ASC applies only to Ten_lop, and Ten_he and Ten_khoa already sort ascending by
                ' default. Within a class the highest TBCHT_HB comes first, and ties are broken by
                ' Tong_diem_rl.
                dtb.Sort = "Ten_he,Ten_khoa,Ten_lop ASC ,TBCHT_HB DESC,Tong_diem_rl DESC"

                Using frm = New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_ELRAVIA_STU_DanhSachSinhVien_HocBong_TheoKhoa", dtb, strTitle, strTitle2, strTitle3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using

            Else
                Thongbao("Bạn hãy chọn học kỳ năm học xét học bổng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This dialog and the three below open modally, and nothing in these handlers reloads the
    ''' form's data after they close.
    ''' </summary>
    Private Sub cmdLoaiHB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoaiHB.Click
        Dim frm = New lorlaVia_LoaiQuyHocBong()
        frm.ShowDialog()
    End Sub

    Private Sub cmdPhanLoaiHB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhanLoaiHB.Click
        Dim frm = New lorlaVia_PhanLoaiHocBong()
        frm.ShowDialog()
    End Sub

    Private Sub cmdQuyHB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuyHB.Click
        Dim frm = New lorlaVia_QuyHocBongList()
        frm.ShowDialog()
    End Sub

    Private Sub cmdPhanBoHB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhanBoHB.Click
        Dim frm = New frmEDU_PhanBoQuyHocBong()
        frm.ShowDialog()
    End Sub
    Private Sub cmdPrint_ds_thidua_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_ds_thidua.ItemClick
        Try
            If cmbID_khoa.SelectedIndex > -1 Then
                ' The list starts with "0," so it is never empty. For example, a blank box whose
                ' items have values 5 and 7 gives "0,5,7,", and the trim below turns it into
                ' "0,5,7". With no items at all the result is "0".
                Dim id_dtp As String = "0,"
                If cmbID_phan_bo.Text <> "" Then

                    id_dtp &= cmbID_phan_bo.SelectedValue.ToString() & ","
                Else
                    For j As Integer = 0 To cmbID_phan_bo.Items.Count - 1

                        ' Each index is selected in turn so SelectedValue returns that item's
                        ' value. The box is blanked again afterwards, so the next print also
                        ' takes every allocation.
                        cmbID_phan_bo.SelectedIndex = j
                        id_dtp &= cmbID_phan_bo.SelectedValue.ToString() & ","
                    Next
                    cmbID_phan_bo.SelectedIndex = -1
                End If
                ' This test always passes because the list starts with "0,". Mid only drops the
                ' trailing comma.
                If id_dtp <> "" Then
                    id_dtp = Mid(id_dtp, 1, Len(id_dtp) - 1)
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim bus As New DanhSachHocBong_Bussines()
                Dim diem_tbc_kt As Double
                Dim diem_tin_chi As Double
                ' The text is converted implicitly to Double, and non-numeric input throws into
                ' the Catch. Empty boxes fall back to an average of 2.8 and 10 credits.
                If txtTBC_KhenThuong.Text.Trim <> "" Then
                    diem_tbc_kt = txtTBC_KhenThuong.Text.Trim
                Else
                    diem_tbc_kt = 2.8

                End If


                If txtSo_tin_chi_dat.Text.Trim <> "" Then
                    diem_tin_chi = txtSo_tin_chi_dat.Text.Trim
                Else
                    diem_tin_chi = 10
                End If
                Dim dt As DataTable = bus.HienThi_ESSDanhSachHocBong_KhenThuong_DuocNhan(id_dtp, diem_tbc_kt, diem_tin_chi)
                ' These columns exist only for the report layout. Ghi_chu is never filled here, so
                ' it stays null.
                dt.Columns.Add("Xuat_sac", GetType(String))
                dt.Columns.Add("Gioi", GetType(String))
                dt.Columns.Add("Kha", GetType(String))
                dt.Columns.Add("Ghi_chu", GetType(String))
                ' Rank IDs 1, 2 and 3 each mark exactly one of the three columns with "X". For
                ' example, ID 2 gives "", "X", "". Any other rank leaves all three blank.
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("ID_xep_loai_hb") = 1 Then
                        dt.Rows(i)("Xuat_sac") = "X"
                        dt.Rows(i)("Gioi") = ""
                        dt.Rows(i)("Kha") = ""
                    ElseIf dt.Rows(i)("ID_xep_loai_hb") = 2 Then
                        dt.Rows(i)("Xuat_sac") = ""
                        dt.Rows(i)("Gioi") = "X"
                        dt.Rows(i)("Kha") = ""
                    ElseIf dt.Rows(i)("ID_xep_loai_hb") = 3 Then
                        dt.Rows(i)("Xuat_sac") = ""
                        dt.Rows(i)("Gioi") = ""
                        dt.Rows(i)("Kha") = "X"
                    Else
                        dt.Rows(i)("Xuat_sac") = ""
                        dt.Rows(i)("Gioi") = ""
                        dt.Rows(i)("Kha") = ""
                    End If

                Next
                Dim strTitle As String = ""
                strTitle = "DANH SÁCH SINH VIÊN XÉT CẤP THI ĐUA KHEN THƯỞNG"
                Dim strTitle2 As String = ""
                Dim strTitle3 As String = ""


                If cmbHoc_ky.SelectedValue = 1 Then
                    strTitle2 = "HỌC KỲ 1 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    strTitle2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                End If

                strTitle3 = "(Xếp thứ tự điểm TBCHK từ cao đến thấp theo Lớp)"

                ' ToTable copies the rows in sorted order, so the report receives a table already
                ' ordered by class, then ascending rank, then descending scores.
                dt.DefaultView.Sort = "Ten_lop ASC,ID_xep_loai_hb,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC, TBCHT10_HB DESC"
                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_DeNghi_KhenThuong", dt.DefaultView.ToTable().DefaultView, strTitle, strTitle2, strTitle3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                ' This message is shown whenever no faculty is selected in cmbID_khoa.
                Thongbao("Bạn hãy chọn đối tượng phân bổ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub radDanhHieu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDanhHieu.CheckedChanged
        Try
            ' The handler does nothing while Loader is False or while no allocation is chosen.
            If Loader = False Then Exit Sub
            If cmbID_phan_bo.SelectedValue Is Nothing Then
                Exit Sub
            End If
            If dtDaXet_DanhHieu IsNot Nothing Then
                If dtDaXet_DanhHieu.Rows.Count > 0 Then

                    ' When radThang4 is checked, TBCHT_HB is the first score key and TBCHT10_HB
                    ' the last; otherwise the two swap places. Both sorts end with ID_sv, so rows
                    ' with equal scores keep a fixed order.
                    If radThang4.Checked = True Then
                        dtDaXet_DanhHieu.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT10_HB DESC, ID_sv"
                    Else
                        dtDaXet_DanhHieu.DefaultView.Sort = "ID_xep_loai_hb ASC,TBCHT10_HB DESC,Tong_diem_rl DESC, Tong_so_tin_chi_dk DESC,TBCHT_HB DESC, ID_sv"

                    End If
                End If
                ' The view is bound even when it has no rows, so the grid empties, and the count
                ' is read back from the grid after binding.
                grdView.DataSource = dtDaXet_DanhHieu.DefaultView
                lblNum_sv.Text = grdView.RowCount.ToString
            Else
                ' With no table loaded, the count shows zero and the grid is unbound.
                lblNum_sv.Text = 0
                grdView.DataSource = Nothing

            End If


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint_THSL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_THSL.ItemClick
        Try
            If cmbID_khoa.SelectedIndex > -1 Then
                ' The ID list is built exactly as in cmdPrint_ds_thidua_ItemClick, so it is never
                ' empty and starts with 0.
                Dim id_dtp As String = "0,"
                If cmbID_phan_bo.Text <> "" Then

                    id_dtp &= cmbID_phan_bo.SelectedValue.ToString() & ","
                Else
                    For j As Integer = 0 To cmbID_phan_bo.Items.Count - 1

                        cmbID_phan_bo.SelectedIndex = j
                        id_dtp &= cmbID_phan_bo.SelectedValue.ToString() & ","
                    Next
                    cmbID_phan_bo.SelectedIndex = -1
                End If
                If id_dtp <> "" Then
                    id_dtp = Mid(id_dtp, 1, Len(id_dtp) - 1)
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim bus As New DanhSachHocBong_Bussines()

                Dim dt As DataTable = bus.HienThi_ESSDanhSachHocBong_TongHopSoLieu(id_dtp)


                Dim strTitle As String = ""
                strTitle = "TỔNG HỢP SỐ LIỆU SINH VIÊN XÉT CẤP HỌC BỔNG KHUYẾN KHÍCH HỌC TẬP"
                Dim strTitle2 As String = ""
                Dim strTitle3 As String = ""


                ' The title names the term after the selected one. Semester 1 becomes semester 2
                ' of the same year. Any other value becomes semester 1 of the next year.
                If cmbHoc_ky.SelectedValue = 1 Then
                    strTitle2 = "HỌC KỲ 2 NĂM HỌC " & cmbNam_hoc.Text
                Else
                    Dim ma_hoc_ky_truoc As String = ""
                    Dim nam_hoc_ky_truoc As String
                    ' The year text must start with four digits, or Substring or CInt throws into
                    ' the Catch. For example, "2023-2024" gives 2024.
                    Dim ma_nam_hoc As Integer = CInt(cmbNam_hoc.Text.Substring(0, 4)) + 1
                    ' + binds tighter than &, so one is added before the strings are joined, and
                    ' 2024 yields "2024-2025".
                    nam_hoc_ky_truoc = ma_nam_hoc.ToString & "-" & ma_nam_hoc + 1
                    strTitle2 = "HỌC KỲ 1 NĂM HỌC " & nam_hoc_ky_truoc.ToString

                End If
                strTitle3 = "Hệ: " & cmbID_he.Text & " - Khoa: " & cmbID_khoa.Text

                Using frm As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptSTU_DanhSachSinhVien_THSL_HocBong", dt.DefaultView, strTitle, strTitle2, strTitle3, "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            Else
                Thongbao("Bạn hãy chọn Khoa cần in danh sách của Khoa", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Export runs only when the grid is bound. The grid is written with Arial at size 10.
            If grdView.DataSource IsNot Nothing Then

                Dim objExport As New ESSUtility.ExportCommon
                Dim strNumSv As String = ""
                objExport.ExportFromDataGridViewToExcel(grdView, Nothing, 1, 1, "Arial", 10)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
        ' The cursor is reset after the Try block rather than in a Finally. It is still reached
        ' because the Catch handles every exception.
        Me.Cursor = Cursors.Default
    End Sub


End Class
