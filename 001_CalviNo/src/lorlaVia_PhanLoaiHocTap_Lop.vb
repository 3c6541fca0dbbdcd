''' <summary>Shows a classification table of the yearly marks (per class), under the tree's title (lbl).</summary>
Public Class lorlaVia_PhanLoaiHocTap_Lop
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 10, FontStyle.Bold)}
    Friend WithEvents lblNam_hoc As New Label With {.Dock = DockStyle.Top, .Height = 20, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents grdPhanLoai As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Phân loại kết quả học tập theo lớp"
        ClientSize = New Size(800, 450)
        ' Docking is resolved from the last added control backwards, so lbl sits at the very top,
        ' lblNam_hoc under it, and the grid fills the rest; reordering this array changes the
        ' stacking.
        Controls.AddRange({grdPhanLoai, lblNam_hoc, lbl})
    End Sub

    ''' <summary>
    ''' Binds the caller's DataTable to the grid and puts Tieu_de in the second label before showing
    ''' modally; the subclass uses this unchanged.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal dtPhanLoai As DataTable, ByVal Tieu_de As String)
        lblNam_hoc.Text = Tieu_de
        grdPhanLoai.DataSource = dtPhanLoai
        MyBase.ShowDialog()
    End Sub
End Class

''' <summary>The same table per subject.</summary>
Public Class lorlaVia_PhanLoaiHocTap_TheoHocPhan
    Inherits lorlaVia_PhanLoaiHocTap_Lop

    Public Sub New()
        ' Only the caption differs; layout and the ShowDialog overload come from the base class.
        Text = "Phân loại kết quả học tập theo học phần"
    End Sub
End Class
