Imports ESS.Bussines

Partial Public Class frmEDU_XetTotNghiep_Nganh2

    Private Sub frmEDU_XetTotNghiep_Nganh2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The business object is created here, before any tree node can be chosen, because
            ' trvLop1_Select and the numbering, locking and transcript handlers all use this one
            ' instance.
            clsDSXetTN = New DanhSachTotNghiep_Bussines
            trvLop1.HienThi_ESSTreeView()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>The graduates of the chosen second-major programme.</summary>
    Private Sub trvLop1_Select() Handles trvLop1.TreeNodeSelected_
        Try
            ' A node with no programme id (zero or below) leaves both the grid and mID_dt as they
            ' were.
            If trvLop1.ID_dt <= 0 Then Exit Sub
            ' mID_dt is kept for the transcript handler, which passes it to Diem_Bussines. The
            ' round buttons call this method again to reload the grid.
            mID_dt = trvLop1.ID_dt
            mdtDanhSachSinhVien_TN = clsDSXetTN.DanhSachSinhVien_TotNghiep(trvLop1.ID_dt)
            grcTotNghiep.DataSource = mdtDanhSachSinhVien_TN.DefaultView
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
