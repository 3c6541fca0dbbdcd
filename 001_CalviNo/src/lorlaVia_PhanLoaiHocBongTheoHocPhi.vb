' A Windows form that keeps scholarship classification records and shows tuition-per-credit rates.
' Each classification record pairs a training code (Ma_dt), a programme (ID_he) and a scholarship
' grade (ID_xep_loai_hb) with an amount. Load fills the combos and then sets Loader, which opens
' the event handlers. Choosing a grade reloads the classification grid (grdViewLoaiHB); choosing a
' programme reloads the rate grid (grdMucHocPhi) with the current combo filters. Moving through
' the classification grid copies the row into the inputs. Add or Edit sets the Edit flag, and Save
' or Delete then calls the business layer and patches the grid's DataView locally instead of
' querying again.
Imports ESS.Objects
Imports ESS.Bussines
Imports System.Windows.Forms
Public Class lorlaVia_PhanLoaiHocBongTheoHocPhi
#Region "Declare.."
    ''' <summary>
    ''' Gates the grid and combo change handlers. It stays False until Load has filled every combo,
    ''' and Fill_Data clears it while it sets combos from a row, so bindings made in code do not
    ''' reload either grid.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Chooses the branch in cmdSave_Click: True updates the current grid row's record, False
    ''' inserts a new one. cmdEdit sets it and cmdAdd clears it.
    ''' </summary>
    Private Edit As Boolean = False
    Private Const TableName As String = "ACC_MucHocPhiTinChi"
    Private Const TableParentName As String = "STU_He"
    ''' <summary>
    ''' Column names of the rate grid. They serve as both Name and DataPropertyName, so each must
    ''' match a column alias returned by the query in ReloadDataGridView.
    ''' </summary>
    Private Const FieldOption0 As String = "Hoc_ky"
    Private Const FieldOption1 As String = "Nam_hoc"
    Private Const FieldOption2 As String = "ID_he"
    Private Const FieldOption3 As String = "Ngoai_ngan_sach"
    Private Const FieldOption4 As String = "Nganh2"
    Private Const FieldOption5 As String = "Hoc_lai"
    Private Const FieldOption6 As String = "Mien_giam"
    Private Const FieldOption7 As String = "Tinh_chat"
    Private Const FieldOption8 As String = "So_tien"
    Private Const FieldOption9 As String = "Lop_chat_luong_cao"
    Private Const FieldOption10 As String = "Khoa_hoc"
    Private Const FieldOption11 As String = "Kinh_te"

    ''' <summary>
    ''' Header captions for the rate grid, paired by suffix number with the FieldOption names above.
    ''' </summary>
    Private Const HeadOption0 As String = "Học kỳ"
    Private Const HeadOption1 As String = "Năm học"
    Private Const HeadOption2 As String = "Hệ"
    Private Const HeadOption3 As String = "Ngoài ngân sách"
    Private Const HeadOption4 As String = "Học chương trình 2"
    Private Const HeadOption5 As String = "Học lại"
    Private Const HeadOption6 As String = "Miễm giảm"
    Private Const HeadOption7 As String = "Tính chất"
    Private Const HeadOption8 As String = "Số tiền/1 tín chỉ"
    Private Const HeadOption9 As String = "Chất lượng cao"
    Private Const HeadOption11 As String = "Kinh tế"
    Private Const HeadOption10 As String = "Khóa học"

    Dim ValueOption0 As Integer = 0
    Dim ValueOption1 As String = ""
    Dim ValueOption2 As Integer = 0
    Dim ValueOption3 As Integer = 0
    Dim ValueOption4 As Integer = 0
    Dim ValueOption5 As Integer = 0
    Dim ValueOption6 As Integer = 0
    Dim ValueOption7 As String = ""
    Dim ValueOption8 As Integer = 0
    Dim ValueOption9 As Integer = 0
    Dim ValueOption10 As Integer = 0
    Dim ValueOption11 As Integer = 0

#End Region

#Region "Fill_data..."

    ''' <summary>
    ''' Order matters here: grid setup and both combo fills run while Loader is still False, so the
    ''' SelectedIndexChanged events that filling raises do not query the database yet.
    ''' </summary>
    Private Sub lorlaVia_PhanESSLoaiHocBong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdMucHocPhi)
        SetUpDataGridView(grdViewLoaiHB)
        ' Fill_Combo binds cmbID_he from the business layer's programme list, and FillComboBox
        ' then binds it again from STU_HE.
        Fill_Combo()
        FillComboBox()

        SetQuyenTruyCap(cmdSave, cmdAdd, cmdEdit, cmdDelete)
        ' From here on, combo and grid changes trigger reloads.
        Loader = True
    End Sub

    Private Sub lorlaVia_PhanBoESSQuyHocBongThuCong_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The gradient runs top to bottom (90 degrees) across the whole client size and is
        ' repainted on every Paint event; the brush is disposed right after use.
        Dim brBg As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90) 'Tạo Gradient
        e.Graphics.FillRectangle(brBg, 0, 0, Me.Width, Me.Height) 'Vẽ nền Gradient cho Form
        brBg.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the academic-year, programme and course combos. The programme and course lists are
    ''' shaped into the ID/Ten two-column form that FillCombo is given here.
    ''' </summary>
    Private Sub FillComboBox()
        '-----------------------ComboNam_hoc-----------------------
        FillComboNamhoc(cmbNam_hoc)

        '---------------------------------------------------------
        Dim objdanhmuc As New ESS.Bussines.DanhMuc_Bussines
        Dim dt As DataTable

        ' Rows are copied by position, so column 0 must stay ID_he and column 1 Ten_he in this
        ' query.
        Dim ds As DataTable = objdanhmuc.DanhMuc_Load("SELECT ID_he,Ten_he FROM STU_HE")
        Dim n As Integer
        Dim TenSTU As New DataTable
        TenSTU.Columns.Add("ID", GetType(Integer))
        TenSTU.Columns.Add("Ten", GetType(String))
        For n = 0 To ds.Rows.Count - 1
            Dim dr As DataRow = TenSTU.NewRow
            dr("ID") = ds.Rows(n)(0)
            dr("Ten") = ds.Rows(n)(1)
            TenSTU.Rows.Add(dr)
        Next
        FillCombo(cmbID_he, TenSTU)

        ' Each distinct course value serves as both the id and the display text, so the selected
        ' value equals the shown number.
        dt = objdanhmuc.DanhMuc_Load("Select distinct khoa_hoc as id,khoa_hoc as ten from STU_lop")
        FillCombo(cmbKhoa_hoc, dt)
    End Sub

    ''' <summary>
    ''' Builds the rate grid's columns by hand: semester, year, programme and course are bound but
    ''' hidden, and the rest are shown. It is called before each rebind in ReloadDataGridView.
    ''' </summary>
    Private Sub FormatDataGridView()
        SetUpDataGridView(grdMucHocPhi)
        ' Users cannot reorder columns or add a new blank row in the rate grid.
        grdMucHocPhi.AllowUserToOrderColumns = False
        grdMucHocPhi.AllowUserToAddRows = False
        '----- Hoc_ky -----
        Dim colHoc_ky As New DataGridViewTextBoxColumn
        With colHoc_ky
            .Name = FieldOption0
            .DataPropertyName = FieldOption0
            .HeaderText = HeadOption0
            .Width = 50
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = False
        End With
        grdMucHocPhi.Columns.Add(colHoc_ky)

        '----- Nam_hoc -----
        Dim colNam_hoc As New DataGridViewTextBoxColumn
        With colNam_hoc
            .Name = FieldOption1
            .DataPropertyName = FieldOption1
            .HeaderText = HeadOption1
            .Width = 100
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = False
        End With
        grdMucHocPhi.Columns.Add(colNam_hoc)

        '----- ID_he -----
        Dim colID_he As New DataGridViewTextBoxColumn
        With colID_he
            .Name = FieldOption2
            .DataPropertyName = FieldOption2
            .HeaderText = HeadOption2
            .Width = 100
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = False
        End With
        grdMucHocPhi.Columns.Add(colID_he)

        '----- Tinh_chat -----
        Dim colTinh_chat As New DataGridViewTextBoxColumn
        With colTinh_chat
            .Name = FieldOption7
            .DataPropertyName = FieldOption7
            .HeaderText = HeadOption7
            .Width = 230
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colTinh_chat)

        '----- Ngoai_ngan_sach -----
        Dim colNgoai_ngan_sach As New DataGridViewCheckBoxColumn
        ' The checkbox columns that set TrueValue 1 and FalseValue 0 show an integer flag of 1 as
        ' ticked and 0 as clear.
        With colNgoai_ngan_sach
            .Name = FieldOption3
            .DataPropertyName = FieldOption3
            .HeaderText = HeadOption3
            .Width = 60
            .TrueValue = 1
            .FalseValue = 0
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colNgoai_ngan_sach)

        '----- Lop_chat_luong_cao -----
        Dim colLop_chat_luong_cao As New DataGridViewCheckBoxColumn
        With colLop_chat_luong_cao
            .Name = FieldOption9
            .DataPropertyName = FieldOption9
            .HeaderText = HeadOption9
            .Width = 60
            .TrueValue = 1
            .FalseValue = 0
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colLop_chat_luong_cao)

        '----- Nganh2 -----
        Dim colNganh2 As New DataGridViewCheckBoxColumn
        With colNganh2
            .Name = FieldOption4
            .DataPropertyName = FieldOption4
            .HeaderText = HeadOption4
            .Width = 60
            .TrueValue = 1
            .FalseValue = 0
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colNganh2)

        '----- Hoc_lai -----
        Dim colHoc_lai As New DataGridViewCheckBoxColumn
        With colHoc_lai
            .Name = FieldOption5
            .DataPropertyName = FieldOption5
            .HeaderText = HeadOption5
            .Width = 60
            .TrueValue = 1
            .FalseValue = 0
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colHoc_lai)

        '----- Mien_giam -----
        Dim colMien_giam As New DataGridViewCheckBoxColumn
        With colMien_giam
            .Name = FieldOption6
            .DataPropertyName = FieldOption6
            .HeaderText = HeadOption6
            .Width = 60
            .TrueValue = 1
            .FalseValue = 0
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colMien_giam)

        '----- So_tien -----
        Dim colSo_tien As New DataGridViewTextBoxColumn
        With colSo_tien
            .Name = FieldOption8
            .DataPropertyName = FieldOption8
            .HeaderText = HeadOption8
            .Width = 60
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colSo_tien)

        '----- Kinh_te -----
        Dim colKinh_te As New DataGridViewCheckBoxColumn
        With colKinh_te
            .Name = FieldOption11
            .DataPropertyName = FieldOption11
            .HeaderText = HeadOption11
            .Width = 60
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            .ReadOnly = False
            .Visible = True
        End With
        grdMucHocPhi.Columns.Add(colKinh_te)

        '----- Khoa_hoc -----
        Dim colKhoa_hoc As New DataGridViewTextBoxColumn
        With colKhoa_hoc
            .Name = FieldOption10
            .DataPropertyName = FieldOption10
            .HeaderText = HeadOption10
            .Width = 60
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter
            ' Course is read-only and hidden; it is bound only so it can be matched by
            ' DataPropertyName.
            .ReadOnly = True
            .Visible = False
        End With
        grdMucHocPhi.Columns.Add(colKhoa_hoc)
    End Sub
    ''' <summary>
    ''' Queries the rate table with the current filter combos and rebinds grdMucHocPhi to the
    ''' result's default view.
    ''' </summary>
    Private Sub ReloadDataGridView()
        Dim objDanhMuc As New DanhMuc_Bussines

        ' The "where 1=1" lets each filter be appended as " AND ..." without tracking whether it
        ' is the first. An empty combo text drops that filter. Course and semester pass through
        ' Val and CLng, so "2" gives 2 and non-numeric text gives 0. Year is quoted with
        ' apostrophes doubled, so x'y is sent as 'x''y'. The programme filter uses SelectedValue
        ' rather than the text.
        Dim Dv As DataView = objDanhMuc.DanhMuc_Load("select Nam_hoc,Hoc_ky,Id_he,ngoai_ngan_sach,Nganh2,hoc_lai,mien_giam,Tinh_chat,so_tien,Lop_chat_luong_cao,khoa_hoc,Kinh_te from ACC_MucHocPhiTinChi where 1=1" & _
                                               IIf(cmbKhoa_hoc.Text = "", "", " AND Khoa_hoc=" & CLng(Val(cmbKhoa_hoc.Text))) & _
                                               IIf(cmbHoc_ky.Text = "", "", " AND Hoc_ky=" & CLng(Val(cmbHoc_ky.Text))) & _
                                               IIf(cmbNam_hoc.Text = "", "", " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "'") & _
                                              IIf(cmbID_he.Text = "", "", " AND Id_he=" & cmbID_he.SelectedValue)).DefaultView
        ' The columns are rebuilt before the new DataView is assigned, so binding finds columns
        ' whose DataPropertyName matches the query's fields.
        FormatDataGridView()
        grdMucHocPhi.DataSource = Dv
        grdMucHocPhi.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' Puts the inputs into insert mode. The programme value -1 and the blank grade index are the
    ''' "nothing chosen" states that CheckInputData refuses until the user picks again.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        cmbLoai_HB.SelectedIndex = -1
        cmbID_he.SelectedValue = -1
        txtSo_tien.Text = ""
        Edit = False
    End Sub
    ''' <summary>
    ''' Only the mode changes here; the inputs keep whatever Fill_Data last copied from the current
    ''' row.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Edit = True
    End Sub
    ''' <summary>
    ''' Deletes the classification record behind the current grid row, first in the database and
    ''' then in the bound DataView.
    ''' </summary>
    Private Sub cmdXoa_ESSClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim dv As New DataView
        dv = grdViewLoaiHB.DataSource
        ' An unbound or empty grid leaves nothing to delete, so no confirmation is shown.
        If dv Is Nothing OrElse dv.Count = 0 Then Exit Sub

        If Thongbao("Bạn có muốn xóa loại học bổng này không !", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
        Dim Sel As Integer = 0
        ' CurrentRow.Index is used directly as the DataView position, so this relies on the grid
        ' showing the rows in view order.
        Sel = grdViewLoaiHB.CurrentRow.Index
        Dim objPhanLoaiHocBong As New LoaiHocBong_Bussines
        ' The record is identified by all three keys together: training code, programme and grade.
        objPhanLoaiHocBong.Xoa_ESSLoaiHocBong(dv(Sel)("Ma_dt"), dv(Sel)(FieldOption2), dv(Sel)("ID_xep_loai_hb"))
        dv(Sel).Delete()
        ' Committing the deletion removes the row from the table entirely instead of leaving it in
        ' the Deleted state, so no change is pending in the local data.
        dv.Table.AcceptChanges()
        grdViewLoaiHB.DataSource = dv
        Thongbao("Bạn đã xóa thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
    End Sub
    ''' <summary>
    ''' Validates the inputs, then either updates the current row's record (Edit True) or inserts a
    ''' new one, and mirrors the change into the bound DataView.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not CheckInputData() Then Exit Sub
        Dim dv As New DataView
        dv = grdViewLoaiHB.DataSource
        Dim objLoaiHocBong As New ESSLoaiHocBong
        objLoaiHocBong.ID_he = cmbID_he.SelectedValue
        objLoaiHocBong.Ten_he = cmbID_he.Text
        objLoaiHocBong.ID_xep_loai_hb = cmbLoai_HB.SelectedValue
        objLoaiHocBong.Ten_xep_loai = cmbLoai_HB.Text
        ' The amount is passed as the text box's text; CheckInputData has already made sure it is
        ' present and numeric.
        objLoaiHocBong.HB_HT = txtSo_tien.Text


        Dim objPhanLoaiHocBong As New LoaiHocBong_Bussines
        If Edit = True Then
            ' With no row in the grid there is nothing to edit.
            If dv Is Nothing OrElse dv.Count = 0 Then Exit Sub
            Dim Sel As Integer = 0
            Sel = grdViewLoaiHB.CurrentRow.Index
            ' In edit mode the training code is never edited; it always comes from the selected
            ' row.
            objLoaiHocBong.Ma_dt = dv(Sel)("Ma_dt")
            ' A programme or grade changed to one the training code already has is refused, as in
            ' insert mode.
            If (objLoaiHocBong.ID_he <> dv(Sel)(FieldOption2) OrElse objLoaiHocBong.ID_xep_loai_hb <> dv(Sel)("ID_xep_loai_hb")) AndAlso objPhanLoaiHocBong.CheckExist_LoaiHocBong(objLoaiHocBong.Ma_dt, objLoaiHocBong.ID_he, objLoaiHocBong.ID_xep_loai_hb) Then
                Thongbao("Loại học bổng đã tồn tại bạn không thể thêm mới !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The record is updated by the Ma_dt, programme and grade of the current row, and the
            ' grid row is then patched in place rather than reloaded.
            objPhanLoaiHocBong.CapNhat_ESSLoaiHocBong(objLoaiHocBong, dv(Sel)(FieldOption2), dv(Sel)("ID_xep_loai_hb"))
            'Update Datagid
            dv(Sel)("Ma_dt") = objLoaiHocBong.Ma_dt
            dv(Sel)(FieldOption2) = objLoaiHocBong.ID_he
            dv(Sel)("Ten_he") = objLoaiHocBong.Ten_he
            dv(Sel)("ID_xep_loai_hb") = objLoaiHocBong.ID_xep_loai_hb
            dv(Sel)("Ten_xep_loai") = objLoaiHocBong.Ten_xep_loai
            ' The amount is written back with the "###,##0" pattern, which gives group separators
            ' and no decimals, so the patched row looks like rows loaded from the database.
            dv(Sel)("HB_HT") = Format(objLoaiHocBong.HB_HT, "###,##0")
        Else
            Dim dv2 As New DataView
            dv2 = grdViewLoaiHB.DataSource
            ' Insert mode also needs a selected row, because the new record's training code is
            ' taken from it.
            If dv2.Count = 0 Then Exit Sub
            Dim Sel As Integer = 0
            Sel = grdViewLoaiHB.CurrentRow.Index
            ' In insert mode the training code is read from the row's Ma_dt_hb column, not from
            ' Ma_dt as in edit mode.
            objLoaiHocBong.Ma_dt = dv2(Sel)("Ma_dt_hb")
            ' A programme, grade and training code combination that already exists is refused, so
            ' each triple is inserted at most once.
            If Not objPhanLoaiHocBong.CheckExist_LoaiHocBong(objLoaiHocBong.Ma_dt, objLoaiHocBong.ID_he, objLoaiHocBong.ID_xep_loai_hb) Then
                objPhanLoaiHocBong.ThemMoi_ESSLoaiHocBong(objLoaiHocBong)
            Else
                Thongbao("Loại học bổng đã tồn tại bạn không thể thêm mới !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The new row is added to the view's underlying table with the same columns the edit
            ' branch patches, so it shows without a reload.
            Dim dr As DataRow = dv.Table.NewRow

            dr("Ma_dt") = objLoaiHocBong.Ma_dt
            dr(FieldOption2) = objLoaiHocBong.ID_he
            dr("Ten_he") = objLoaiHocBong.Ten_he
            dr("ID_xep_loai_hb") = objLoaiHocBong.ID_xep_loai_hb
            dr("Ten_xep_loai") = objLoaiHocBong.Ten_xep_loai
            dr("HB_HT") = Format(objLoaiHocBong.HB_HT, "###,##0")
            dv.Table.Rows.Add(dr)

        End If
        ' Both branches end here: pending row changes are committed and the grid is rebound to the
        ' same view.
        dv.Table.AcceptChanges()
        grdViewLoaiHB.DataSource = dv
        Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Binds the grade combo from STU_XepLoaiHocBong and the programme combo from the business
    ''' layer's programme list. Any failure shows its message instead of stopping the form's load.
    ''' </summary>
    Private Sub Fill_Combo()
        Try

            Dim objLop_Bussines As DanhMuc_Bussines = New DanhMuc_Bussines()
            ' This overload takes a table name, a value column and a display column.
            Dim dt As DataTable = objLop_Bussines.DanhMuc_Load("STU_XepLoaiHocBong", "ID_xep_loai_hb", "Ten_xep_loai")
            FillCombo(cmbLoai_HB, dt)

            'Hệ
            Dim objHe As ESS.Bussines.Lop_Bussines = New ESS.Bussines.Lop_Bussines(gobjUser.dsID_lop, -1, -1, -1)
            ' The programme list is built from the current user's class IDs (gobjUser.dsID_lop).
            dt = objHe.He_dao_tao()
            FillCombo(cmbID_he, dt)


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Marks each invalid input with the error provider and returns False if any was invalid. Focus
    ''' goes to the first failure in the order amount, programme, grade. For example, with an empty
    ''' amount and no grade, both are marked and the amount box gets focus.
    ''' </summary>
    Private Function CheckInputData() As Boolean
        Dim ctb As Control = Nothing
        ' Disposing the error provider first clears the marks left by the previous check, so only
        ' the current failures show.
        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()
        'Check So_tien
        If txtSo_tien.Text = "" Then
            SetErrPro(txtSo_tien, ErrorProvider1, "Bạn hãy nhập số tiền học bổng !", ErrorIconAlignment.MiddleLeft)
            ' ctb keeps only the first failing control; later checks still mark their own control
            ' but do not take the focus.
            If ctb Is Nothing Then ctb = txtSo_tien
        ElseIf Not IsNumeric(txtSo_tien.Text) Then
            SetErrPro(txtSo_tien, ErrorProvider1, "Bạn hãy nhập số tiền là dạng số !", ErrorIconAlignment.MiddleLeft)
            If ctb Is Nothing Then ctb = txtSo_tien
        End If
        ' A missing value or one below zero both count as "not chosen"; that covers the -1 set by
        ' cmdAdd.
        If cmbID_he.SelectedValue Is Nothing OrElse cmbID_he.SelectedValue < 0 Then
            SetErrPro(cmbID_he, ErrorProvider1, "Bạn hãy chọn hệ đào tạo !", ErrorIconAlignment.MiddleLeft)
            If ctb Is Nothing Then ctb = cmbID_he
        End If
        'Check loại học bổng
        If cmbLoai_HB.SelectedValue Is Nothing OrElse cmbLoai_HB.SelectedValue < 0 Then
            SetErrPro(cmbLoai_HB, ErrorProvider1, "Bạn hãy chọn loại học bổng !", ErrorIconAlignment.MiddleLeft)
            If ctb Is Nothing Then ctb = cmbLoai_HB
        End If

        If Not ctb Is Nothing Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            CheckInputData = False
            ' Focus is set after the message box closes, so the user lands on the first field to
            ' correct.
            ctb.Focus()
            Exit Function
        Else
            CheckInputData = True
        End If

    End Function

    ''' <summary>
    ''' Copies the current classification row's programme, grade and amount into the inputs, for
    ''' Edit or Save to act on.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            Dim dv As New DataView
            dv = grdViewLoaiHB.DataSource
            ' With no bound view this returns before Loader is touched, so the flag keeps its
            ' earlier value.
            If dv Is Nothing Then Exit Sub

            Dim Sel As Integer = 0
            Sel = grdViewLoaiHB.CurrentRow.Index
            ' The combos' change handlers must not reload the grid this row is read from.
            Loader = False
            ' Combo values are matched by the row's ID columns, so the combos must already be
            ' bound to lists that hold those IDs.
            cmbID_he.SelectedValue = dv(Sel)(FieldOption2)
            cmbLoai_HB.SelectedValue = dv(Sel)("ID_xep_loai_hb")
            txtSo_tien.Text = dv(Sel)("HB_HT")


        Catch ex As Exception
        End Try
        ' This sits after the Try block, so Loader is turned back on even when reading the row
        ' throws and the exception is swallowed.
        Loader = True
    End Sub

    ''' <summary>
    ''' Reloads every classification row from the business layer into grdViewLoaiHB. A failure is
    ''' swallowed and the grid keeps its previous source.
    ''' </summary>
    Private Sub HienThi_ESSData()
        Try
            Dim objLoaiHocBong As New LoaiHocBong_Bussines
            Dim dv As New DataView
            Dim Sel As Integer = 0
            Dim Dv2 As New DataView
            Dv2 = objLoaiHocBong.HienThi_PhanLoaiHocBong().DefaultView
            ' Binding a new view moves the current cell, which fires CurrentCellChanged and so
            ' Fill_Data when Loader is True.
            grdViewLoaiHB.DataSource = Dv2
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each move of the current cell refills the inputs from the new row, but only after Load has
    ''' finished and not while Fill_Data itself is setting the combos.
    ''' </summary>
    Private Sub grdViewLoaiHB_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewLoaiHB.CurrentCellChanged
        If Loader Then Fill_Data()
    End Sub

    Private Sub lblHoc_ky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHoc_ky.Click

    End Sub

    ''' <summary>
    ''' Changing the programme reloads only the rate grid; the classification grid keeps its rows.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        If Not Loader Then Exit Sub
        ReloadDataGridView()
    End Sub

    ''' <summary>
    ''' Changing the grade reloads the whole classification list. Grade changes made by Fill_Data do
    ''' not reach here, because Loader is False at that point.
    ''' </summary>
    Private Sub cmbLoai_HB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoai_HB.SelectedIndexChanged
        If Loader Then HienThi_ESSData()
    End Sub


End Class
