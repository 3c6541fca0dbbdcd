Imports ESS.Bussines

''' <summary>Fund types (ACC_LoaiQuy): rows are added, renamed or deleted in the grid and saved with Ghi.</summary>
Public Class lorlaVia_LoaiQuyHocBong
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row's RowState in this table decides which business call cmdSave_Click makes for it:
    ''' insert, update or delete.
    ''' </summary>
    Private mdtLoaiQuy As DataTable
    ''' <summary>
    ''' With column generation off, the grid shows only the two columns added in the constructor,
    ''' even if the loaded table has more.
    ''' </summary>
    Friend WithEvents grdLoaiQuy As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False}
    Friend WithEvents cmdSave As New DevExpress.XtraEditors.SimpleButton With {.Text = "Ghi", .Location = New Point(200, 6), .Size = New Size(85, 28)}
    Friend WithEvents cmdClose As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Location = New Point(290, 6), .Size = New Size(85, 28)}

    Public Sub New()
        Text = "LOẠI QUỸ HỌC BỔNG"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(380, 320)
        ' The id column is read-only. A new row gets its id from ThemMoi_LoaiQuy when Ghi is
        ' clicked.
        grdLoaiQuy.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ID_quy", .DataPropertyName = "ID_quy", .HeaderText = "Mã", .ReadOnly = True, .Width = 50})
        grdLoaiQuy.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Loai_quy", .DataPropertyName = "Loai_quy", .HeaderText = "Loại quỹ", .Width = 280})
        Dim pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        pnl.Controls.AddRange(New Control() {cmdSave, cmdClose})
        Controls.Add(grdLoaiQuy)
        Controls.Add(pnl)
    End Sub

    Private Sub lorlaVia_LoaiQuyHocBong_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This is also called after each save. The fresh table carries no pending row states,
            ' so nothing is sent twice.
            mdtLoaiQuy = New DanhMuc_Bussines().DanhMuc_Load("ACC_LoaiQuy", "ID_quy", "Loai_quy")
            grdLoaiQuy.DataSource = mdtLoaiQuy
            SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' EndEdit commits a cell still being edited, so that value and its row state are in
            ' the table before the loop reads them.
            grdLoaiQuy.EndEdit()
            ' Rows marked Deleted are still in the Rows collection until the table accepts its
            ' changes, which is why the Deleted case can be reached here.
            For Each r As DataRow In mdtLoaiQuy.Rows
                Select Case r.RowState
                    Case DataRowState.Added
                        r("ID_quy") = QuyHocBong_Bussines.ThemMoi_LoaiQuy(r("Loai_quy").ToString)
                    Case DataRowState.Modified
                        QuyHocBong_Bussines.CapNhat_LoaiQuy(r("ID_quy"), r("Loai_quy").ToString)
                    Case DataRowState.Deleted
                        ' A deleted row's fields can only be read through the Original version.
                        ' Reading the current version of a deleted row throws.
                        If Not QuyHocBong_Bussines.Xoa_LoaiQuy(r("ID_quy", DataRowVersion.Original)) Then
                            ' A refused delete only shows this message and the loop goes on. The
                            ' reload afterwards brings that row back into the grid.
                            Thongbao("Loại quỹ đã có quỹ học bổng, không xoá được.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        End If
                End Select
            Next
            ' If any business call throws, control goes to the catch and this reload is skipped.
            lorlaVia_LoaiQuyHocBong_Load(Nothing, Nothing)
            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
