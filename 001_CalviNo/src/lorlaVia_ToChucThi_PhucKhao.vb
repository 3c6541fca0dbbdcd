Imports ESS.Bussines

''' <summary>
''' Re-mark requests of one exam: the ticked students are added to its list, the marks before
''' (Diem1) and after (Diem2) re-marking are entered and saved. Tag is 1 after a save.
''' </summary>
Public Class lorlaVia_ToChucThi_PhucKhao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller's table is bound directly, so grid edits are written into its rows, and values
    ''' committed before Thoát stay in the caller's table.
    ''' </summary>
    Private ReadOnly mdtPhucKhao As DataTable
    Private ReadOnly clsTCThi As TochucThi_Bussines

    Friend WithEvents grdPhucKhao As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False}
    Friend WithEvents cmdSave As New DevExpress.XtraEditors.SimpleButton With {.Text = "Ghi", .Size = New Size(90, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmdClose As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Size = New Size(90, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}

    Public Sub New(ByVal dt As DataTable, ByVal clsTCThi As TochucThi_Bussines)
        mdtPhucKhao = dt
        Me.clsTCThi = clsTCThi
        Text = "DANH SÁCH SINH VIÊN PHÚC KHẢO"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(820, 460)
        Dim pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        cmdSave.Location = New Point(620, 6)
        cmdClose.Location = New Point(720, 6)
        pnl.Controls.AddRange(New Control() {cmdSave, cmdClose})
        ' Each pair holds the column name and its header; the name also binds the column, so dt
        ' needs a column of the same name.
        For Each c As String() In {({"So_bao_danh", "SBD"}), ({"Ma_sv", "Mã SV"}), ({"Ho_ten", "Họ tên"}), ({"Ten_lop", "Lớp"}),
                                   ({"Ten_mon", "Môn"}), ({"Diem1", "Điểm trước PK"}), ({"Diem2", "Điểm sau PK"}), ({"Ghi_chu", "Ghi chú"})}
            ' Only Diem1, Diem2 and Ghi_chu can be edited; every other column is read-only.
            grdPhucKhao.Columns.Add(New DataGridViewTextBoxColumn With {.Name = c(0), .DataPropertyName = c(0), .HeaderText = c(1),
                                                                      .ReadOnly = Not {"Diem1", "Diem2", "Ghi_chu"}.Contains(c(0))})
        Next
        Controls.Add(grdPhucKhao)
        Controls.Add(pnl)
        ' Tag stays 0 unless a save succeeds.
        Tag = 0
    End Sub

    Private Sub lorlaVia_ToChucThi_PhucKhao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The rows are bound on Load through the table's DefaultView.
        grdPhucKhao.DataSource = mdtPhucKhao.DefaultView
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' EndEdit pushes the value of the cell still being edited into the table; without it
            ' the last typed mark would be left out of the save.
            grdPhucKhao.EndEdit()
            clsTCThi.CapNhat_ESSPhucKhao(mdtPhucKhao)
            Thongbao("Cập nhật phúc khảo thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Tag becomes 1 only when CapNhat_ESSPhucKhao returns without an exception. On failure
            ' the message is shown and the form stays open with the edits kept.
            Tag = 1
            Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing without saving leaves Tag at 0.
        Close()
    End Sub
End Class
