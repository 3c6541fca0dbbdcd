Imports ESS.Bussines
Imports ESS.Objects

''' <summary>Scholarship funds of a term (STU_QuyHocBong): added, edited or deleted in the grid and saved with Ghi.</summary>
Public Class lorlaVia_QuyHocBongList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table bound to the grid; cmdSave reads its row states (Added, Modified, Deleted), so it must
    ''' be the same instance the grid edited.
    ''' </summary>
    Private mdtQuy As DataTable
    Friend WithEvents cmbHoc_ky As New ComboBox With {.Location = New Point(60, 8), .Width = 60}
    Friend WithEvents cmbNam_hoc As New ComboBox With {.Location = New Point(190, 8), .Width = 110}
    Friend WithEvents grdQuy As New DataGridView With {.Location = New Point(6, 40), .Size = New Size(668, 300), .AutoGenerateColumns = False,
                                                      .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents cmdSave As New DevExpress.XtraEditors.SimpleButton With {.Text = "Ghi", .Location = New Point(494, 348), .Size = New Size(85, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmdClose As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Location = New Point(584, 348), .Size = New Size(85, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    ''' <summary>
    ''' Stays False until the grid columns exist, so selection events raised while the term combos
    ''' are filled return early in HienThi_Quy.
    ''' </summary>
    Private Loader As Boolean = False

    Public Sub New()
        Text = "QUỸ HỌC BỔNG"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(680, 384)
        Controls.AddRange(New Control() {New Label With {.Text = "Học kỳ:", .Location = New Point(6, 11), .Width = 52}, cmbHoc_ky,
                                         New Label With {.Text = "Năm học:", .Location = New Point(126, 11), .Width = 62}, cmbNam_hoc, grdQuy, cmdSave, cmdClose})
    End Sub

    Private Sub lorlaVia_QuyHocBongList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FillComboHocky(cmbHoc_ky)
            FillComboNamhoc(cmbNam_hoc)
            Dim objDM As New DanhMuc_Bussines
            ' AutoGenerateColumns is off, so only these five columns appear, each bound by
            ' DataPropertyName; other columns of mdtQuy stay in the rows but are not shown.
            grdQuy.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ID_hb", .DataPropertyName = "ID_hb", .HeaderText = "Mã", .ReadOnly = True, .Width = 50})
            grdQuy.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "ID_quy", .DataPropertyName = "ID_quy", .HeaderText = "Loại quỹ", .Width = 160,
                                                                   .DataSource = objDM.DanhMuc_Load("ACC_LoaiQuy", "ID_quy", "Loai_quy"), .ValueMember = "ID_quy", .DisplayMember = "Loai_quy"})
            Dim dtHe As DataTable = New Lop_Bussines(gobjUser.dsID_lop, -1, -1, -1).He_dao_tao()
            ' A 0 row labelled "Các hệ" is inserted first, so a fund row whose ID_he is 0 has a
            ' matching entry in the combo column.
            dtHe.Rows.InsertAt(dtHe.NewRow, 0)
            dtHe.Rows(0)("ID_he") = 0
            dtHe.Rows(0)("Ten_he") = "Các hệ"
            grdQuy.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "ID_he", .DataPropertyName = "ID_he", .HeaderText = "Hệ", .Width = 130,
                                                                   .DataSource = dtHe, .ValueMember = "ID_he", .DisplayMember = "Ten_he"})
            grdQuy.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Ten_quy", .DataPropertyName = "Ten_quy", .HeaderText = "Tên quỹ", .Width = 180})
            grdQuy.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "So_tien", .DataPropertyName = "So_tien", .HeaderText = "Số tiền", .Width = 110})
            Loader = True
            HienThi_Quy()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub HienThi_Quy()
        ' Needs a term and a year; until Load sets Loader, calls from combo events return here
        ' without loading.
        If Not Loader OrElse cmbHoc_ky.SelectedValue Is Nothing OrElse cmbNam_hoc.Text = "" Then Exit Sub
        mdtQuy = New QuyHocBong_Bussines(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text).DanhSachQuyHocBong()
        ' New grid rows start with ID_he 0, matching the inserted combo row, and So_tien 0.
        mdtQuy.Columns("ID_he").DefaultValue = 0
        mdtQuy.Columns("So_tien").DefaultValue = 0
        grdQuy.DataSource = mdtQuy
    End Sub

    ''' <summary>
    ''' Handles both combos; changing either one replaces mdtQuy, so unsaved grid edits are
    ''' discarded.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        HienThi_Quy()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Commits the cell being edited so its value is in mdtQuy before row states are read.
            grdQuy.EndEdit()
            Dim bus As New QuyHocBong_Bussines(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)
            For Each r As DataRow In mdtQuy.Rows
                If r.RowState = DataRowState.Deleted Then
                    ' A deleted row's current values cannot be read, so the key is taken from its
                    ' Original version.
                    bus.Xoa_ESSQuyHocBong(r("ID_hb", DataRowVersion.Original))
                ElseIf r.RowState = DataRowState.Added OrElse r.RowState = DataRowState.Modified Then
                    ' Term and year come from the combos at save time, not from the row. So_tien
                    ' goes through Val, so "1500000" gives 1500000, "abc" gives 0, and "1.500.000"
                    ' gives 1.5 because Val stops at the second dot.
                    Dim obj As New ESSQuyHocBong With {.ID_quy = r("ID_quy"), .Hoc_ky = cmbHoc_ky.SelectedValue, .Nam_hoc = cmbNam_hoc.Text,
                                                      .ID_he = r("ID_he"), .Ten_quy = r("Ten_quy").ToString, .So_tien = Val(r("So_tien").ToString)}
                    ' Added rows have no ID_hb to send; only modified rows carry their ID_hb back
                    ' to identify the record.
                    If r.RowState = DataRowState.Added Then
                        bus.ThemMoi_ESSQuyHocBong(obj)
                    Else
                        obj.ID_hb = r("ID_hb")
                        bus.CapNhat_ESSQuyHocBong(obj)
                    End If
                End If
            Next
            ' Reloading replaces mdtQuy and so resets every row state, so a second Ghi does not
            ' resend the same changes; after an exception there is no reload and rows already sent
            ' stay marked.
            HienThi_Quy()
            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
