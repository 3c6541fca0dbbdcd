Imports ESS.Bussines

''' <summary>
''' Adds a make-up round of a subject for the students whose exam in round Dot_thi was deferred
''' (Hoan_thi). Tag is 1 when the round was added, 0 otherwise.
''' </summary>
Public Class frmEDU_ToChucThi_ThiBu
    Inherits System.Windows.Forms.Form

#Region "Khai bao"
    ''' <summary>
    ''' These fields hold the ShowDialog arguments until Save passes them to the business call.
    ''' Before ShowDialog they are 0 and "".
    ''' </summary>
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mKy_dang_ky As Integer = 0
    Private mID_mon As Integer = 0
    Private mDot_thi As Integer = 0

    Friend WithEvents lblMon As New Label With {.Location = New Point(12, 12), .Size = New Size(380, 40)}
    Friend WithEvents txtDot_thi As New TextBox With {.Location = New Point(120, 60), .Width = 60}
    Friend WithEvents dtpNgay_thi As New DateTimePicker With {.Location = New Point(120, 90), .Width = 150, .Format = DateTimePickerFormat.Short}
    Friend WithEvents txtGio_thi As New TextBox With {.Location = New Point(120, 120), .Width = 80}
    Friend WithEvents cmdSave As New DevExpress.XtraEditors.SimpleButton With {.Text = "Ghi", .Location = New Point(190, 160), .Size = New Size(90, 28)}
    Friend WithEvents cmdClose As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Location = New Point(290, 160), .Size = New Size(90, 28)}
#End Region

    Public Sub New()
        Text = "THÊM MÔN THI BÙ (HOÃN THI)"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(400, 200)
        Controls.AddRange(New Control() {lblMon, New Label With {.Text = "Đợt thi bù:", .Location = New Point(12, 63)}, txtDot_thi,
                                         New Label With {.Text = "Ngày thi:", .Location = New Point(12, 93)}, dtpNgay_thi,
                                         New Label With {.Text = "Giờ thi:", .Location = New Point(12, 123)}, txtGio_thi, cmdSave, cmdClose})
        ' Tag starts at 0, so closing from the title bar also reports that no round was added.
        Tag = 0
    End Sub

    ''' <summary>
    ''' This overload stores the context, fills the caption and shows the form modally. It returns
    ''' nothing, so callers read Tag afterwards.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_dang_ky As Integer, ByVal ID_mon As Integer, ByVal Ten_mon As String, ByVal Dot_thi As Integer)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mKy_dang_ky = Ky_dang_ky
        mID_mon = ID_mon
        mDot_thi = Dot_thi
        lblMon.Text = "Môn: " & Ten_mon & " - Đợt thi " & Dot_thi & " (học kỳ " & Hoc_ky & " năm học " & Nam_hoc & ")"
        ' The proposed make-up round is the next one: round 2 proposes 3. The user may change it.
        txtDot_thi.Text = (Dot_thi + 1).ToString
        MyBase.ShowDialog()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' IsNumeric also accepts decimals, which CInt below rounds, so "3.7" becomes round 4.
            If Not IsNumeric(txtDot_thi.Text.Trim) Then
                Thongbao("Hãy nhập đợt thi bù là số nguyên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim cls As New TochucThi_Bussines
            ' Both the source round mDot_thi and the new round are sent. Only the date part of the
            ' picker goes with them, and the hour is free text. A result of 0 means no deferred
            ' student, and the form stays open with Tag at 0.
            If cls.ThemMoi_ToChucThi_ThiBu(mHoc_ky, mNam_hoc, mKy_dang_ky, mID_mon, mDot_thi, CInt(txtDot_thi.Text.Trim), dtpNgay_thi.Value.Date, txtGio_thi.Text.Trim) = 0 Then
                Thongbao("Môn thi này không có sinh viên đăng ký hoãn thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Thongbao("Đã thêm môn thi bù cho các sinh viên hoãn thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Tag becomes 1 only after the add succeeds. An exception is shown, and the form stays
            ' open with Tag at 0.
            Tag = 1
            Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Cancelling resets Tag to 0 before closing.
        Tag = 0
        Close()
    End Sub
End Class
