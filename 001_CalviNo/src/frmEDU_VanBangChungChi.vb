' Reviews students of the chosen classes for a certificate type and round, lets staff move
' qualifying students into the granted list, and prints lists and certificates. The selection
' handler fills dsID_lop. A summary run builds clsChungChi and clsDiem from that list and the
' certificate type, fills the review grid through a pass or fail row filter, and loads the granted
' grid. Add and Remove write through clsChungChi, and every write then calls
' cmbLan_xet1_SelectedIndexChanged to reload the granted grid. The expected order is: pick a
' major, type and round, run the summary, tick rows, then add, fill in exam details, number them
' and print.
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS.Objects
Imports ESS.Bussines
Imports TorvoLor
Imports DevExpress.XtraReports.UI

Public Class frmEDU_VanBangChungChi
    ''' <summary>
    ''' Replaced on every summary or list print by an instance built around the students not yet
    ''' reviewed.
    ''' </summary>
    Dim clsDiem As New Diem_Bussines
    ''' <summary>
    ''' Nothing until a summary, a list print or a refresh with all selections set builds it. Add
    ''' and Remove call it without rebuilding, so they use the class list and type it was last built
    ''' with.
    ''' </summary>
    Dim clsChungChi As LoaiChungChiDanhSachMon_Bussines
    ''' <summary>
    ''' Stays "0" until a selection supplies a class list, and is passed unchanged to the business
    ''' constructors.
    ''' </summary>
    Dim dsID_lop As String = "0"
    Private Sub frmEDU_VanBangChungChi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillComboBox()

        trvLop1.HienThi_ESSTreeView(-1)
        Call SetQuyenTruyCap(Nothing, cmdTongHop, cmdAdd, cmdRemove)
        ' The print menu opens on the granted list, the export menu on the list under review.
        grcDanhSachChon.ContextMenuStrip = PopupMenu1
        grcDanhSach.ContextMenuStrip = PopupMenu2
    End Sub
    Private Sub frmEDU_VanBangChungChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub
    ''' <summary>
    ''' Keeps the last list that was not Nothing, so selecting a node without a list leaves the
    ''' earlier classes in use.
    ''' </summary>
    Private Sub trvLop1_Select() Handles trvLop1.TreeNodeSelected_
        Try
            If trvLop1.ID_lop_list Is Nothing = False Then
                dsID_lop = trvLop1.ID_lop_list
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub FillComboBox()
        Dim dmBUS As New DanhMuc_Bussines
        ' Arguments are the table, value column and display column, so SelectedValue is an
        ' ID_chung_chi; it feeds the row filters and picks the certificate report.
        Dim dt As System.Data.DataTable = dmBUS.DanhMuc_Load("MARK_LoaiChungChi_TC", "ID_chung_chi", "Loai_chung_chi")
        FillCombo(cmbLoaiChungChi, dt)
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Does the same as cmdExport2_ItemClick but has no Handles clause, so it runs only if wired
    ''' elsewhere.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSachChon.DataSource Is Nothing = False Then
                ExportToExcel(grcDanhSachChon)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Validates the selections and thresholds, then fills both grids: the review list from a fresh
    ''' score summary and the granted list for the chosen round.
    ''' </summary>
    Private Sub cmdTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTongHop.Click
        Try
            If trvLop1.ID_chuyen_nganh <= 0 Then
                Thongbao("Bạn phải chọn đến chuyên ngành đào tạo.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If cmbLan_xet1.Text.Trim = "" Then
                Thongbao("Hãy chọn lần xét.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If cmbLoaiChungChi.Text = "" Then
                Thongbao("Hãy chọn loại chứng chỉ.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' IsNumeric and CDbl both follow the current culture, so text that passes this check
            ' also converts below.
            If txtTBCHT.Text = "" OrElse IsNumeric(txtTBCHT.Text) = False Then
                Thongbao("Bạn hãy nhập điều kiện TBC các môn chứng chỉ.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If txtTBCMH.Text = "" OrElse IsNumeric(txtTBCMH.Text) = False Then
                Thongbao("Bạn hãy nhập điều kiện TBCMH các môn chứng chỉ.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim dTBCMH, dTBCHT As Double
            dTBCMH = CDbl(txtTBCMH.Text.Trim)
            dTBCHT = CDbl(txtTBCHT.Text.Trim)
            ' Rebuilding here ties later Add and Remove calls to the class list and type shown in
            ' the grids.
            clsChungChi = New LoaiChungChiDanhSachMon_Bussines(dsID_lop, cmbLoaiChungChi.SelectedValue)
            Dim id_dt As Integer = CInt(trvLop1.ID_dt_list)
            Dim dtSV_Chuaxet As System.Data.DataTable = clsChungChi.DSSV_ChuaXetTheoLanXet(cmbLoaiChungChi.SelectedValue)
            ' The not-yet-reviewed table goes to the score object with the unit id and class list,
            ' and the summary then uses both thresholds.
            clsDiem = New Diem_Bussines(gobjUser.ID_dv, 0, 0, "", dsID_lop, id_dt, dtSV_Chuaxet, "")
            Dim dv1 As DataView = clsDiem.TongHopDiemMonChungChi(id_dt, cmbLoaiChungChi.SelectedValue, dTBCMH, dTBCHT).DefaultView
            ' Failing view: rows of this type with ID_xep_loai of 6 or more, or with a Ly_do code
            ' other than 'M'.
            If chkKhong_Dat.Checked Then
                dv1.RowFilter = "ID_chung_chi=" & cmbLoaiChungChi.SelectedValue & " AND (ID_xep_loai>=6 or (Ly_do<>'' AND Ly_do<>'M'))"
            Else
                ' InvariantCulture keeps a point as the decimal separator, which the RowFilter
                ' parser needs. A threshold of 5.5 becomes "TBCHT>=5.5", never "5,5". With a
                ' threshold of 5, a row with empty Ly_do and TBCHT 4.8 is hidden, while a row
                ' marked 'M' with TBCHT 3 is shown.
                dv1.RowFilter = "Ly_do='M' Or (Ly_do='' AND TBCHT>=" & dTBCHT.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
            End If

            grcDanhSach.DataSource = dv1
            grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: " & dv1.Count
            ' The granted list depends only on type and round, not on the filter above.
            Dim dv2 As DataView = clsChungChi.DSSV_DaXetTheoLanXet(cmbLoaiChungChi.SelectedValue, cmbLan_xet1.Text).DefaultView

            grcDanhSachChon.DataSource = dv2
            grvDanhSachChon.ViewCaption = "DANH SÁCH SINH VIÊN ĐƯỢC CẤP CHỨNG CHỈ: " & dv2.Count


            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub



    ''' <summary>
    ''' Sets Chon on every visible row of the review list, so the view must have a Chon column.
    ''' Reassigning the source makes the grid redraw.
    ''' </summary>
    Private Sub optAllNganh11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllNganh11.CheckedChanged
        Dim dv As DataView = grvDanhSach.DataSource
        If dv Is Nothing = False Then
            For i = 0 To dv.Count - 1
                dv.Item(i).Item("Chon") = optAllNganh11.Checked
            Next
            grcDanhSach.DataSource = dv
        End If
    End Sub

    ''' <summary>
    ''' Also fires when the certificate print clears this box, which unticks all granted rows.
    ''' </summary>
    Private Sub optAllNganh12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllNganh12.CheckedChanged
        Dim dv As DataView = grvDanhSachChon.DataSource
        If dv Is Nothing = False Then
            For i = 0 To dv.Count - 1
                dv.Item(i).Item("Chon") = optAllNganh12.Checked
            Next
            grcDanhSachChon.DataSource = dv
        End If
    End Sub

    ''' <summary>
    ''' Saves each ticked review row as granted for the chosen type and round, and takes it off the
    ''' review list.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            If trvLop1.ID_chuyen_nganh <= 0 Then
                Thongbao("Bạn phải chọn đến chuyên ngành đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If cmbLan_xet1.Text.Trim = "" Then
                Thongbao("Hãy chọn Lần xét !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If cmbLoaiChungChi.Text = "" Then
                Thongbao("Hãy chọn Loại chứng chỉ!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim dv As DataView = grvDanhSach.DataSource
            Dim objChungChi As ESSLoaiChungChiDanhSachMon
            ' Runs backwards because Delete drops the row from the view and shifts later indices
            ' down. A forward loop would skip the row after each delete and run past Count.
            For i = dv.Count - 1 To 0 Step -1
                If dv.Item(i).Item("Chon") = True Then
                    objChungChi = New ESSLoaiChungChiDanhSachMon
                    objChungChi.ID_sv = dv.Item(i).Item("ID_sv")
                    objChungChi.ID_dt = trvLop1.ID_dt_list
                    objChungChi.ID_chung_chi = cmbLoaiChungChi.SelectedValue
                    objChungChi.Lan_xet = cmbLan_xet1.Text
                    objChungChi.ID_xep_loai = dv.Item(i).Item("ID_xep_loai")
                    objChungChi.TBCHT = dv.Item(i).Item("TBCHT")
                    ' Rows are saved one at a time. If a save throws, earlier rows stay saved and
                    ' removed, and later ticked rows stay in the grid.
                    clsChungChi.ThemMoi_ESSChungChiTheoSinhVien(objChungChi)
                    dv.Item(i).Delete()
                End If
            Next
            grcDanhSach.DataSource = dv
            ' The refresh reloads the granted list, and also resets both threshold boxes to the
            ' defaults for the type.
            cmbLan_xet1_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Keys come from each granted row itself, so no form selection is checked. Rows are not
    ''' deleted from the view, so a forward loop is fine, and the refresh reloads the grid
    ''' afterwards.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            Dim dv As DataView = grvDanhSachChon.DataSource
            Dim objChungChi As ESSLoaiChungChiDanhSachMon
            For i = 0 To dv.Count - 1
                If dv.Item(i).Item("Chon") = True Then
                    objChungChi = New ESSLoaiChungChiDanhSachMon
                    objChungChi.ID_sv = dv.Item(i).Item("ID_sv")
                    objChungChi.ID_dt = dv.Item(i).Item("ID_dt")
                    objChungChi.ID_chung_chi = dv.Item(i).Item("ID_chung_chi")
                    objChungChi.Lan_xet = dv.Item(i).Item("Lan_xet")
                    clsChungChi.Xoa_ESSChungChiTheoSinhVien(objChungChi)
                End If
            Next
            cmbLan_xet1_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExport1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport1.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSach.DataSource Is Nothing = False Then
                ExportToExcel(grcDanhSach)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExport2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport2.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSachChon.DataSource Is Nothing = False Then
                ExportToExcel(grcDanhSachChon)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles both combos and serves as the common refresh after every write.
    ''' </summary>
    Private Sub cmbLan_xet1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLan_xet1.SelectedIndexChanged, cmbLoaiChungChi.SelectedIndexChanged
        Try
            ' Defaults depend on the combo position, not on the ID. Position 0 uses 4/4 and hides
            ' the TBCHT box; any other position uses 5/4. Any threshold the user typed is
            ' overwritten, including on the refresh after Add, Remove, update and numbering.
            Select Case cmbLoaiChungChi.SelectedIndex
                Case 0
                    ' The Double is converted to text, so 4.0 shows as "4".
                    txtTBCHT.Text = 4.0
                    txtTBCMH.Text = 4.0
                    lblTBCHT.Visible = False
                    txtTBCHT.Visible = False
                    lblTBCMH.Visible = True
                    txtTBCMH.Visible = True
                Case 1
                    txtTBCHT.Text = 5.0
                    txtTBCMH.Text = 4.0
                    lblTBCHT.Visible = True
                    txtTBCHT.Visible = True
                    lblTBCMH.Visible = True
                    txtTBCMH.Visible = True
                Case Else
                    txtTBCHT.Text = 5.0
                    txtTBCMH.Text = 4.0
                    lblTBCHT.Visible = True
                    txtTBCHT.Visible = True
                    lblTBCMH.Visible = True
                    txtTBCMH.Visible = True
            End Select
            ' If any of the three is missing, the granted grid keeps its earlier contents.
            If cmbLan_xet1.Text.Trim <> "" And cmbLoaiChungChi.Text <> "" And trvLop1.ID_chuyen_nganh > 0 Then
                Dim id_dt As Integer = CInt(trvLop1.ID_dt_list)
                clsChungChi = New LoaiChungChiDanhSachMon_Bussines(dsID_lop, cmbLoaiChungChi.SelectedValue)
                Dim dv As DataView = clsChungChi.DSSV_DaXetTheoLanXet(cmbLoaiChungChi.SelectedValue, cmbLan_xet1.Text).DefaultView
                grcDanhSachChon.DataSource = dv
                grvDanhSachChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & dv.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the whole granted view, ticked or not, with the round in the title.
    ''' </summary>
    Private Sub cmdPrint2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint2.ItemClick
        Try
            Dim objDSChon As DataView = grvDanhSachChon.DataSource
            Dim tieudebaocao As String = ""
            Dim phude As String = ""
            ' An empty list prints nothing and shows no message.
            If grvDanhSachChon.RowCount > 0 Then
                tieudebaocao = "DANH SÁCH SINH VIÊN ĐƯỢC CẬP CHỨNG CHỈ " & cmbLoaiChungChi.Text.ToUpper & " LẦN " & cmbLan_xet1.Text
                phude = trvLop1.Tieu_de.ToUpper
                Using frpt As New lorlaVia_ReportView(gobjUser, "rptMARK_DanhSachSinhVienCapChungChi", objDSChon,
                                     tieudebaocao, phude, "", "", "", "", "", False)
                    frpt.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint1.ItemClick

    End Sub

    ''' <summary>
    ''' Checking only disables Add and Remove. Unchecking clears the review grid so failing rows
    ''' already shown cannot be added, and a new summary is needed to refill it.
    ''' </summary>
    Private Sub chkKhong_Dat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKhong_Dat.CheckedChanged
        If chkKhong_Dat.Checked Then
            cmdAdd.Enabled = False
            cmdRemove.Enabled = False
        Else
            grcDanhSach.DataSource = Nothing
            grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
            cmdAdd.Enabled = True
            cmdRemove.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list exactly as the summary does, but without its checks. A bad threshold or a
    ''' missing selection throws and reaches the Catch. Here the round goes in the subtitle.
    ''' </summary>
    Private Sub cmdPrint_DSCap_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSCap.ItemClick
        Try
            Dim tieudebaocao As String = ""
            Dim phude As String = ""
            Me.Cursor = Cursors.WaitCursor
            Dim dTBCMH, dTBCHT As Double
            dTBCMH = CDbl(txtTBCMH.Text.Trim)
            dTBCHT = CDbl(txtTBCHT.Text.Trim)
            clsChungChi = New LoaiChungChiDanhSachMon_Bussines(dsID_lop, cmbLoaiChungChi.SelectedValue)
            Dim id_dt As Integer = CInt(trvLop1.ID_dt_list)
            Dim dtSV_Chuaxet As System.Data.DataTable = clsChungChi.DSSV_ChuaXetTheoLanXet(cmbLoaiChungChi.SelectedValue)
            clsDiem = New Diem_Bussines(gobjUser.ID_dv, 0, 0, "", dsID_lop, id_dt, dtSV_Chuaxet, "")
            Dim dv1 As DataView = clsDiem.TongHopDiemMonChungChi(id_dt, cmbLoaiChungChi.SelectedValue, dTBCMH, dTBCHT).DefaultView

            If chkKhong_Dat.Checked Then
                dv1.RowFilter = "ID_chung_chi=" & cmbLoaiChungChi.SelectedValue & " AND (ID_xep_loai>=6 or (Ly_do<>'' AND Ly_do<>'M'))"
            Else
                ' The list is rebuilt from the database rather than taken from the grid. Rows
                ' marked 'M' are printed whatever their TBCHT, and rows with an empty Ly_do must
                ' reach the threshold.
                dv1.RowFilter = "Ly_do='M' Or (Ly_do='' AND TBCHT>=" & dTBCHT.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
            End If

            ' An empty result prints nothing and shows no message.
            If dv1.Count > 0 Then
                tieudebaocao = "DANH SÁCH SINH VIÊN ĐƯỢC CẬP CHỨNG CHỈ " & cmbLoaiChungChi.Text.ToUpper
                phude = trvLop1.Tieu_de.ToUpper & " LẦN " & cmbLan_xet1.Text

                Using frpt1 As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptMARK_DanhSachSinhVienCapChungChi", dv1,
                                            tieudebaocao, phude, "", "", "", "", "", False)
                    frpt1.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        ' Placed after End Try, so the cursor is restored on failure as well.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Stores the council and training dates against each ticked granted student, then reloads the
    ''' list.
    ''' </summary>
    Private Sub cmdUpdate_TT_Click(sender As Object, e As EventArgs) Handles cmdUpdate_TT.Click
        Try
            ' Replaces the shared object with a parameterless one. The refresh at the end rebuilds
            ' it only when round, type and major are all set.
            clsChungChi = New LoaiChungChiDanhSachMon_Bussines
            ' Both date pickers must be checked (enabled) for their values to be used.
            If txtHoi_dong_thi.Text = "" Or Not dtmTu_ngay.Checked Or Not dtmDen_ngay.Checked Then
                Thongbao("Hãy nhập đầy đủ thông tin để cập nhật  !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim objDSChon As DataView = grvDanhSachChon.DataSource
            ' Updates are keyed by student id only; unticked rows are left alone.
            For Each rowCT As DataRowView In objDSChon
                If rowCT("Chon") Then
                    clsChungChi.CapNhat_ThongTin_ChungChi(rowCT("ID_SV"), txtHoi_dong_thi.Text.Trim, dtmTu_ngay.Value, dtmDen_ngay.Value, dtpNgayQD.Value)
                End If
            Next
            grcDanhSachChon.DataSource = objDSChon
            cmbLan_xet1_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Assigns consecutive register numbers, with a prefix, to the ticked granted rows and saves
    ''' each one.
    ''' </summary>
    Private Sub btnSave_SoVaoSo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave_SoVaoSo.Click
        Try
            clsChungChi = New LoaiChungChiDanhSachMon_Bussines
            ' Needs a numeric length, a numeric start number and a non-empty prefix.
            If txtDo_dai_So_van_bang.Text = "" Or (txtDo_dai_So_van_bang.Text.Trim <> "" AndAlso Not IsNumeric(txtDo_dai_So_van_bang.Text.Trim)) Or txtTien_to_SoVaoSo.Text.Trim = "" Or txtTu_So_SoVaoSo.Text = "" Or (txtTu_So_SoVaoSo.Text.Trim <> "" AndAlso Not IsNumeric(txtTu_So_SoVaoSo.Text.Trim)) Then
                Thongbao("Hãy nhập tiền tố và số vào sổ bắt đầu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim so_vao_so_bat_dau As String = txtTu_So_SoVaoSo.Text
            Dim objDSChon As DataView = grvDanhSachChon.DataSource
            Dim iDoDaiSo As Integer = CInt(txtDo_dai_So_van_bang.Text.Trim)
            Dim sSoVao_so As String = ""
            ' Stores one less than the start, as text, because the loop adds one before each use,
            ' so the first ticked row gets the start number.
            so_vao_so_bat_dau = CDbl(so_vao_so_bat_dau) - 1
            Dim _objTopThi As New TochucThi_Bussines
            For Each rowCT As DataRowView In objDSChon
                If rowCT("Chon") Then
                    so_vao_so_bat_dau = CDbl(so_vao_so_bat_dau) + 1
                    ' With start 15, the first two ticked rows get "000015" and "000016" before
                    ' CatSoVanBang is applied with the chosen length.
                    sSoVao_so = "0000" & so_vao_so_bat_dau.ToString
                    ' Written into the grid row, then saved. Numbers follow the view's row order,
                    ' and only ticked rows use one. An error mid-loop leaves earlier numbers
                    ' saved.
                    rowCT.Item("So_vao_so") = txtTien_to_SoVaoSo.Text.Trim & _objTopThi.CatSoVanBang(sSoVao_so, iDoDaiSo)
                    clsChungChi.CapNhat_SoVaoSo(rowCT("So_vao_so"), rowCT("ID_SV"))
                End If
            Next
            grcDanhSachChon.DataSource = objDSChon
            cmbLan_xet1_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao("Lỗi cập nhật số văn bằng " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints certificates for the ticked granted rows, choosing the report by certificate type.
    ''' </summary>
    Private Sub cmdPrint_ChungChi_Click(sender As Object, e As EventArgs) Handles cmdPrint_ChungChi.Click
        Try
            If trvLop1.ID_chuyen_nganh <= 0 Then
                Thongbao("Bạn phải chọn đến chuyên ngành đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Not dtpNgayQD.Checked Then
                Thongbao("Bạn phải chọn ngày in cấp chứng chỉ ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) : Exit Sub
            End If
            Dim objData As DataView = grvDanhSachChon.DataSource

            '1.    Nội dung 1: nội dung được lấy trên khung ngày tháng bằng chữ. Nếu chứng chỉ được cấp cho nhiều môn trong nhiều lần đào tạo thì ta sẽ lưu lại thời gian kết thúc đào tạo đến đâu thì lấy theo ngày được cấp chứng chỉ này (nếu Học viên tham gia nhiều chứng chỉ cùng một lúc thì lấy ngày kết thúc đào tạo của lần đó).

            '2.    Nội dung 2: Ngày tháng cuối cùng chính là ngày bắt đầu được cấp.
            objData = New DataView(objData.Table, "Chon='True'", objData.Sort, DataViewRowState.CurrentRows)
            ' The dates from the first ticked row go on every certificate in this print. With
            ' nothing ticked, Item(0) throws and the Catch ends the print with a message.
            Dim dtmTuNgay, dtmDenNgay, dtmNgayQD As DateTime
            ' Converting to a short-date string and back through the current culture drops the
            ' time part. An empty value falls back to Now, time included.
            If objData.Item(0).Item("Tu_ngay").ToString <> "" Then
                dtmTuNgay = CDate(FormatDateTime(CDate(objData.Item(0).Item("Tu_ngay")), DateFormat.ShortDate))
            Else
                dtmTuNgay = Now
            End If
            If objData.Item(0).Item("Den_ngay").ToString <> "" Then
                dtmDenNgay = CDate(FormatDateTime(CDate(objData.Item(0).Item("Den_ngay")), DateFormat.ShortDate))
            Else
                dtmDenNgay = Now
            End If

            dtmNgayQD = dtpNgayQD.Value
            ' Only IDs 1, 2 and 3 have a report; any other type prints nothing, though the untick
            ' below still runs.
            If cmbLoaiChungChi.SelectedValue = 1 Then
                Dim rptCC As New rptChungNhan_GDTC(objData, dtmTuNgay, dtmDenNgay, dtmNgayQD)
                ReportModel.PrintXtraReport_v2(rptCC, False)
            ElseIf cmbLoaiChungChi.SelectedValue = 2 Then
                Dim rptCC As New rptChungNhan_GDQP(objData, dtmTuNgay, dtmDenNgay, dtmNgayQD)
                ReportModel.PrintXtraReport_v2(rptCC, False)
            ElseIf cmbLoaiChungChi.SelectedValue = 3 Then
                Dim rptCC As New rptChungNhan_NVSP(objData, dtmTuNgay, dtmDenNgay, dtmNgayQD)
                ReportModel.PrintXtraReport_v2(rptCC, False)
            End If
            ' Clearing the box runs optAllNganh12_CheckedChanged and unticks every row, but only
            ' if the box was checked; otherwise the ticks remain.
            optAllNganh12.Checked = False
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
End Class
