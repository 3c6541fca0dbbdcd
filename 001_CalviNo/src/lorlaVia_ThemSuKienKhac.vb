' A dialog that collects a weekday, a start and end period and free text, checks them, and hands
' them to the scheduling object passed in. The call used depends on the rptType given to the
' constructor. After that call, SuKienNgoaiKhoa_Save persists the data and Changed is raised so
' the opener knows to refresh.
Imports ESS.Bussines
Imports CalviNo.mdlCommon

Public Class lorlaVia_ThemSuKienKhac
    Dim _plan As Scheduling_Bussines
    Dim _idx As Integer
    ''' <summary>
    ''' Set to True only after both the event call and the save succeed, so a caller can read it
    ''' once the dialog closes.
    ''' </summary>
    Public Changed As Boolean = False
    Dim _rptType As Integer
    Dim _thu As Integer
    Dim _tu_tiet As Integer
    Dim _den_tiet As Integer
    ''' <summary>
    ''' Only stores the values. The combo boxes are filled in on Load, so thu, tu_tiet and den_tiet
    ''' must be valid item indexes there.
    ''' </summary>
    Public Sub New(ByRef plan As Scheduling_Bussines, _
                   ByVal idx As Integer, ByVal rptType As Integer, ByVal thu As Integer, ByVal tu_tiet As Integer, ByVal den_tiet As Integer)
        InitializeComponent()
        _plan = plan
        _idx = idx
        _rptType = rptType
        _thu = thu
        _tu_tiet = tu_tiet
        _den_tiet = den_tiet
    End Sub
    Private Sub lorlaVia_ThemSuKienKhac_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbThu.SelectedIndex = _thu
        cmbTu_tiet.SelectedIndex = _tu_tiet
        cmbDen_tiet.SelectedIndex = _den_tiet
    End Sub

    Private Sub lorlaVia_ThemSuKienKhac_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The gradient runs at 90 degrees from gBgColor1 to gBgColor2 across the whole form size.
        Using myBrush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(myBrush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If cmbThu.SelectedIndex < 0 Then
                Thongbao("Bạn phải chọn thứ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                cmbThu.Focus()
                Exit Sub
            End If

            If cmbTu_tiet.SelectedIndex < 0 Or cmbDen_tiet.SelectedIndex < 0 Then
                Thongbao("Bạn phải chọn từ tiết đến tiết", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                cmbDen_tiet.Focus()
                Exit Sub
            Else
                ' Equal indexes pass this check and give a one-period event.
                If cmbTu_tiet.SelectedIndex > cmbDen_tiet.SelectedIndex Then
                    Thongbao("Bạn phải chọn đến tiết lớn hơn từ tiết", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    cmbDen_tiet.Focus()
                    Exit Sub
                End If
            End If
            ' The period count is den - tu + 1; choosing indexes 2 to 4 gives start 2, count 3.
            ' With an rptType other than 0, 1 or 2, no event call is made, yet the save still
            ' runs.
            If _rptType = 0 Then
                _plan.dat_sk_nk_lop(_idx, cmbThu.SelectedIndex, cmbTu_tiet.SelectedIndex, cmbDen_tiet.SelectedIndex - cmbTu_tiet.SelectedIndex + 1, txtNoi_dung.Text)
            ElseIf _rptType = 1 Then
                _plan.dat_sk_nk_gv(_idx, cmbThu.SelectedIndex, cmbTu_tiet.SelectedIndex, cmbDen_tiet.SelectedIndex - cmbTu_tiet.SelectedIndex + 1, txtNoi_dung.Text)
            ElseIf _rptType = 2 Then
                _plan.dat_sk_nk_phong(_idx, cmbThu.SelectedIndex, cmbTu_tiet.SelectedIndex, cmbDen_tiet.SelectedIndex - cmbTu_tiet.SelectedIndex + 1, txtNoi_dung.Text)
            End If

            _plan.SuKienNgoaiKhoa_Save()
            Changed = True
            Thongbao("Đã lưu thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Close()

        Catch ex As Exception
            ' Any failure in the checks, event call or save is shown here. The form stays open and
            ' Changed stays False.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
End Class
