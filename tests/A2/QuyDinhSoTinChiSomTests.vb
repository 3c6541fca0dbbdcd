Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>Early-registration rules through lorlaVia_ThietLapThamSo_DangKyTinChiSom_DanhSach.</summary>
    <Collection("GiaoDien")>
    Public Class QuyDinhSoTinChiSomTests
        Private ReadOnly d As New DuLieuA2
        ''' <summary>
        ''' Not ReadOnly: MoManHinh assigns it each time a test opens the screen.
        ''' </summary>
        Private f As lorlaVia_ThietLapThamSo_DangKyTinChiSom_DanhSach

        Public Sub New()
            ' Rules are found by year, so the year's rows are deleted before each test.
            Connect.ExecuteSql("DELETE FROM PLAN_QuyDinhSoTinChiSom WHERE Nam_hoc=?", d.Nam_hoc)
        End Sub

        Private Sub Them(ByVal Hoc_ky As Integer)
            ' Adds a rule for d's programme and faculty with cohort 61 in the given term of the
            ' year, with fixed dates one week apart.
            Connect.ExecuteSql("INSERT INTO PLAN_QuyDinhSoTinChiSom (ID_he, ID_khoa, Khoa_hoc, Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay) VALUES (?,?,61,?,?,'2024-01-02','2024-01-09')",
                               d.ID_he, d.ID_khoa, Hoc_ky, d.Nam_hoc)
        End Sub

        ''' <summary>
        ''' Returns the grid's DataView right after the year, programme and cohort are chosen; later
        ''' filter changes act on this same view, which is why callers can take it before choosing a
        ''' term.
        ''' </summary>
        Private Function MoManHinh() As DataView
            f = DuLieuA2.MoManHinh(Of lorlaVia_ThietLapThamSo_DangKyTinChiSom_DanhSach)()
            f.cmbNam_hoc.SelectedValue = Today.Year - 9
            f.cmbID_he.SelectedValue = d.ID_he
            f.cmbKhoa_hoc.SelectedValue = 61
            Return CType(f.dgvDanhSach.DataSource, DataView)
        End Function

        <Fact>
        Public Sub LietKe_LocTheoHocKy()
            Them(1) : Them(2)
            Dim dv = MoManHinh()
            f.cmbHoc_ky.SelectedValue = 2
            Assert.Equal(1, dv.Count)
            ' Rule names join the programme name, the cohort and the faculty name with " - ".
            Assert.Equal("Hệ " & d.Ma & " - Khoá 61 - Khoa " & d.Ma, dv(0)("Ten").ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub Them_Trung_Sua()
            Dim dv = MoManHinh()
            Dim lan As Integer = 0
            ' Shared by both adds: every opening raises lan; a pass after the first closes the
            ' dialog only when the last message starts with "Thết lập", otherwise it fills in term
            ' 3 and saves again and returns True.
            Dim GhiQuyDinh = Function(dlg As lorlaVia_ThietLapThamSo_DangKyTinChiSom)
                                 lan += 1
                                 If lan > 1 AndAlso mdlMsg.ThongbaoCuoi.StartsWith("Thết lập") Then dlg.cmdClose.PerformClick() : Return False
                                 dlg.cmbID_he.SelectedValue = d.ID_he : dlg.cmbID_khoa.SelectedValue = d.ID_khoa : dlg.cmbKhoa_hoc.SelectedValue = 61
                                 dlg.cmbHoc_ky.SelectedValue = 3 : dlg.cmbNam_hoc.SelectedValue = Today.Year - 9
                                 dlg.dtpTu_ngay1.Value = #3/1/2024# : dlg.dtpDen_ngay1.Value = #3/15/2024#
                                 dlg.cmdSave.PerformClick()
                                 Return True
                             End Function
            DuLieuA2.TraLoi(Of lorlaVia_ThietLapThamSo_DangKyTinChiSom)(Sub() f.cmdAdd.PerformClick(), GhiQuyDinh)
            ' The add stored the end date entered in the dialog.
            Assert.Equal(#3/15/2024#, CDate(Connect.Scalar("SELECT Den_ngay FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=? AND Hoc_ky=3 AND Nam_hoc=?", d.ID_he, d.Nam_hoc)))
            ' The same rule again is refused and the dialog comes back until closed.
            lan = 0 : mdlMsg.ThongbaoCuoi = ""
            DuLieuA2.TraLoi(Of lorlaVia_ThietLapThamSo_DangKyTinChiSom)(Sub() f.cmdAdd.PerformClick(), GhiQuyDinh)
            Assert.Equal(2, lan)
            ' The refused duplicate left a single rule for the programme and year.
            Assert.Equal(1, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=? AND Nam_hoc=?", d.ID_he, d.Nam_hoc)))
            ' Edit: only the dates change.
            f.cmbHoc_ky.SelectedValue = 3
            ' Edit acts on the current cell's row; with the list filtered to term 3, row 0 is the
            ' rule just added.
            f.dgvDanhSach.CurrentCell = f.dgvDanhSach.Rows(0).Cells("Ten")
            DuLieuA2.TraLoi(Of lorlaVia_ThietLapThamSo_DangKyTinChiSom)(Sub() f.cmdEdit.PerformClick(),
                Function(dlg)
                    ' The term cannot be changed when editing.
                    Assert.False(dlg.cmbHoc_ky.Enabled)
                    dlg.dtpDen_ngay1.Value = #3/20/2024#
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.Equal(#3/20/2024#, CDate(Connect.Scalar("SELECT Den_ngay FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=? AND Hoc_ky=3 AND Nam_hoc=?", d.ID_he, d.Nam_hoc)))
            f.Close()
        End Sub

        <Fact>
        Public Sub Xoa()
            Them(1)
            Dim dv = MoManHinh()
            f.cmbHoc_ky.SelectedValue = 1
            ' Only the rule added for term 1 is listed, so row 0 is the one deleted.
            f.dgvDanhSach.CurrentCell = f.dgvDanhSach.Rows(0).Cells("Ten")
            f.cmdDelete.PerformClick()
            ' Counted over all years of the programme, so nothing of it may remain.
            Assert.Equal(0, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_QuyDinhSoTinChiSom WHERE ID_he=?", d.ID_he)))
            f.Close()
        End Sub

        <Fact>
        Public Sub PhamViDangKyHocPhan()
            Dim ky As Integer = d.KyDangKy(1, 1)
            Dim lop() As Integer = Nothing
            ' The subject ID is kept to find the scope row the dialog saves; the section IDs in
            ' lop are not used.
            Dim ID_mon_tc As Integer = d.HocPhan(ky, "PV", 1, lop)
            ' The dialog offers the intakes of the classes there are.
            Connect.ExecuteSql("INSERT INTO STU_Lop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (?, ?, ?, 62, ?)", "Lớp 62 " & d.Ma, d.ID_he, d.ID_khoa, d.ID_chuyen_nganh)
            ' Called only for assigning the screen field; the returned view is not needed here.
            MoManHinh()
            DuLieuA2.TraLoi(Of lorlaVia_PhamViDangKyHocPhan)(Sub() f.ToolStripButton1.PerformClick(),
                Function(dlg)
                    dlg.cmbKy_dang_ky.SelectedValue = ky
                    dlg.cmbKhoa_hoc.SelectedValue = 62
                    ' This grid is bound to a DataTable, not a DataView; the first subject row is
                    ' ticked.
                    CType(dlg.grdHocPhan.DataSource, DataTable).Rows(0)("Chon") = True
                    dlg.cmdSave.PerformClick()
                    ' Save and close happen in one pass, so the handler returns False.
                    dlg.cmdClose.PerformClick()
                    Return False
                End Function)
            ' The saved scope of the subject carries cohort 62, the one chosen in the dialog.
            Assert.Equal(62, CInt(Connect.Scalar("SELECT Khoa_hoc FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=?", ID_mon_tc)))
            f.Close()
        End Sub
    End Class
End Namespace
