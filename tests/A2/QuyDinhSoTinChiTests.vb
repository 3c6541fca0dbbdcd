Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>Registration rules through lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach.</summary>
    <Collection("GiaoDien")>
    Public Class QuyDinhSoTinChiTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy As Integer

        Public Sub New()
            mKy = d.KyDangKy(1, 1)
            ' A class of cohort 62 in d's programme and faculty, so that cohort 62 exists for the
            ' copy and delete tests.
            Connect.ExecuteSql("INSERT INTO STU_Lop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (?, ?, ?, 62, ?)", "Lớp 62 " & d.Ma, d.ID_he, d.ID_khoa, d.ID_chuyen_nganh)
        End Sub

        Private Sub Them(ByVal Khoa_hoc As Integer)
            ' Adds a rule of d's programme and faculty for the given cohort in period mKy, with
            ' today as both first-round dates.
            Connect.ExecuteSql("INSERT INTO PLAN_QuyDinhSoTinChi (ID_he, ID_khoa, Khoa_hoc, Ky_dang_ky, Tu_ngay1, Den_ngay1) VALUES (?,?,?,?,CURDATE(),CURDATE())",
                               d.ID_he, d.ID_khoa, Khoa_hoc, mKy)
        End Sub

        Private Function Dem() As Integer
            ' Counts every rule of d's programme, whatever its cohort or period.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_QuyDinhSoTinChi WHERE ID_he=?", d.ID_he))
        End Function

        <Fact>
        Public Sub LietKe_LocTheoHe()
            Them(61)
            Dim f = DuLieuA2.MoManHinh(Of lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach)()
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            ' Before the programme is chosen the list may hold rules of other programmes too, so
            ' only a lower bound is checked.
            Assert.True(dv.Count >= 1)
            f.EssToolBarTC1.cmbID_he.ComboBox.SelectedValue = d.ID_he
            ' The same view now holds just this programme's rule.
            Assert.Equal(1, dv.Count)
            Assert.Equal("Hệ " & d.Ma & " - Khoá 61 - Khoa " & d.Ma, dv(0)("Ten").ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub Them_SaoChep_Sua()
            Dim f = DuLieuA2.MoManHinh(Of lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach)()
            DuLieuA2.TraLoi(Of lorlaVia_ThietLapThamSo_DangKyTinChi)(Sub() f.cmdAdd.PerformClick(),
                Function(dlg)
                    dlg.cmbID_he.SelectedValue = d.ID_he : dlg.cmbID_khoa.SelectedValue = d.ID_khoa
                    dlg.cmbKhoa_hoc.SelectedValue = 61 : dlg.cmbKy_dang_ky.SelectedValue = mKy
                    dlg.dtpTu_ngay1.Value = #1/5/2024# : dlg.dtpDen_ngay1.Value = #1/20/2024#
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.Equal(1, Dem())
            ' Copy: the focused rule with another cohort; the same cohort is refused until changed.
            f.EssToolBarTC1.cmbID_he.ComboBox.SelectedValue = d.ID_he
            Dim lan As Integer = 0
            DuLieuA2.TraLoi(Of lorlaVia_ThietLapThamSo_DangKyTinChi)(Sub() f.cmdCopy.PerformClick(),
                Function(dlg)
                    lan += 1
                    If lan = 2 Then dlg.cmbKhoa_hoc.SelectedValue = 62
                    dlg.cmdSave.PerformClick()
                    ' First pass: saving the unchanged copy with the same cohort is refused and
                    ' True is returned; second pass: cohort 62 is set and the save goes through,
                    ' so False is returned (lan = 1 gives True, lan = 2 gives False).
                    Return lan < 2
                End Function)
            Assert.Equal("Đã cập nhật thành công !", mdlMsg.ThongbaoCuoi)
            ' The copy keeps the source rule's first-round end date.
            Assert.Equal(#1/20/2024#, CDate(Connect.Scalar("SELECT Den_ngay1 FROM PLAN_QuyDinhSoTinChi WHERE ID_he=? AND Khoa_hoc=62", d.ID_he)))
            ' Edit the first rule's second round.
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            ' The order of the two rows is not fixed, so the handle is chosen by cohort: if row 0
            ' is cohort 62, handle 1 is focused.
            f.grvDanhSach.FocusedRowHandle = If(CInt(dv(0)("Khoa_hoc")) = 61, 0, 1)
            DuLieuA2.TraLoi(Of lorlaVia_ThietLapThamSo_DangKyTinChi)(Sub() f.cmdEdit.PerformClick(),
                Function(dlg)
                    Assert.False(dlg.cmbKhoa_hoc.Enabled)
                    ' The second-round pickers are ticked before their values are set, and
                    ' Den_ngay2 is then read back for cohort 61.
                    dlg.dtpTu_ngay2.Checked = True : dlg.dtpDen_ngay2.Checked = True
                    dlg.dtpTu_ngay2.Value = #2/1/2024# : dlg.dtpDen_ngay2.Value = #2/10/2024#
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.Equal(#2/10/2024#, CDate(Connect.Scalar("SELECT Den_ngay2 FROM PLAN_QuyDinhSoTinChi WHERE ID_he=? AND Khoa_hoc=61", d.ID_he)))
            f.Close()
        End Sub

        <Fact>
        Public Sub XoaCacDongDanhDau()
            Them(61)
            Them(62)
            Dim f = DuLieuA2.MoManHinh(Of lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach)()
            f.EssToolBarTC1.cmbID_he.ComboBox.SelectedValue = d.ID_he
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            For i As Integer = 0 To dv.Count - 1
                ' Only the cohort-62 rule is ticked, so the delete must leave the cohort-61 rule
                ' alone.
                If CInt(dv(i)("Khoa_hoc")) = 62 Then dv(i)("Chon") = True
            Next
            f.cmdDelete.PerformClick()
            Assert.Equal(1, Dem())
            Assert.Equal(61, CInt(Connect.Scalar("SELECT Khoa_hoc FROM PLAN_QuyDinhSoTinChi WHERE ID_he=?", d.ID_he)))
            f.Close()
        End Sub

        <Fact>
        Public Sub MoDotDangKy()
            ' A second period, so that opening it can be seen to close mKy.
            Dim ky2 As Integer = d.KyDangKy(2, 1)
            Dim f = DuLieuA2.MoManHinh(Of lorlaVia_ThietLapThamSo_DangKyTinChi_DanhSach)()
            ' With no period chosen in the toolbar, the click only shows this message.
            f.cmdDangKy.PerformClick()
            Assert.Equal("Hãy chọn kỳ cho phép sinh viên đăng ký tín chỉ !", mdlMsg.ThongbaoCuoi)
            f.EssToolBarTC1.cmbKy_dang_ky.ComboBox.SelectedValue = ky2
            f.cmdDangKy.PerformClick()
            Assert.True(CBool(Connect.Scalar("SELECT Chon_dang_ky FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=?", ky2)))
            ' Opening ky2 clears the flag of mKy, so one period at a time is open.
            Assert.False(CBool(Connect.Scalar("SELECT Chon_dang_ky FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=?", mKy)))
            f.Close()
        End Sub
    End Class
End Namespace
