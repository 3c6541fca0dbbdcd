Imports DevExpress.XtraGrid.Columns
Imports ESS.Bussines

''' <summary>
''' Screen organising a term's exams: staff pick the term, programme and registration period, see
''' its exams (grcMonThi) and the rooms of the focused exam (grcPhongThi), seat the students in
''' rooms, lock or unlock exams, export every list and print the lists of the exam or period.
''' </summary>
Partial Public Class frmEDU_ToChucThi_DanhSach

#Region "Layout"
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblLan_cap = New Label With {.Text = "H.kỳ:", .Location = New Point(4, 8), .Size = New Size(40, 22), .BackColor = Color.Transparent, .TextAlign = ContentAlignment.MiddleRight}
        Me.cmbHoc_ky = New ComboBox With {.Location = New Point(46, 8), .Size = New Size(170, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.Label3 = New Label With {.Text = "Hệ:", .Location = New Point(220, 8), .Size = New Size(34, 22), .BackColor = Color.Transparent, .TextAlign = ContentAlignment.MiddleRight}
        Me.cmbID_he = New ComboBox With {.Location = New Point(256, 8), .Size = New Size(170, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.Label4 = New Label With {.Text = "Đợt ĐK:", .Location = New Point(430, 8), .Size = New Size(60, 22), .BackColor = Color.Transparent, .TextAlign = ContentAlignment.MiddleRight}
        Me.cmbKy_dang_ky = New ComboBox With {.Location = New Point(492, 8), .Size = New Size(90, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.optKy_Phu = New CheckBox With {.Text = "Kỳ phụ", .Location = New Point(590, 8), .Size = New Size(80, 22), .Enabled = False, .BackColor = Color.Transparent}
        Me.Label2 = New Label With {.Location = New Point(680, 8), .Size = New Size(300, 22), .BackColor = Color.Transparent}

        Me.grcMonThi = New DevExpress.XtraGrid.GridControl With {.Location = New Point(4, 38), .Size = New Size(560, 470), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left}
        Me.grvMonThi = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colKy_hieu = Cot("Ky_hieu", "Ký hiệu", 0)
        Me.colTen_mon = Cot("Ten_mon", "Tên môn", 1)
        Me.colLan_thi = Cot("Lan_thi", "Lần thi", 2)
        Me.colDot_thi = Cot("Dot_thi", "Đợt", 3)
        Me.colNgay_thi = Cot("Ngay_thi", "Ngày thi", 4)
        Me.colNgay_thi.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colLocked = Cot("Locked", "Khoá", 5)
        Me.colID_thi = Cot("ID_thi", "ID_thi", -1)
        Me.colID_mon = Cot("ID_mon", "ID_mon", -1)
        Me.grvMonThi.Columns.AddRange(New GridColumn() {colKy_hieu, colTen_mon, colLan_thi, colDot_thi, colNgay_thi, colLocked, colID_thi, colID_mon})
        Me.grvMonThi.OptionsView.ShowViewCaption = True
        Me.grvMonThi.OptionsSelection.MultiSelect = True
        Me.grcMonThi.MainView = Me.grvMonThi
        Me.grcMonThi.ViewCollection.Add(Me.grvMonThi)

        Me.grcPhongThi = New DevExpress.XtraGrid.GridControl With {.Location = New Point(570, 38), .Size = New Size(420, 470), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        Me.grvPhongThi = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colTen_phong1 = Cot("Ten_phong", "Phòng thi", 0)
        Me.colSo_sv = Cot("So_sv", "Số SV", 1)
        Me.colCa_thi = Cot("Ca_thi", "Buổi", 2)
        Me.colNhom_tiet = Cot("Nhom_tiet", "Ca thi", 3)
        Me.colGio_thi = Cot("Gio_thi", "Giờ thi", 4)
        Me.colID_thi1 = Cot("ID_thi", "ID_thi", -1)
        Me.colID_phong_thi = Cot("ID_phong_thi", "ID_phong_thi", -1)
        Me.colID_phong = Cot("ID_phong", "ID_phong", -1)
        Me.colID_he = Cot("ID_he", "ID_he", -1)
        Me.colID_khoa = Cot("ID_khoa", "ID_khoa", -1)
        Me.colTen_he = Cot("Ten_he", "Hệ", -1)
        Me.GridColumn1 = Cot("Locked", "Khoá", -1)
        Me.colGioi_tinh = Cot("Gioi_tinh", "Giới tính", -1)
        Me.colCa_thi1 = Cot("CaThi", "Ca thi", -1)
        Me.colTen_phong_main = Cot("Ten_phong_main", "Phòng", -1)
        Me.grvPhongThi.Columns.AddRange(New GridColumn() {colTen_phong1, colSo_sv, colCa_thi, colNhom_tiet, colGio_thi, colID_thi1, colID_phong_thi,
                                                          colID_phong, colID_he, colID_khoa, colTen_he, GridColumn1, colGioi_tinh, colCa_thi1, colTen_phong_main})
        Me.grvPhongThi.OptionsView.ShowViewCaption = True
        Me.grcPhongThi.MainView = Me.grvPhongThi
        Me.grcPhongThi.ViewCollection.Add(Me.grvPhongThi)

        Me.grdDanhSach = New DataGridView With {.Visible = False, .AutoGenerateColumns = True, .AllowUserToAddRows = False}
        Me.process_bar = New ProgressBar With {.Location = New Point(4, 516), .Size = New Size(300, 20), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left, .Visible = False}

        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdPrint_DSThi1_TL = InMuc("Danh sách dự thi kết thúc học phần - Kỳ thi phụ")
        Me.cmdPrint_All_DSThi1_TL = InMuc("Danh sách dự thi kết thúc học phần - Kỳ thi phụ (Cả đợt)")
        Me.cmdPrint_DSDT_CND = InMuc("Danh sách sinh viên dự thi (M1)")
        Me.cmdPrint_DSDT_CND_All = InMuc("Danh sách sinh viên dự thi (M1) (In cả đợt)")
        Me.cmdPrint_DSPT_CND = InMuc("Danh sách sinh viên phòng thi")
        Me.cmdPrint_DSPT_CND_All = InMuc("Danh sách sinh viên phòng thi (In cả đợt)")
        Me.cmdPrint_DSDT_TN = InMuc("Danh sách sinh viên dự thi (M2)")
        Me.cmdPrint_DSDT_TN_All = InMuc("Danh sách sinh viên dự thi (M2) (In cả đợt)")
        Me.cmdPrint_DSDT_TA = InMuc("Danh sách sinh viên dự thi kết thúc học phần (TA)")
        Me.cmdPrint_DSDT_TA_All = InMuc("Danh sách sinh viên dự thi kết thúc học phần (TA - In cả đợt)")
        Me.grcMonThi.ContextMenuStrip = Me.PopupMenu1

        Me.btnChon_phongthi = Nut("Chọn phòng thi", 320)
        Me.cmdLock = Nut("Khoá", 440)
        Me.cmdUnLock = Nut("Mở khoá", 540)
        Me.cmdExport_All = Nut("Xuất Excel", 640)

        Me.Text = "TỔ CHỨC THI"
        Me.KeyPreview = True
        Me.ClientSize = New Size(1000, 550)
        Me.Controls.AddRange(New Control() {lblLan_cap, cmbHoc_ky, Label3, cmbID_he, Label4, cmbKy_dang_ky, optKy_Phu, Label2, grcMonThi, grcPhongThi,
                                            grdDanhSach, process_bar, btnChon_phongthi, cmdLock, cmdUnLock, cmdExport_All})
    End Sub

    ''' <summary>A grid column bound to FieldName; VisibleIndex -1 keeps it hidden.</summary>
    Private Function Cot(ByVal FieldName As String, ByVal Caption As String, ByVal VisibleIndex As Integer) As GridColumn
        ' The column's Name is built from the field, so "Ky_hieu" gives "colKy_hieu". AllowEdit is
        ' turned off, so no column can be edited in either grid.
        Dim col As New GridColumn With {.FieldName = FieldName, .Caption = Caption, .Name = "col" & FieldName}
        col.OptionsColumn.AllowEdit = False
        ' A negative index hides the column but keeps it bound, so hidden IDs such as ID_thi and
        ' ID_mon can still be read from the focused row. Index 0 shows the column first.
        col.Visible = VisibleIndex >= 0
        If VisibleIndex >= 0 Then col.VisibleIndex = VisibleIndex
        Return col
    End Function

    ''' <summary>A print entry of the subjects' context menu.</summary>
    Private Function InMuc(ByVal Caption As String) As DevExpress.XtraBars.BarButtonItem
        Dim item As New DevExpress.XtraBars.BarButtonItem With {.Caption = Caption}
        ' Adding the link to PopupMenu1 is what puts the item in the menu. The caller keeps the
        ' returned item so that a print handler can tell which entry raised its click.
        PopupMenu1.LinksPersistInfo.Add(New DevExpress.XtraBars.LinkPersistInfo(item))
        Return item
    End Function

    ''' <summary>
    ''' Every bottom button sits on the row at Y 512 with a 95-by-28 size, so only X differs. The
    ''' callers use 320, 440, 540 and 640.
    ''' </summary>
    Private Function Nut(ByVal Text As String, ByVal X As Integer) As DevExpress.XtraEditors.SimpleButton
        Return New DevExpress.XtraEditors.SimpleButton With {.Text = Text, .Location = New Point(X, 512), .Size = New Size(95, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
    End Function
#End Region

#Region "LOAD DATA"
    Private Sub frmEDU_ToChucThi_DanhSach_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' KeyPreview is set in the layout, so the form sees Delete before the focused control
            ' does and hands it to HandleCombo_Delkey.
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub frmEDU_ToChucThi_DanhSach_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim cls As New TochucThi_Bussines
            FillCombo(cmbHoc_ky, cls.DanhSachHocKy())
            FillCombo(cmbID_he, New Lop_Bussines(gobjUser.dsID_lop, -1, -1, -1).He_dao_tao())
            ' Loader becomes True only after both combos are filled, so the change handlers return
            ' early while FillCombo binds them. The call below then runs term, programme, period
            ' and exams once, in that order.
            Loader = True
            cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
            SetQuyenTruyCap(cmdLock, cmdUnLock, btnChon_phongthi, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub frmEDU_ToChucThi_DanhSach_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim oBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(oBrush, 0, 0, Me.Width, Me.Height)
        oBrush.Dispose()
    End Sub

    ''' <summary>The term's value is "Hoc_ky|Nam_hoc"; its periods follow the programme.</summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged
        If Loader = False OrElse cmbHoc_ky.SelectedValue Is Nothing Then Exit Sub
        ' The value is split at the pipe. arr(0) must be an integer and arr(1) must exist, or CInt
        ' or the index throws. There is no Try here, so the error reaches the caller, such as the
        ' Load handler's catch.
        Dim arr As String() = cmbHoc_ky.SelectedValue.ToString.Split("|"c)
        mHoc_ky = CInt(arr(0))
        mNam_hoc = arr(1)
        Label2.Text = "Học kỳ " & mHoc_ky & " - Năm học " & mNam_hoc
        ' Changing the term refills the periods by calling the programme handler directly.
        cmbID_he_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        Try
            ' mNam_hoc stays "" until a term has been parsed, so a programme chosen before any
            ' term does nothing.
            If Loader = False OrElse mNam_hoc = "" Then Exit Sub
            ' When no programme is selected, 0 is passed as the programme ID.
            Dim dt As DataTable = New TochucThi_Bussines().DanhSachKyDangKy(mHoc_ky, mNam_hoc, If(cmbID_he.SelectedValue, 0))
            FillCombo(cmbKy_dang_ky, dt)
            ' With at least one period, the first is selected to drive the period handler. With
            ' none, the handler is called directly so that mKy_dang_ky becomes 0 and the exam grid
            ' empties.
            If dt.Rows.Count > 0 Then
                cmbKy_dang_ky.SelectedIndex = 0
            Else
                cmbKy_dang_ky_SelectedIndexChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbKy_dang_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKy_dang_ky.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            ' No selection gives period 0. HienThi_MonThi, the export and the print all treat 0 as
            ' "no period".
            mKy_dang_ky = If(cmbKy_dang_ky.SelectedValue Is Nothing, 0, CInt(cmbKy_dang_ky.SelectedValue))
            Dim drv As DataRowView = TryCast(cmbKy_dang_ky.SelectedItem, DataRowView)
            ' Ky_phu is read from the bound row, so the period table must carry that column. The
            ' check box is disabled and only displays the value.
            optKy_Phu.Checked = drv IsNot Nothing AndAlso CBool(drv("Ky_phu"))
            HienThi_MonThi()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>The period's exams; an empty period shows none.</summary>
    Private Sub HienThi_MonThi()
        ' A period of 0 or less clears the exam grid without a database call.
        If mKy_dang_ky <= 0 Then
            grcMonThi.DataSource = Nothing
        Else
            grcMonThi.DataSource = New TochucThi_Bussines().DanhSachMonToChucThi(mHoc_ky, mNam_hoc, If(cmbID_he.SelectedValue, 0), mKy_dang_ky).DefaultView
        End If
        ' RowCount is read after binding, so the caption matches the rows loaded, or 0 when the
        ' grid is cleared.
        grvMonThi.ViewCaption = "TỔNG SỐ MÔN THI: " & grvMonThi.RowCount
        ' Calling the selection handler refreshes the rooms and mID_thi for the newly focused
        ' exam, or resets them when the list is empty.
        grvMonThi_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>Focusing an exam shows its rooms.</summary>
    Private Sub grvMonThi_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grvMonThi.SelectionChanged
        ' The focused row, not the multi-selection, decides which exam's rooms are shown and which
        ' exam seating and single-exam printing use. Lock and unlock use the selection.
        Dim row As DataRow = grvMonThi.GetFocusedDataRow()
        If row Is Nothing Then
            ' Setting mID_thi to 0 is what blocks seating and single-exam printing when no exam is
            ' focused.
            mID_thi = 0
            grcPhongThi.DataSource = Nothing
            grvPhongThi.ViewCaption = "PHÒNG THI"
            Exit Sub
        End If
        mID_thi = row("ID_thi")
        mID_mon = row("ID_mon")
        mTen_mon = row("Ten_mon").ToString
        mLan_thi = row("Lan_thi")
        mDot_thi = row("Dot_thi")
        ' A null date gives an empty string for the print header, so Format is never called on
        ' DBNull.
        mNgay_thi = If(IsDBNull(row("Ngay_thi")), "", Format(row("Ngay_thi"), "dd/MM/yyyy"))
        mdtDanhSachSinhVien = New TochucThi_Bussines().DanhSachPhongThi(mID_thi)
        grcPhongThi.DataSource = mdtDanhSachSinhVien.DefaultView
        ' The caption totals So_sv over the rooms: rooms of 30 and 25 students give "PHÒNG THI:
        ' <subject> - 55 SV". A null So_sv would make CInt throw.
        grvPhongThi.ViewCaption = "PHÒNG THI: " & mTen_mon & " - " & mdtDanhSachSinhVien.AsEnumerable().Sum(Function(r) CInt(r("So_sv"))) & " SV"
        ' Refreshing the room fields keeps mID_phong_thi and mPhong_thi in step with the new room
        ' grid. An empty room list sets them to 0 and "".
        grvPhongThi_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub grvPhongThi_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grvPhongThi.SelectionChanged
        Dim row As DataRow = grvPhongThi.GetFocusedDataRow()
        mID_phong_thi = If(row Is Nothing, 0, CInt(row("ID_phong_thi")))
        mPhong_thi = If(row Is Nothing, "", row("Ten_phong").ToString)
    End Sub

    Private Sub grcMonThi_EditorKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grcMonThi.EditorKeyDown, grcPhongThi.EditorKeyDown
        If e.KeyCode = Keys.Enter Then
            ' One handler serves both grids, and sender picks the view. Enter moves focus one row
            ' down and opens the editor there.
            Dim grv As DevExpress.XtraGrid.Views.Grid.GridView = If(sender Is grcPhongThi, grvPhongThi, grvMonThi)
            grv.FocusedRowHandle = grv.FocusedRowHandle + 1
            grv.ShowEditor()
        End If
    End Sub
#End Region

#Region "METHODS"
    ''' <summary>Seats the focused exam's students in the rooms chosen in frmEDU_ToChucThi_PhongThi.</summary>
    Private Sub btnChon_phongthi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChon_phongthi.Click
        Try
            ' Seating needs a focused exam. mID_thi is 0 whenever the exam grid has no focused
            ' row.
            If mID_thi <= 0 Then
                Thongbao("Bạn hãy chọn môn thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim cls As New TochucThi_Bussines
            Dim frm As New frmEDU_ToChucThi_PhongThi
            ' The dialog receives the candidate rooms and the exam's student count. Only when it
            ' leaves Tag at 1 is PhanPhongThi called with the rooms it returns.
            frm.ShowDialog(cls.DanhSachPhongChon(mID_thi), cls.SoSinhVien_ToChucThi(mID_thi))
            If frm.Tag = 1 Then
                cls.PhanPhongThi(mID_thi, frm.PhongThi)
                ' Re-running the exam handler reloads the room grid and its student total after
                ' seating.
                grvMonThi_SelectionChanged(Nothing, Nothing)
                Thongbao("Đã phân phòng thi cho môn " & mTen_mon & ".", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLock.Click
        KhoaMo(True)
    End Sub

    Private Sub cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnLock.Click
        KhoaMo(False)
    End Sub

    ''' <summary>Locks or unlocks the selected exams.</summary>
    Private Sub KhoaMo(ByVal Locked As Boolean)
        Try
            Dim cls As New TochucThi_Bussines
            Dim iCount As Integer = 0
            ' GetSelectedRows returns row handles. Handles without a DataRow are skipped, so
            ' iCount counts only the exams actually sent.
            For Each h As Integer In grvMonThi.GetSelectedRows()
                Dim row As DataRow = grvMonThi.GetDataRow(h)
                If row Is Nothing Then Continue For
                ' Each exam is updated in its own call. An exception stops the loop, leaving
                ' earlier exams changed and skipping both the message and the refresh.
                cls.KhoaMo_ToChucThi(row("ID_thi"), Locked)
                iCount += 1
            Next
            ' When nothing is selected, no message appears and the grid is not reloaded.
            If iCount > 0 Then
                Thongbao(If(Locked, "Khoá", "Mở khoá") & " " & iCount & " môn thi thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                HienThi_MonThi()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Every student of every exam of the period to a workbook.</summary>
    Private Sub cmdExport_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport_All.Click
        ' The cursor is reset after the Try block, so it is restored on success, after the
        ' empty-period message and after an exception.
        Me.Cursor = Cursors.WaitCursor
        Try
            If mKy_dang_ky <= 0 Then
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim dt As DataTable = New TochucThi_Bussines().DanhSachSinhVien_ToChucThi(mKy_dang_ky)
                ' ToTable(False, ...) keeps only these columns, in this order, so the hidden grid
                ' and the workbook get exactly these columns. A missing column throws, and the
                ' catch shows the message.
                grdDanhSach.DataSource = dt.DefaultView.ToTable(False, "Ma_sv", "Ho_ten", "Ngay_sinh", "Ten_lop", "Ky_hieu", "Ten_mon", "Lan_thi", "Dot_thi", "Ngay_thi", "Ten_phong", "So_bao_danh")
                Dim Export As New ESSUtility.ExportCommon
                ' grdDanhSach is never shown and serves only as the source the export helper
                ' reads.
                Export.ExportFromDataGridViewToExcel(grdDanhSach, Nothing, 1, 1, "Arial", 10)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "PRINT"
    Private Sub cmdPrint_DSThi1_TL_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSThi1_TL.ItemClick, cmdPrint_All_DSThi1_TL.ItemClick
        ' Each report has one handler for both of its menu entries. Comparing e.Item with the
        ' "all" entry sets Ca_dot.
        InDanhSachThi("rpt_MARK_ToChucThi_DanhSachDuThi_KyPhu", "DANH SÁCH SINH VIÊN DỰ THI KẾT THÚC HỌC PHẦN - KỲ THI PHỤ", e.Item Is cmdPrint_All_DSThi1_TL, False)
    End Sub

    Private Sub cmdPrint_DSDT_CND_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSDT_CND.ItemClick, cmdPrint_DSDT_CND_All.ItemClick
        InDanhSachThi("rpt_MARK_ToChucThi_DanhSachDuThi_M1", "DANH SÁCH SINH VIÊN DỰ THI", e.Item Is cmdPrint_DSDT_CND_All, False)
    End Sub

    Private Sub cmdPrint_DSPT_CND_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSPT_CND.ItemClick, cmdPrint_DSPT_CND_All.ItemClick
        ' Only the room list has a per-room form: its single entry prints the focused room, and
        ' its "all" entry prints the whole period.
        InDanhSachThi("rpt_MARK_ToChucThi_DanhSachPhongThi", "DANH SÁCH SINH VIÊN PHÒNG THI", e.Item Is cmdPrint_DSPT_CND_All, e.Item Is cmdPrint_DSPT_CND)
    End Sub

    Private Sub cmdPrint_DSDT_TN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSDT_TN.ItemClick, cmdPrint_DSDT_TN_All.ItemClick
        InDanhSachThi("rpt_MARK_ToChucThi_DanhSachDuThi_M2", "DANH SÁCH SINH VIÊN DỰ THI", e.Item Is cmdPrint_DSDT_TN_All, False)
    End Sub

    Private Sub cmdPrint_DSDT_TA_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSDT_TA.ItemClick, cmdPrint_DSDT_TA_All.ItemClick
        InDanhSachThi("rpt_MARK_ToChucThi_DanhSachDuThi_TA", "DANH SÁCH SINH VIÊN DỰ THI KẾT THÚC HỌC PHẦN", e.Item Is cmdPrint_DSDT_TA_All, False)
    End Sub

    ''' <summary>
    ''' Previews the students of the focused exam (of the focused room when Theo_phong), or of
    ''' every exam of the period (Ca_dot), by room and candidate number.
    ''' </summary>
    Private Sub InDanhSachThi(ByVal Ten_bao_cao As String, ByVal Tieu_de As String, ByVal Ca_dot As Boolean, ByVal Theo_phong As Boolean)
        Try
            ' A whole-period print needs only a period. A single-exam print also needs a focused
            ' exam.
            If mKy_dang_ky <= 0 OrElse (Not Ca_dot AndAlso mID_thi <= 0) Then
                Thongbao("Bạn hãy chọn môn thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Every student of the period is fetched and then narrowed in the view, so even a
            ' one-exam print loads the whole period.
            Dim dv As DataView = New TochucThi_Bussines().DanhSachSinhVien_ToChucThi(mKy_dang_ky).DefaultView
            Dim sHead2 As String = "Học kỳ " & mHoc_ky & " - Năm học " & mNam_hoc & " - Đợt đăng ký " & cmbKy_dang_ky.Text
            Dim sHead3 As String = ""
            If Not Ca_dot Then
                ' For exam 12 in room 3 the filter reads "ID_thi = 12 AND ID_phong_thi = 3".
                ' Without Theo_phong it keeps every room of exam 12.
                dv.RowFilter = "ID_thi = " & mID_thi & If(Theo_phong, " AND ID_phong_thi = " & mID_phong_thi, "")
                ' The third header names the exam, and the room for a per-room print. A
                ' whole-period print leaves it empty.
                sHead3 = "Môn: " & mTen_mon & " - Lần thi: " & mLan_thi & " - Đợt thi: " & mDot_thi & " - Ngày thi: " & mNgay_thi & If(Theo_phong, " - Phòng: " & mPhong_thi, "")
            End If
            ' Students are grouped by subject, sitting, round and room, and ordered by candidate
            ' number within each room.
            dv.Sort = "Ten_mon, Lan_thi, Dot_thi, Ten_phong, So_bao_danh"
            ' Using disposes the preview once the modal ShowDialog returns.
            Using frm As TorvoLor.lorlaVia_ReportView = New TorvoLor.lorlaVia_ReportView(gobjUser, Ten_bao_cao, dv, Tieu_de, sHead2, sHead3, "", "", "", "", False)
                frm.ShowDialog(False, Nothing)
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
End Class
