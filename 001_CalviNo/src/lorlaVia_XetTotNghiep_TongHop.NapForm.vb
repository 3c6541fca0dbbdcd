Imports ESS.Bussines

Partial Public Class lorlaVia_XetTotNghiep_TongHop

    Private Sub lorlaVia_XetTotNghiep_TongHop_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Add_Namhoc(cmbNam_hoc)
        ' The handler below exits while flag is False, so flag must be set first for this direct
        ' call to fill the grid for the year just added to cmbNam_hoc.
        flag = True
        cmbNam_hoc_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>The graduates of the chosen year and round (no round: every round).</summary>
    Private Sub cmbNam_hoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbLan_thu.SelectedIndexChanged
        If Not flag Then Exit Sub
        Try
            ' Val turns the round text into a number: "2" gives 2, and an empty or non-numeric
            ' round gives 0. So 0 is passed when no round is chosen.
            mdtDanhSachSinhVien_TN = New DanhSachTotNghiep_Bussines().DanhSachSinhVien_TotNghiep(0, cmbNam_hoc.Text, CInt(Val(cmbLan_thu.Text)))
            grcTotNghiep.DataSource = mdtDanhSachSinhVien_TN.DefaultView
        Catch ex As Exception
            ' On failure only the message is shown, and the grid keeps whatever data source it had
            ' before.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
