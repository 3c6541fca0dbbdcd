Imports ESS.Bussines
Imports ESS.Objects

''' <summary>
''' Allocations of a fund (STU_QuyHocBongPhanBo) with their money and number of awards, and the
''' classes of the focused allocation (ticked in clbLop). Ghi saves both.
''' </summary>
Public Class frmEDU_PhanBoQuyHocBong
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table bound to grdPhanBo. cmdSave_Click reads the row states of this same table, so the grid
    ''' must edit it directly; each fund change replaces it with a fresh load.
    ''' </summary>
    Private mdtPhanBo As DataTable
    ''' <summary>
    ''' Stays False until the load handler has filled the combos and the class list, so the
    ''' selection events raised while filling do nothing.
    ''' </summary>
    Private Loader As Boolean = False
    Friend WithEvents cmbHoc_ky As New ComboBox With {.Location = New Point(60, 8), .Width = 60}
    Friend WithEvents cmbNam_hoc As New ComboBox With {.Location = New Point(190, 8), .Width = 110}
    Friend WithEvents cmbID_hb As New ComboBox With {.Location = New Point(360, 8), .Width = 260, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents grdPhanBo As New DataGridView With {.Location = New Point(6, 40), .Size = New Size(520, 340), .AutoGenerateColumns = False,
                                                         .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left}
    Friend WithEvents clbLop As New CheckedListBox With {.Location = New Point(532, 40), .Size = New Size(240, 340), .CheckOnClick = True,
                                                        .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents cmdSave As New DevExpress.XtraEditors.SimpleButton With {.Text = "Ghi", .Location = New Point(592, 388), .Size = New Size(85, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmdClose As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Location = New Point(682, 388), .Size = New Size(85, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}

    ''' <summary>
    ''' The grid does not generate its own columns, so it shows only the four added here. Each
    ''' column binds by DataPropertyName to the table column of the same name.
    ''' </summary>
    Public Sub New()
        Text = "PHÂN BỔ QUỸ HỌC BỔNG"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(780, 424)
        grdPhanBo.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ID_phan_bo", .DataPropertyName = "ID_phan_bo", .HeaderText = "Mã", .ReadOnly = True, .Width = 50})
        grdPhanBo.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Ten_phan_bo", .DataPropertyName = "Ten_phan_bo", .HeaderText = "Đối tượng phân bổ", .Width = 220})
        grdPhanBo.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "So_tien", .DataPropertyName = "So_tien", .HeaderText = "Số tiền", .Width = 110})
        grdPhanBo.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "So_xuat", .DataPropertyName = "So_xuat", .HeaderText = "Số xuất", .Width = 70})
        Controls.AddRange(New Control() {New Label With {.Text = "Học kỳ:", .Location = New Point(6, 11), .Width = 52}, cmbHoc_ky,
                                         New Label With {.Text = "Năm học:", .Location = New Point(126, 11), .Width = 62}, cmbNam_hoc,
                                         New Label With {.Text = "Quỹ:", .Location = New Point(310, 11), .Width = 48}, cmbID_hb, grdPhanBo, clbLop, cmdSave, cmdClose})
    End Sub

    ''' <summary>
    ''' Loader is set True only after both combos and clbLop are filled. The explicit call then
    ''' loads funds and allocations once, with the full class list ready for ticking.
    ''' </summary>
    Private Sub frmEDU_PhanBoQuyHocBong_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FillComboHocky(cmbHoc_ky)
            FillComboNamhoc(cmbNam_hoc)
            clbLop.DataSource = New Lop_Bussines(gobjUser.dsID_lop, -1, -1, -1).Danh_sach_lop_dang_hoc
            clbLop.DisplayMember = "Ten_lop"
            clbLop.ValueMember = "ID_lop"
            Loader = True
            cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        ' A fund list needs both a term and a year, so the handler stops until both are set.
        If Not Loader OrElse cmbHoc_ky.SelectedValue Is Nothing OrElse cmbNam_hoc.Text = "" Then Exit Sub
        FillCombo(cmbID_hb, New QuyHocBong_Bussines(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text).DanhSachQuyHocBong(), "ID_hb", "Ten_quy")
        ' Called directly so the allocation grid follows the new fund list even when filling the
        ' combo raises no selection event.
        cmbID_hb_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbID_hb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_hb.SelectedIndexChanged
        If Not Loader Then Exit Sub
        ' With no fund selected, 0 is passed as the fund. The column defaults make rows added in
        ' the grid start with 0 money and 0 awards rather than null.
        mdtPhanBo = New QuyHocBongPhanBo_Bussines(If(cmbID_hb.SelectedValue, 0), "").DanhSach_QuyHocBongPhanBo()
        mdtPhanBo.Columns("So_tien").DefaultValue = 0
        mdtPhanBo.Columns("So_xuat").DefaultValue = 0
        grdPhanBo.DataSource = mdtPhanBo
        ' Re-ticks the class list for whichever row is current in the newly bound grid.
        grdPhanBo_CurrentCellChanged(Nothing, Nothing)
    End Sub

    ''' <summary>Ticks the classes of the focused allocation.</summary>
    Private Sub grdPhanBo_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPhanBo.CurrentCellChanged
        If Not Loader Then Exit Sub
        ' An empty list unticks every class. This happens when no row is current or when the row
        ' is new and has no ID yet.
        Dim dsLop As String() = {}
        Dim r As DataRowView = TryCast(grdPhanBo.CurrentRow?.DataBoundItem, DataRowView)
        If r IsNot Nothing AndAlso Not IsDBNull(r("ID_phan_bo")) Then
            ' The classes come back as one comma-separated string. For example, "3,7" becomes
            ' {"3","7"}.
            dsLop = New QuyHocBongPhanBo_Bussines(0, "").Lop_Phan_Bo(r("ID_phan_bo")).Split(","c)
        End If
        For i As Integer = 0 To clbLop.Items.Count - 1
            ' A class is ticked only when its ID_lop text exactly matches one of the split parts.
            clbLop.SetItemChecked(i, dsLop.Contains(CType(clbLop.Items(i), DataRowView)("ID_lop").ToString))
        Next
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If cmbID_hb.SelectedValue Is Nothing Then
                Thongbao("Bạn hãy chọn quỹ học bổng.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Commits any cell still being edited so that its row shows as Modified or Added in
            ' the loop below.
            grdPhanBo.EndEdit()
            Dim bus As New QuyHocBongPhanBo_Bussines(cmbID_hb.SelectedValue, "")
            ' The focused row is captured before the loop so its classes can be saved after a new
            ' ID is written into it.
            Dim rCurrent As DataRowView = TryCast(grdPhanBo.CurrentRow?.DataBoundItem, DataRowView)
            For Each r As DataRow In mdtPhanBo.Rows
                If r.RowState = DataRowState.Deleted Then
                    ' A deleted row only allows its original values to be read, so the ID comes
                    ' from the Original version.
                    bus.Xoa_ESSQuyHocBongPhanBo(r("ID_phan_bo", DataRowVersion.Original))
                ElseIf r.RowState = DataRowState.Added OrElse r.RowState = DataRowState.Modified Then
                    ' Val reads the leading number of the text. Empty gives 0 and "12abc" gives
                    ' 12. CInt then rounds the award count.
                    Dim obj As New ESSQuyHocBongPhanBo With {.Ten_phan_bo = r("Ten_phan_bo").ToString, .So_tien = Val(r("So_tien").ToString), .So_xuat = CInt(Val(r("So_xuat").ToString))}
                    If r.RowState = DataRowState.Added Then
                        ' The new ID is written back into the row. This lets the class save below
                        ' use it when the focused row was just added.
                        r("ID_phan_bo") = bus.ThemMoi_ESSQuyHocBongPhanBo(obj)
                    Else
                        obj.ID_phan_bo = r("ID_phan_bo")
                        bus.CapNhat_ESSQuyHocBongPhanBo(obj)
                    End If
                End If
            Next
            ' Only the focused allocation's ticked classes are saved, for example "3,7". Ticks
            ' made while other rows were focused are lost when the focus moves.
            If rCurrent IsNot Nothing AndAlso rCurrent.Row.RowState <> DataRowState.Deleted Then
                Dim dsLop As String = String.Join(",", clbLop.CheckedItems.Cast(Of DataRowView).Select(Function(l) l("ID_lop").ToString))
                bus.CapNhat_Lop_Phan_Bo(rCurrent("ID_phan_bo"), dsLop)
            End If
            ' Reloading replaces the table, so the saved rows lose their Added and Modified states
            ' and are not sent again on the next save.
            cmbID_hb_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
