' Scholarship-review form handlers: loading prepares the grid, combos and button permissions,
' painting draws a gradient background, and two buttons run Xet_HB. The bulk button walks every
' entry in cmbID_phan_bo, selecting each before calling Xet_HB with shared rowef and countT, then
' reports them. The single button runs Xet_HB once for the current selection.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports ESS.Bussines
Imports ESS.Objects

Partial Public Class frmEDU_XetHocBong
    Inherits System.Windows.Forms.Form

    Private Sub lorlaVia_XetHocBong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetUpDataGridView(grdView)
        Call Fill_Combo()
        Call SetQuyenTruyCap(Nothing, Nothing, cmdProcess, cmdXoa)
        Call SetQuyenTruyCap(Nothing, Nothing, cmdXetHB, cmdXoa)
        Call SetQuyenTruyCap(Nothing, cmdLoaiHB, Nothing, Nothing)
        Call SetQuyenTruyCap(Nothing, cmdPhanLoaiHB, Nothing, Nothing)
        Call SetQuyenTruyCap(Nothing, cmdPhanBoHB, Nothing, Nothing)
        Call SetQuyenTruyCap(Nothing, cmdQuyHB, Nothing, Nothing)
        ' Loader is set only after combos are filled and permissions applied, so it marks that
        ' setup has finished.
        Loader = True
    End Sub

    Private Sub lorlaVia_XetHocBong_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Angle 90 runs the gradient top to bottom, from gBgColor1 to gBgColor2, over the form's
        ' full size.
        Using br As Brush = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    Private Sub lorlaVia_XetHocBong_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            Call HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub cmdXetHB_ThuCong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXetHB.Click
        Try
            Dim rowef As String = ""
            Dim countT As Integer = 0
            ' Setting SelectedIndex before each call makes Xet_HB work on that entry; with 3 items
            ' it processes indexes 2, 1, 0.
            For i As Integer = cmbID_phan_bo.Items.Count - 1 To 0 Step -1
                cmbID_phan_bo.SelectedIndex = i
                Call Xet_HB(sender, e, rowef, countT)
            Next
            Thongbao("Bạn vừa xét học bổng thành công cho " & countT & " đối tượng phân bổ. Các đối tượng: " & rowef & " chưa có quỹ phân bổ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcess.Click
        Dim rowef As String = ""
        Dim countT As Integer = 0
        ' rowef and countT stay local here and are never shown.
        Call Xet_HB(sender, e, rowef, countT)
    End Sub

End Class
