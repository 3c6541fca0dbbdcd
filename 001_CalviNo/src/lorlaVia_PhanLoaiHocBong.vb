' Maintains the scholarship classification list for a chosen term and school year: each row ties a
' training programme and a scholarship grade to an amount and a percentage. On load the combos are
' filled and then the Loader flag is raised. After that, a change of term, year or programme
' reloads the grid through ReloadDataGridView, and moving to a grid row copies its values into the
' edit boxes through Fill_Data. Add and Edit unlock the inputs with Lock_Control. Save validates
' with CheckInputData, writes through PhanLoaiHocBong_Bussines and then patches the bound DataView
' in place instead of reloading it. The Loader, Add and Edit flags decide which change events may
' reload the grid.
Imports ESS.Bussines
Imports ESS.Objects

Public Class lorlaVia_PhanLoaiHocBong

#Region "Declare Variables"
    ''' <summary>
    ''' False until Load has filled the combos and while Fill_Data copies a row into them, so the
    ''' change handlers neither reload the grid nor refill the boxes in those windows.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Set by the Edit click; Save then updates the current row instead of inserting, and the
    ''' programme combo stops reloading the grid.
    ''' </summary>
    Private Edit As Boolean = False
    ''' <summary>
    ''' True from the Add click until a successful save or Cancel; while set, term and year changes
    ''' leave the grid alone.
    ''' </summary>
    Private Add As Boolean = False
#End Region

#Region "Control Event"
    ''' <summary>
    ''' The combos are filled before Loader is set to True, so change events raised while filling
    ''' them do not reload the grid.
    ''' </summary>
    Private Sub lorlaVia_PhanESSLoaiHocBong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdViewPhanLoaiHB)
        Fill_Combo()
        ' Runs after Fill_Combo, so the programme list built from STU_HE is the one bound last to
        ' cmbID_he.
        Me.FillComboBox()
        SetQuyenTruyCap(cmdSave, cmdAdd, cmdEdit, cmdDelete)
        Loader = True
    End Sub

    Private Sub lorlaVia_PhanBoESSQuyHocBongThuCong_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A vertical gradient at angle 90 runs from gBgColor1 at the top to gBgColor2 at the
        ' bottom and covers the whole form; the brush is disposed once drawn.
        Dim BackBrush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(BackBrush, 0, 0, Me.Width, Me.Height)
        BackBrush.Dispose()
    End Sub

    Private Sub ReloadDataGridView()
        Dim _dt As DataView
        Dim objPhanLoaiHocBongBussi As PhanLoaiHocBong_Bussines
        ' The query needs both term and year; if either is blank the grid is unbound, and Save and
        ' Delete then see a Nothing DataView.
        If cmbHoc_ky.Text <> "" And cmbNam_hoc.Text <> "" Then
            objPhanLoaiHocBongBussi = New PhanLoaiHocBong_Bussines(CInt(cmbHoc_ky.Text), cmbNam_hoc.Text)
            ' Binding the table's DefaultView lets Save and Delete change rows through the same
            ' DataView the grid shows.
            _dt = objPhanLoaiHocBongBussi.HienThi_PhanLoaiHocBong().DefaultView
            grdViewPhanLoaiHB.DataSource = _dt
        Else
            grdViewPhanLoaiHB.DataSource = Nothing
        End If
    End Sub

    Private Sub FillComboBox()
        Add_Hocky(cmbHoc_ky)

        Add_Namhoc(cmbNam_hoc)

        Dim objDanhMuc_Bussines As DanhMuc_Bussines = New DanhMuc_Bussines()

        Dim dtHe As DataTable = objDanhMuc_Bussines.DanhMuc_Load("SELECT ID_he,Ten_he FROM STU_HE")
        Dim dtHe_Combo As DataTable = New DataTable()

        ' The rows are copied into a new table with columns ID and Ten, taking the first two query
        ' columns by position.
        dtHe_Combo.Columns.Add("ID", GetType(Integer))
        dtHe_Combo.Columns.Add("Ten", GetType(String))
        Dim iCount As Integer
        For iCount = 0 To dtHe.Rows.Count - 1
            Dim drAdd As DataRow = dtHe_Combo.NewRow()
            drAdd.Item("ID") = dtHe.Rows(iCount)(0)
            drAdd.Item("Ten") = dtHe.Rows(iCount)(1)
            dtHe_Combo.Rows.Add(drAdd)
        Next
        Call FillCombo(cmbID_he, dtHe_Combo)

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Lock_Control(1)
        cmbLoai_HB.SelectedIndex = -1
        ' -1 clears the selection, and CheckInputData rejects an empty selection, so the user must
        ' pick a programme.
        cmbID_he.SelectedValue = -1
        txtSo_tien.Text = ""
        ' A new entry starts at a full 100 percent, and the amount is left blank for the user to
        ' type.
        txtPhan_tram.Text = "100"
        Edit = False
        Add = True

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Lock_Control(1)
        Edit = True
    End Sub

    Private Sub cmdXoa_ESSClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim objPhanLoaiHocBongBussi As PhanLoaiHocBong_Bussines
        Dim dtHBLoaiHocBong As DataView = New DataView
        Dim iIndex As Integer = 0
        dtHBLoaiHocBong = CType(grdViewPhanLoaiHB.DataSource, DataView)
        ' The view is Nothing when no term and year are loaded, and an empty view leaves nothing
        ' to delete.
        If dtHBLoaiHocBong Is Nothing OrElse dtHBLoaiHocBong.Count = 0 Then Exit Sub

        If Thongbao("Bạn có muốn xóa loại học bổng này không !", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
        ' The grid is bound to this DataView, so the grid's row index picks the same row in the
        ' view.
        iIndex = grdViewPhanLoaiHB.CurrentRow.Index
        objPhanLoaiHocBongBussi = New PhanLoaiHocBong_Bussines
        ' A record is identified by programme, term, year and scholarship grade together.
        objPhanLoaiHocBongBussi.Xoa_PhanLoaiHocBong(CInt(dtHBLoaiHocBong(iIndex)("ID_he")), CInt(dtHBLoaiHocBong(iIndex)("Hoc_ky")), CStr(dtHBLoaiHocBong(iIndex)("Nam_hoc")), CInt(dtHBLoaiHocBong(iIndex)("ID_xep_loai_hb")))
        dtHBLoaiHocBong(iIndex).Delete()
        ' AcceptChanges removes the deleted row from the table at once instead of keeping it as a
        ' pending deletion.
        dtHBLoaiHocBong.Table.AcceptChanges()
        grdViewPhanLoaiHB.DataSource = dtHBLoaiHocBong
        Thongbao("Bạn đã xóa thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not CheckInputData() Then Exit Sub
        Dim dtHBLoaiHocBong As DataView = New DataView
        dtHBLoaiHocBong = CType(grdViewPhanLoaiHB.DataSource, DataView)
        Dim objPhanLoaiHocBong As ESSPhanLoaiHocBong = New ESSPhanLoaiHocBong()
        objPhanLoaiHocBong.ID_he = CInt(cmbID_he.SelectedValue)
        objPhanLoaiHocBong.Ten_he = cmbID_he.Text
        objPhanLoaiHocBong.ID_xep_loai_hb = CInt(cmbLoai_HB.SelectedValue)
        objPhanLoaiHocBong.Ten_xep_loai = CStr(cmbLoai_HB.Text)
        ' CInt rounds a fractional amount to a whole number and throws if the text does not fit an
        ' Integer; the percentage keeps its decimals as a Double.
        objPhanLoaiHocBong.HB_HT = CInt(txtSo_tien.Text.Trim)
        objPhanLoaiHocBong.Phan_tram_HB = CDbl(txtPhan_tram.Text.Trim)
        Dim objPhanLoaiHocBongBussi As PhanLoaiHocBong_Bussines = New PhanLoaiHocBong_Bussines()
        If Edit = True Then
            ' With no row in the grid there is nothing to edit.
            If dtHBLoaiHocBong Is Nothing OrElse dtHBLoaiHocBong.Count = 0 Then Exit Sub
            Dim index As Integer = 0
            index = grdViewPhanLoaiHB.CurrentRow.Index
            ' In Edit the term and year come from the row, not from the combos, so the record
            ' stays in its own term.
            objPhanLoaiHocBong.Hoc_ky = CInt(dtHBLoaiHocBong(index)("Hoc_ky"))
            objPhanLoaiHocBong.Nam_hoc = CStr(dtHBLoaiHocBong(index)("Nam_hoc"))
            ' The record is found by the row's own programme and grade, which the boxes may change.
            Dim ID_he_cu As Integer = CInt(dtHBLoaiHocBong(index)("ID_he"))
            Dim ID_xep_loai_hb_cu As Integer = CInt(dtHBLoaiHocBong(index)("ID_xep_loai_hb"))
            ' A programme or grade changed to one the term already lists is refused, as in Add.
            If (objPhanLoaiHocBong.ID_he <> ID_he_cu OrElse objPhanLoaiHocBong.ID_xep_loai_hb <> ID_xep_loai_hb_cu) AndAlso objPhanLoaiHocBongBussi.CheckExist_PhanLoaiHocBong(objPhanLoaiHocBong.ID_he, objPhanLoaiHocBong.Hoc_ky, objPhanLoaiHocBong.Nam_hoc, objPhanLoaiHocBong.ID_xep_loai_hb) Then
                Thongbao("Loại học bổng đã tồn tại bạn không thể thêm mới !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The old programme and grade are passed so that the stored record can be found even
            ' when the boxes changed them.
            objPhanLoaiHocBongBussi.CapNhat_PhanLoaiHocBong(objPhanLoaiHocBong, ID_he_cu, ID_xep_loai_hb_cu)

            dtHBLoaiHocBong(index)("ID_he") = objPhanLoaiHocBong.ID_he
            dtHBLoaiHocBong(index)("Hoc_ky") = objPhanLoaiHocBong.Hoc_ky
            dtHBLoaiHocBong(index)("Nam_hoc") = objPhanLoaiHocBong.Nam_hoc
            dtHBLoaiHocBong(index)("Ten_he") = objPhanLoaiHocBong.Ten_he
            dtHBLoaiHocBong(index)("ID_xep_loai_hb") = objPhanLoaiHocBong.ID_xep_loai_hb
            dtHBLoaiHocBong(index)("Ten_xep_loai") = objPhanLoaiHocBong.Ten_xep_loai
            dtHBLoaiHocBong(index)("Phan_tram_HB") = objPhanLoaiHocBong.Phan_tram_HB
            ' The amount goes back into the row as text with thousand separators, so 1500000 shows
            ' as 1,500,000 under a culture that uses commas.
            dtHBLoaiHocBong(index)("HB_HT") = Format(objPhanLoaiHocBong.HB_HT, "###,##0")
        Else
            ' In Add the term and year are read from the combos as they stand when Save is
            ' clicked.
            objPhanLoaiHocBong.Hoc_ky = CInt(cmbHoc_ky.Text)
            objPhanLoaiHocBong.Nam_hoc = cmbNam_hoc.Text
            ' The same four-part key is checked before inserting, so a grade already listed for
            ' that programme and term is refused.
            Dim _flag As Boolean = objPhanLoaiHocBongBussi.CheckExist_PhanLoaiHocBong(objPhanLoaiHocBong.ID_he, objPhanLoaiHocBong.Hoc_ky, objPhanLoaiHocBong.Nam_hoc, objPhanLoaiHocBong.ID_xep_loai_hb)
            If _flag = False Then
                ' With no list loaded yet, the chosen term and year are loaded first, so the new row
                ' has a table to join.
                If dtHBLoaiHocBong Is Nothing Then
                    ReloadDataGridView()
                    dtHBLoaiHocBong = CType(grdViewPhanLoaiHB.DataSource, DataView)
                End If
                objPhanLoaiHocBongBussi.ThemMoi_PhanLoaiHocBong(objPhanLoaiHocBong)
            Else
                Thongbao("Loại học bổng đã tồn tại bạn không thể thêm mới !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The new row is appended to the loaded table instead of reloading it, so the grid
            ' keeps its current rows plus this one.
            Dim drPhanLoaiHocBong As DataRow = dtHBLoaiHocBong.Table.NewRow
            drPhanLoaiHocBong("Hoc_ky") = objPhanLoaiHocBong.Hoc_ky
            drPhanLoaiHocBong("Nam_hoc") = objPhanLoaiHocBong.Nam_hoc
            drPhanLoaiHocBong("ID_he") = objPhanLoaiHocBong.ID_he
            drPhanLoaiHocBong("Ten_he") = objPhanLoaiHocBong.Ten_he
            drPhanLoaiHocBong("ID_xep_loai_hb") = objPhanLoaiHocBong.ID_xep_loai_hb
            drPhanLoaiHocBong("Ten_xep_loai") = objPhanLoaiHocBong.Ten_xep_loai
            drPhanLoaiHocBong("Phan_tram_HB") = objPhanLoaiHocBong.Phan_tram_HB
            drPhanLoaiHocBong("HB_HT") = Format(objPhanLoaiHocBong.HB_HT, "###,##0")
            dtHBLoaiHocBong.Table.Rows.Add(drPhanLoaiHocBong)
        End If
        ' AcceptChanges marks the added or edited row as unchanged, so the table holds no pending
        ' changes.
        dtHBLoaiHocBong.Table.AcceptChanges()
        grdViewPhanLoaiHB.DataSource = dtHBLoaiHocBong

        Lock_Control(0)
        Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        ' Only Add is cleared here; the Edit flag keeps its value.
        Add = False
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Lock_Control(0)
        Add = False

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub Fill_Combo()
        Try
            Dim objDanhMuc_Bussine As DanhMuc_Bussines = New DanhMuc_Bussines()
            ' Scholarship grades come from STU_XepLoaiHocBong, using its ID and name columns.
            Dim dtLaoiHocBong As DataTable = objDanhMuc_Bussine.DanhMuc_Load("STU_XepLoaiHocBong", "ID_xep_loai_hb", "Ten_xep_loai")
            FillCombo(cmbLoai_HB, dtLaoiHocBong)

            ' The programme list comes from Lop_Bussines, built from the user's class list, with
            ' -1 passed for its other three arguments.
            Dim objLopBussi As Lop_Bussines = New Lop_Bussines(gobjUser.dsID_lop, -1, -1, -1)
            Dim dtHe_Dao_Tao As DataTable = objLopBussi.He_dao_tao()
            FillCombo(cmbID_he, dtHe_Dao_Tao)
        Catch ex As Exception
            ' A failure while loading is shown as a message, and the form carries on opening.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

#Region "Function"
    Private Function CheckInputData() As Boolean
        ' Ctrl keeps the first control that fails, in the order checked below, so focus lands on
        ' the earliest problem while every failing box still gets its error mark.
        Dim Ctrl As Control = Nothing 'Biến để kiểm tra lỗi
        If ErrorProvider1 IsNot Nothing Then
            ErrorProvider1.Dispose()
        End If

        If txtSo_tien.Text.Trim = "" Then 'Kiểm tra số tiền học bổng nhập vào
            SetErrPro(txtSo_tien, ErrorProvider1, "Bạn hãy nhập số tiền học bổng !", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = txtSo_tien
        Else
            If Not IsNumeric(txtSo_tien.Text.Trim) Then
                SetErrPro(txtSo_tien, ErrorProvider1, "Bạn hãy nhập phần trăm học bổng là dạng số !", ErrorIconAlignment.MiddleLeft)
                If Ctrl Is Nothing Then Ctrl = txtSo_tien
            End If
        End If

        If txtPhan_tram.Text = "" Then 'Kiểm tra phần trăm học bổng
            SetErrPro(txtPhan_tram, ErrorProvider1, "Bạn hãy nhập số tiền học bổng !", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = txtPhan_tram
        Else
            If Not IsNumeric(txtPhan_tram.Text) Then
                SetErrPro(txtPhan_tram, ErrorProvider1, "Bạn hãy nhập số tiền là dạng số !", ErrorIconAlignment.MiddleLeft)
                If Ctrl Is Nothing Then Ctrl = txtPhan_tram
            End If
        End If

        If cmbHoc_ky.Text = "" Then 'Kiểm tra học kỳ
            SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn hãy chọn học kỳ!", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbHoc_ky
        End If

        If cmbNam_hoc.Text = "" Then 'Kiểm tra năm học
            SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn hãy chọn năm học!", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbNam_hoc
        End If


        ' Nothing or -1 means nothing is selected.
        If cmbID_he.SelectedValue Is Nothing OrElse cmbID_he.SelectedValue < 0 Then 'Kiểm tra hệ đào tạo
            SetErrPro(cmbID_he, ErrorProvider1, "Bạn hãy chọn hệ đào tạo !", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbID_he
        End If

        If cmbLoai_HB.SelectedValue Is Nothing OrElse cmbLoai_HB.SelectedValue < 0 Then 'Kiểm tra loại học bổng
            SetErrPro(cmbLoai_HB, ErrorProvider1, "Bạn hãy chọn loại học bổng !", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbLoai_HB
        End If

        ' Returns False with focus on the first failing control, and True when every check passes.
        If Ctrl IsNot Nothing Then 'Nếu có lỗi thì thông báo lỗi
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            CheckInputData = False
            Ctrl.Focus()
            Return CheckInputData
        Else
            CheckInputData = True

        End If

    End Function

#End Region

#Region "Sub Procedure"
    ''' <summary>
    ''' The parameter hides the Edit field. A value of 1 unlocks programme, grade, amount and
    ''' percent and swaps Add, Edit and Delete for Save and Cancel; any other value reverses this.
    ''' The term and year combos are never changed here, so they stay usable.
    ''' </summary>
    Private Sub Lock_Control(ByVal Edit As Integer)
        If Edit = 1 Then
            cmbID_he.Enabled = True
            cmbLoai_HB.Enabled = True
            txtSo_tien.Enabled = True
            txtPhan_tram.Enabled = True

            cmdAdd.Visible = False
            cmdEdit.Visible = False
            cmdDelete.Visible = False
            cmdSave.Visible = True
            cmdCancel.Visible = True
        Else
            cmbID_he.Enabled = False
            cmbLoai_HB.Enabled = False
            txtSo_tien.Enabled = False
            txtPhan_tram.Enabled = False

            cmdAdd.Visible = True
            cmdEdit.Visible = True
            cmdDelete.Visible = True
            cmdSave.Visible = False
            cmdCancel.Visible = False
        End If

    End Sub

    Private Sub Fill_Data()

        Try
            ' With no current row there is nothing to copy into the boxes.
            If Me.grdViewPhanLoaiHB.CurrentRow Is Nothing Then Exit Sub
            ' The combos' change handlers must not reload the grid this row is read from.
            Loader = False
            cmbID_he.SelectedValue = Me.grdViewPhanLoaiHB.CurrentRow.Cells("ID_he").Value
            cmbLoai_HB.SelectedValue = Me.grdViewPhanLoaiHB.CurrentRow.Cells("ID_xep_loai_hb").Value
            ' The term value minus one is used as the list index, so term 2 selects the second
            ' entry.
            cmbHoc_ky.SelectedIndex = Me.grdViewPhanLoaiHB.CurrentRow.Cells("Hoc_ky").Value - 1
            cmbNam_hoc.Text = Me.grdViewPhanLoaiHB.CurrentRow.Cells("Nam_hoc").Value
            txtPhan_tram.Text = Me.grdViewPhanLoaiHB.CurrentRow.Cells("Phan_tram_HB").Value
            txtSo_tien.Text = Me.grdViewPhanLoaiHB.CurrentRow.Cells("HB_HT").Value
        Catch ex As Exception
        End Try
        ' This runs even when the Try failed, because the Catch swallows the error, so the change
        ' handlers are always re-enabled.
        Loader = True
    End Sub
#End Region

#Region "Event"
    Private Sub grdViewLoaiHB_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewPhanLoaiHB.CurrentCellChanged
        ' Loader is False during Load and inside Fill_Data, so only row moves made by the user
        ' copy values into the boxes.
        If Loader = True Then
            Fill_Data()
        End If
    End Sub
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        ' While editing, the programme is an input: a reload would move to the first row and refill
        ' the boxes from it.
        If Add OrElse Edit Then Return
        If Loader = True Then
            ReloadDataGridView()
        End If
    End Sub

    Private Sub cmbLoai_HB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Add Then Return
        If Loader = True Then
            ReloadDataGridView()
        End If
    End Sub

    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        ' While adding, changing term or year does not reload the grid. This keeps the current
        ' DataView, which cmdSave appends the new row to. Add goes back to False after a
        ' successful save or Cancel.
        If Add Then Return
        ' Loader is False while Fill_Data selects the row's term and year, so that copy does not
        ' cause a reload.
        If Loader = True Then
            ReloadDataGridView()
        End If
    End Sub
#End Region

End Class
