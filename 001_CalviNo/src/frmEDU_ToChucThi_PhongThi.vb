' A dialog for setting how many students go into each exam room. The caller passes a room table
' and the total student count to ShowDialog, and the user edits each room's So_sv in the grid.
' Each edit sets the last row to whatever part of the total the other rows leave over. Save closes
' with Tag = 1 and exposes the grid's table through PhongThi, but only once the rooms hold at
' least the total. Close sets Tag = 0, so callers check Tag after the dialog returns.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Public Class frmEDU_ToChucThi_PhongThi
    Dim mSo_sv_chua_xep As Int32
    Dim mSo_sv_da_xep As Int32
    Dim mSo_sv As Int32 = 0
    Public dtPhongThiChon As DataTable = New DataTable
    Dim ValueCellChange As Int32 = 0
    Dim Loader As Boolean = False
    Public Property PhongThi() As DataTable
        Get
            Return dtPhongThiChon
        End Get
        Set(ByVal value As DataTable)
            dtPhongThiChon = value
        End Set
    End Property

    ''' <summary>
    ''' mSo_sv is stored before the modal loop starts because the cell-edit handler and Save both
    ''' compare against it.
    ''' </summary>
    Public Sub ShowDialog(ByVal dt As DataTable, ByVal So_sv As Int32)
        mSo_sv = So_sv
        grcPhongChon.DataSource = dt.DefaultView
        MyBase.ShowDialog()
    End Sub

    Private Sub grvPhongChon_CellValueChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grvPhongChon.CellValueChanged
        If (e.Column.FieldName = "So_sv") Then
            Dim dtTemp As DataView = grvPhongChon.DataSource
            Dim i As Int32 = 0
            Dim mGia_tri_nhap As Int32 = e.Value
            ' Sums every row except the last, which acts as the remainder row. Example: with a
            ' total of 100 and earlier rows of 40 and 35, the last row becomes 25. If the earlier
            ' rows are 40 and 70, the remainder is -30, which takes the Else branch.
            For index As Int32 = 0 To dtTemp.Count - 2
                i = i + dtTemp(index)("So_sv")
            Next
            Dim mSo_sv_con_lai As Int32 = mSo_sv - i
            If mSo_sv_con_lai >= 0 Then
                dtTemp(dtTemp.Count - 1)("So_sv") = mSo_sv_con_lai
            Else
                ' Earlier rows exceed the total, so the remainder row and the edited cell are
                ' set to 0.
                dtTemp(dtTemp.Count - 1)("So_sv") = 0
                dtTemp(e.RowHandle)("So_sv") = 0
                Thongbao("Số sinh viên nhập không hợp lý. Bạn hãy nhập lại", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            ' The DataView is assigned back to the grid so the recalculated remainder is shown.
            grcPhongChon.DataSource = dtTemp
        End If

    End Sub

    Private Sub grvPhongChon_RowCellClick(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs)
        If (e.Column.FieldName = "So_sv") Then
            ValueCellChange = e.CellValue
        End If

    End Sub
    Private Sub lorlaVia_ToChucThi_PhanPhongThi_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            HandleCombo_Delkey(Me)
        End If
    End Sub
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' The grid's source is the DataView set in ShowDialog, so .Table reaches the underlying
        ' DataTable and sums all of its rows.
        dtPhongThiChon = grvPhongChon.DataSource.Table
        Dim mSo_sv_sau_khi_nhap As Integer
        For i As Integer = 0 To dtPhongThiChon.Rows.Count - 1
            mSo_sv_sau_khi_nhap += dtPhongThiChon.Rows(i)("So_sv")
        Next
        ' Only a shortfall is rejected. Example: a total of 100 with rooms of 30 and 60 gives 90,
        ' which is less than 100, so the dialog stays open.
        If (mSo_sv_sau_khi_nhap < mSo_sv) Then
            Thongbao("Tổng số sinh viên của các phòng thi nhỏ hơn số sinh viên tổ chức thi là" + mSo_sv.ToString() + " (sv) .Bạn nhập lại số sinh viên / phòng thi!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' Tag = 1 tells the caller that PhongThi now holds the accepted distribution.
        Me.Tag = 1
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Tag = 0
        Me.Close()
    End Sub
    Private Sub grvPhongChon_KeyDown(sender As Object, e As KeyEventArgs) Handles grvPhongChon.KeyDown
        If e.KeyCode = Keys.Enter Then
            grvPhongChon.MoveNext()
        End If
    End Sub
    Private Sub grcPhongChon_EditorKeyDown(sender As Object, e As KeyEventArgs) Handles grcPhongChon.EditorKeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter inside an editor moves down one row and reopens the editor, so counts
            ' can be typed row after row.
            grvPhongChon.FocusedRowHandle = grvPhongChon.FocusedRowHandle + 1
            grvPhongChon.ShowEditor()
        End If
    End Sub


End Class
