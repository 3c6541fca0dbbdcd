Partial Public Class frmEDU_DanhSachHocPhanMienChungChi
    Friend WithEvents cmdLock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdUnLock As DevExpress.XtraEditors.SimpleButton

    ''' <summary>The designer's layout, with the lock and unlock buttons left of Lưu.</summary>
    Public Sub New()
        InitializeComponent()
        ' Reads cmdSave's bounds, so it must follow InitializeComponent. Gaps are 8 pixels: Save
        ' at Left 500 and Width 75 puts Khóa at 334 and Mở khóa at 417.
        cmdLock = New DevExpress.XtraEditors.SimpleButton With {.Name = "cmdLock", .Text = "Khóa", .Size = cmdSave.Size, .Anchor = cmdSave.Anchor,
                                                                  .Location = New Point(cmdSave.Left - 2 * (cmdSave.Width + 8), cmdSave.Top)}
        cmdUnLock = New DevExpress.XtraEditors.SimpleButton With {.Name = "cmdUnLock", .Text = "Mở khóa", .Size = cmdSave.Size, .Anchor = cmdSave.Anchor,
                                                                    .Location = New Point(cmdSave.Left - cmdSave.Width - 8, cmdSave.Top)}
        ' Both join cmdSave's own container and share its Anchor, so they stay aligned with it
        ' when the form resizes.
        cmdSave.Parent.Controls.AddRange(New Control() {cmdLock, cmdUnLock})
    End Sub
End Class
