''' <summary>
''' The re-mark button cmdPhucKhao_Click was written for, and the exam it works on: the focused
''' row's exam, copied into mID_thi, mID_mon, mTen_mon, mID_khoa and clsTCThi.
''' </summary>
Partial Class frmEDU_ToChucThi_DanhSach_TrungLich
    Friend WithEvents cmdPhucKhao As DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        InitializeComponent()
        cmdPhucKhao = New DevExpress.XtraEditors.SimpleButton With {.Text = "Phúc khảo", .Location = New Point(507, 530), .Size = New Size(117, 30),
                                                                    .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Controls.Add(cmdPhucKhao)
    End Sub

    Private Sub grvDanhSachThi_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvDanhSachThi.FocusedRowChanged
        Dim row As DataRow = grvDanhSachThi.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        mID_thi = row("ID_thi")
        mID_mon = row("ID_mon")
        mTen_mon = row("Ten_mon").ToString
        mID_khoa = If(IsDBNull(row("ID_khoa")), 0, row("ID_khoa"))
        clsTCThi = New ESS.Bussines.TochucThi_Bussines(mID_thi, True)
    End Sub
End Class
