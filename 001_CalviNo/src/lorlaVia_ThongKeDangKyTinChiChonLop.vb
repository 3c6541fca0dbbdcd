''' <summary>
''' Chọn lớp tín chỉ đích để chuyển toàn bộ sinh viên của một lớp sang: các lớp khác (chưa huỷ)
''' cùng học phần trong bảng thống kê. Save = True khi đã chọn, lớp đích ở ID_lop_tc_den.
''' </summary>
Public Class lorlaVia_ThongKeDangKyTinChiChonLop
    Inherits Form

    ''' <summary>
    ''' The caller reads Save and ID_lop_tc_den after the form closes; they change only in
    ''' cmdSave_Click, and Save stays False unless a target row was chosen.
    ''' </summary>
    Public Save As Boolean = False
    Public ID_lop_tc_den As Integer = 0
    Friend lblLop_tu As New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 48}
    Friend grdLop As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoGenerateColumns = False}
    Friend WithEvents cmdSave As New Button With {.Text = "Chuyển lớp", .AutoSize = True}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .AutoSize = True}

    Public Sub New(ByVal Ky_dang_ky As Integer, ByVal view As DataView, ByVal ID_mon_tc As Integer, ByVal ID_lop_tc As Integer, ByVal So_sv_dang_ky As Integer, ByVal TKB As String, ByVal ID_giao_vien As Integer)
        Text = "CHỌN LỚP TÍN CHỈ CHUYỂN ĐẾN"
        Size = New Size(720, 420)
        StartPosition = FormStartPosition.CenterParent
        ' The filter is built from the two integers; ID_mon_tc 12 and ID_lop_tc 40 give
        ' "ID_mon_tc=12 AND ID_lop_tc<>40 AND Huy_lop=0". A new view over the whole table ignores
        ' any filter on the caller's view.
        Dim dv As New DataView(view.Table, "ID_mon_tc=" & ID_mon_tc & " AND ID_lop_tc<>" & ID_lop_tc & " AND Huy_lop=0", "Ten_lop", DataViewRowState.CurrentRows)
        ' The source class is looked up in the full table; if no row is found, the label shows its
        ' ID instead of its name.
        Dim tu() As DataRow = view.Table.Select("ID_lop_tc=" & ID_lop_tc)
        lblLop_tu.Text = "Chuyển " & So_sv_dang_ky & " sinh viên từ lớp " & If(tu.Length > 0, tu(0)("Ten_lop").ToString & " - " & tu(0)("Ten_mon").ToString, ID_lop_tc.ToString) &
                         vbCrLf & "Thời khoá biểu: " & TKB
        For Each c As String() In New String()() {New String() {"Ten_lop", "Lớp HP", "150"}, New String() {"Ho_ten", "Giảng viên", "180"},
                                                  New String() {"So_sv_dang_ky", "Số SV đăng ký", "100"}, New String() {"So_sv_max", "Số SV Max", "80"}}
            ' Each triple holds the column name, the header and the width as text. Because
            ' AutoGenerateColumns is False only these four columns show, yet ID_lop_tc can still
            ' be read from the bound row.
            grdLop.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = c(0), .Name = c(0), .HeaderText = c(1), .Width = CInt(c(2))})
        Next
        grdLop.DataSource = dv
        Dim pn As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        ' With RightToLeft flow the first control added, cmdClose, ends up rightmost.
        pn.Controls.AddRange(New Control() {cmdClose, cmdSave})
        ' The grid is added first, so it docks last and fills the space left over by the label at
        ' the top and the panel at the bottom.
        Controls.Add(grdLop) : Controls.Add(lblLop_tu) : Controls.Add(pn)
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' CurrentRow is Nothing when no other class of the subject is open.
        If grdLop.CurrentRow Is Nothing Then
            Thongbao("Bạn hãy chọn lớp tín chỉ chuyển đến.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' The grid is bound to a DataView, so each bound row is a DataRowView.
        ID_lop_tc_den = CInt(CType(grdLop.CurrentRow.DataBoundItem, DataRowView)("ID_lop_tc"))
        Save = True
        Close()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Save = False
        Close()
    End Sub
End Class
