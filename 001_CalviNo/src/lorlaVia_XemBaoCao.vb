''' <summary>Xem trước một danh sách in: tiêu đề báo cáo và các dòng dữ liệu.</summary>
Partial Public Class lorlaVia_XemBaoCao
    Inherits System.Windows.Forms.Form

    Friend lblTieu_de As New Label With {.Dock = DockStyle.Top, .Height = 48, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 12, FontStyle.Bold)}
    Friend grdBaoCao As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Width = 1000 : Height = 650 : StartPosition = FormStartPosition.CenterScreen
        Controls.Add(grdBaoCao) : Controls.Add(lblTieu_de)
    End Sub

    ''' <summary>Bao_cao là tên báo cáo; dòng đầu của dt mang các tiêu đề (Tieu_de_ten_bo, Tieu_de_Ten_truong, Tieu_de).</summary>
    Public Overloads Sub ShowDialog(ByVal Bao_cao As String, ByVal dt As DataTable, ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String)
        Text = Bao_cao
        If dt.Rows.Count > 0 Then
            lblTieu_de.Text = String.Join(vbCrLf, {"Tieu_de_ten_bo", "Tieu_de_Ten_truong", "Tieu_de"}.Where(Function(c) dt.Columns.Contains(c)).Select(Function(c) dt.Rows(0)(c).ToString))
        End If
        grdBaoCao.DataSource = dt
        MyBase.ShowDialog()
    End Sub
End Class
