Imports CalviNo
Imports ESSConnect

Namespace A1
    ''' <summary>The term plan screen as the start opens it.</summary>
    <Collection("GiaoDien")>
    Public Class KeHoachHocPhanTests
        Private ReadOnly d As New DuLieuA1

        <Fact>
        Public Sub MoKy_LocTheoPhamVi()
            ' Course tc is built through the helper for ID_mon with code "K" and one section; the
            ' default opening must list it and nothing else.
            Dim tc As Integer = d.HocPhan(d.ID_mon, "K", 1)
            ' A second course for ID_mon2 is written straight to PLAN_MonTinChi_TC in the same
            ' term, and the next line gives it a scope row with only ID_he and Khoa_hoc. It must
            ' stay hidden in the first view and be the only row once optTruong is checked.
            Dim truong As Integer = Connect.Insert("INSERT INTO PLAN_MonTinChi_TC (Ky_dang_ky, ID_mon, Ky_hieu_lop_tc) VALUES (?, ?, 'T')", d.Ky, d.ID_mon2)
            Connect.ExecuteSql("INSERT INTO PLAN_PhamViDangKy_TC (ID_mon_tc, ID_he, Khoa_hoc) VALUES (?, ?, ?)", truong, d.ID_he, DuLieuA1.Khoa_hoc)
            Dim f = d.MoKeHoach()
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            ' Assert.Equal on arrays compares length, order and values, so an extra row in the
            ' grid, such as truong, fails here just as a missing tc does.
            Assert.Equal({tc}, dv.Cast(Of DataRowView).Select(Function(r) CInt(r("ID_mon_tc"))).ToArray)
            ' Print lists the courses shown, not the whole term.
            Dim in_ra As Integer() = Nothing
            ' The callback reads the ids straight from the report grid's DataTable and closes the
            ' dialog itself; in_ra stays Nothing if it never runs, and the next assertion treats
            ' that as a failure.
            A2.DuLieuA2.TraLoi(Of lorlaVia_XemBaoCao)(Sub() f.cmdPrint_LopTC.PerformClick(),
                Function(dlg)
                    in_ra = CType(dlg.grdBaoCao.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID_mon_tc"))).ToArray
                    dlg.Close()
                    Return False
                End Function)
            ' If no report was read, the failure message is mdlMsg.ThongbaoCuoi; otherwise it is
            ' the printed ids, so a wrong print shows what it listed.
            Assert.True(in_ra IsNot Nothing AndAlso {tc}.SequenceEqual(in_ra), If(in_ra Is Nothing, mdlMsg.ThongbaoCuoi, String.Join(",", in_ra)))
            f.optTruong.Checked = True
            ' DataSource is read again instead of reusing dv, so the check sees whatever the grid
            ' is bound to after the option change.
            dv = f.grvHocPhanTC.DataSource
            Assert.Equal({truong}, dv.Cast(Of DataRowView).Select(Function(r) CInt(r("ID_mon_tc"))).ToArray)
            f.Close()
        End Sub

        <Fact>
        Public Sub TaoKy_VaTrung()
            Dim f = A2.DuLieuA2.MoManHinh(Of frmEDU_LopHocPhanTinChi_DanhSach)()
            A2.DuLieuA2.TraLoi(Of lorlaVia_TaoHocKyDangKy)(Sub() f.cmdAdd_Ky.PerformClick(),
                Function(dlg)
                    ' SelectedIndex 1 of cmbHoc_ky is what the count below matches as Hoc_ky=2,
                    ' and the year is picked by exact text so a similar entry cannot be chosen
                    ' instead.
                    dlg.cmbDot.Text = "2" : dlg.cmbHoc_ky.SelectedIndex = 1 : dlg.cmbNam_hoc.SelectedIndex = dlg.cmbNam_hoc.FindStringExact(d.Nam_hoc)
                    ' Both pickers are checked before their values are set, so the dates are taken
                    ' into the new term; the count below matches on Tu_ngay.
                    dlg.dtpTu_ngay.Checked = True : dlg.dtpDen_ngay.Checked = True
                    dlg.dtpTu_ngay.Value = d.Tu_ngay : dlg.dtpDen_ngay.Value = d.Den_ngay
                    dlg.cmdAdd.PerformClick()
                    Return False
                End Function)
            ' The count must be exactly 1: zero means nothing was written, and two means a
            ' matching term was written twice.
            Assert.True(1 = DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_HocKyDangKy_TC WHERE Dot=2 AND Hoc_ky=2 AND Nam_hoc=? AND Tu_ngay=?", d.Nam_hoc, d.Tu_ngay), mdlMsg.ThongbaoCuoi)
            f.Close()
        End Sub

        <Fact>
        Public Sub SuaKyDangMo_GiuKyPhu()
            Dim f = d.MoKeHoach()
            ' Starts True, so Assert.False below also fails when the callback never runs and the
            ' checkbox is never read.
            Dim ky_phu As Boolean = True
            A2.DuLieuA2.TraLoi(Of lorlaVia_TaoHocKyDangKy)(Sub() f.cmdAdd_Ky.PerformClick(),
                Function(dlg)
                    ' With the term already open, the same Add button brings up this dialog, and
                    ' its chk_kyphu must come up unchecked.
                    ky_phu = dlg.chk_kyphu.Checked
                    dlg.dtpDen_ngay.Value = d.Den_ngay.AddDays(-10)
                    dlg.cmdAdd.PerformClick()
                    Return False
                End Function)
            Assert.False(ky_phu)
            ' The row is found by d.Ky, Ky_phu=0 and the end date moved back 10 days, so the click
            ' must store the shortened end date on the open term and keep its Ky_phu at 0.
            Assert.Equal(1, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_HocKyDangKy_TC WHERE Ky_dang_ky=? AND Ky_phu=0 AND Den_ngay=?", d.Ky, d.Den_ngay.AddDays(-10)))
            f.Close()
        End Sub

        <Fact>
        Public Sub TaoNhieuHocPhan()
            Dim f = d.MoKeHoach()
            d.TaoHaiLop(Sub() f.cmdAdd_Multi_HPTC.PerformClick())
            ' Dem reads one id here rather than a count; the query relies on the multi-create
            ' having made a single course for ID_mon in this term.
            Dim tc As Integer = DuLieuA1.Dem("SELECT ID_mon_tc FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND ID_mon=?", d.Ky, d.ID_mon)
            Assert.Equal(4, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc))
            ' Four classes and four timetable rows joined through ID_lop_tc means each class made
            ' by the multi-create got exactly one timetable row.
            Assert.Equal(4, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_ThoiKhoaBieu_TC t INNER JOIN PLAN_LopTinChi_TC l ON t.ID_lop_tc=l.ID_lop_tc WHERE l.ID_mon_tc=?", tc))
            ' The screen's view must show a single course row despite the four classes behind it.
            Assert.Equal(1, CType(f.grvHocPhanTC.DataSource, DataView).Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub TaoMotHocPhan()
            Dim f = d.MoKeHoach()
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_TaoLop)(Sub() f.cmdAdd_One_HPTC.PerformClick(),
                Function(dlg)
                    ' The major is set before the dialog's course list is read, and the row of
                    ' ID_mon2 is then looked up in that list.
                    dlg.cmbID_nganh.SelectedValue = d.ID_nganh
                    Dim dv As DataView = dlg.grvHocPhanTC.DataSource
                    ' The index found in the DataView is used as the row index of the inner
                    ' DataGridView, so this relies on the grid showing rows in the view's order;
                    ' FindIndex gives -1 if ID_mon2 is missing, and Rows(-1) then throws.
                    Dim i As Integer = dv.Cast(Of DataRowView).ToList.FindIndex(Function(x) CInt(x("ID_mon")) = d.ID_mon2)
                    Dim g As DataGridView = dlg.grcHocPhanTC.Controls.OfType(Of DataGridView).First
                    ' WinForms will not make a hidden cell current, so the first visible cell of
                    ' the row is chosen to select it.
                    g.CurrentCell = g.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    dlg.txtTen_lop_tin_chi.Text = "L" & d.Ma : dlg.txtSo_lop_tc.Text = "2" : dlg.txtSo_nhom.Text = "0"
                    dlg.cmdAdd.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            Dim tc As Integer = DuLieuA1.Dem("SELECT ID_mon_tc FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND Ky_hieu_lop_tc=?", d.Ky, "L" & d.Ma)
            ' With txtSo_nhom at 0 no lab class is expected: exactly two rows, one per section
            ' asked for, both with ID_lop_lt=0.
            Assert.True(2 = DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=? AND ID_lop_lt=0", tc), mdlMsg.ThongbaoCuoi)
            ' Dem returns the scope row's ID_nganh here, which must equal the major chosen in the
            ' dialog.
            Assert.Equal(d.ID_nganh, DuLieuA1.Dem("SELECT ID_nganh FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=? AND ID_he=?", tc, d.ID_he))
            ' Table.Select searches the whole table behind the view, ignoring its row filter, so
            ' this checks that the new course was added to the screen's data exactly once.
            Assert.Single(CType(f.grvHocPhanTC.DataSource, DataView).Table.Select("ID_mon_tc=" & tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub TaoMotHocPhan_ThieuSoTietNhom_KhongGhiGi()
            Dim f = d.MoKeHoach()
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_TaoLop)(Sub() f.cmdAdd_One_HPTC.PerformClick(),
                Function(dlg)
                    dlg.cmbID_nganh.SelectedValue = d.ID_nganh
                    Dim dv As DataView = dlg.grvHocPhanTC.DataSource
                    Dim i As Integer = dv.Cast(Of DataRowView).ToList.FindIndex(Function(x) CInt(x("ID_mon")) = d.ID_mon2)
                    Dim g As DataGridView = dlg.grcHocPhanTC.Controls.OfType(Of DataGridView).First
                    g.CurrentCell = g.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    ' The dialog gets one section, two groups and an empty first-week period
                    ' count; the count after the dialog looks for the course code "Z" & d.Ma.
                    dlg.txtTen_lop_tin_chi.Text = "Z" & d.Ma : dlg.txtSo_lop_tc.Text = "1" : dlg.txtSo_nhom.Text = "2" : dlg.txtSo_tiet_tuan1.Text = ""
                    Try
                        dlg.cmdAdd.PerformClick()
                    Catch ex As InvalidCastException
                        ' Without the check the empty period count fails only after the course is written.
                    End Try
                    dlg.Close()
                    Return False
                End Function)
            ' Zero rows for the code means the dialog wrote nothing for the course, whichever way
            ' the click ended.
            Assert.True(0 = DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND Ky_hieu_lop_tc=?", d.Ky, "Z" & d.Ma), mdlMsg.ThongbaoCuoi)
            f.Close()
        End Sub

        <Fact>
        Public Sub CapNhatPhamVi()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "E", 1)
            Dim f = d.MoKeHoach()
            ' The course is focused before Edit, so the dialog opens on tc; cmdSaveUpdate being
            ' visible in it is how edit mode is recognised.
            DuLieuA1.ChonHocPhan(f, tc)
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_TaoLop)(Sub() f.cmdEdit_HPTC.PerformClick(),
                Function(dlg)
                    Assert.True(dlg.cmdSaveUpdate.Visible)
                    dlg.txtTen_lop_tin_chi.Text = "SUA" & d.Ma : dlg.txtHe_so.Text = "2"
                    dlg.cmdSaveUpdate.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            Assert.True(mdlMsg.ThongbaoCuoi.StartsWith("Cập nhật"), mdlMsg.ThongbaoCuoi)
            Assert.Equal("SUA" & d.Ma, Connect.Scalar("SELECT Ky_hieu_lop_tc FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", tc).ToString)
            Assert.Equal(2, DuLieuA1.Dem("SELECT He_so FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", tc))
            ' These two scope checks show that saving the edit keeps the course's ID_he and
            ' Khoa_hoc on its PLAN_PhamViDangKy_TC row.
            Assert.Equal(d.ID_he, DuLieuA1.Dem("SELECT ID_he FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=?", tc))
            Assert.Equal(DuLieuA1.Khoa_hoc, DuLieuA1.Dem("SELECT Khoa_hoc FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=?", tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub XoaHocPhan()
            ' Two sections are made so that the delete has more than one class row to remove along
            ' with the course.
            Dim tc As Integer = d.HocPhan(d.ID_mon, "X", 2)
            Dim f = d.MoKeHoach()
            DuLieuA1.ChonHocPhan(f, tc)
            f.cmdXoa_ESSHPTC.PerformClick()
            ' Deleting the focused course must clear it from all three tables: the course row, its
            ' classes and its scope rows.
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", tc))
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc))
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=?", tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub GhiHocPhan_TrungTenBoQua()
            Dim tc1 As Integer = d.HocPhan(d.ID_mon, "A", 1), tc2 As Integer = d.HocPhan(d.ID_mon2, "B", 1)
            Dim f = d.MoKeHoach()
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            For Each r As DataRowView In dv
                ' In a single-line If, the statement after the colon is also conditional, so He_so
                ' is set only on tc1's row.
                If CInt(r("ID_mon_tc")) = tc1 Then r("Ky_hieu_lop_tc") = "MOI" & d.Ma : r("He_so") = 4
                If CInt(r("ID_mon_tc")) = tc2 Then r("Ky_hieu_lop_tc") = "MOI" & d.Ma
            Next
            ' Both rows now carry the same new code. The save must store tc1's code and He_so 4,
            ' while tc2 keeps its old code "B" & d.Ma.
            f.cmdSave_HPTC.PerformClick()
            Assert.Equal(4, DuLieuA1.Dem("SELECT He_so FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=? AND Ky_hieu_lop_tc=?", tc1, "MOI" & d.Ma))
            Assert.Equal("B" & d.Ma, Connect.Scalar("SELECT Ky_hieu_lop_tc FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", tc2).ToString)
            f.Close()
        End Sub

        ''' <summary>Opens the plan with the course focused, so its lecture sections (one row per pair of periods) are listed.</summary>
        Private Function MoHocPhan(ByVal tc As Integer) As frmEDU_LopHocPhanTinChi_DanhSach
            Dim f = d.MoKeHoach()
            DuLieuA1.ChonHocPhan(f, tc)
            Return f
        End Function

        <Fact>
        Public Sub ThemVaXoaLop()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "L", 1)
            ' The single-section course starts with section 1, so the add dialog is expected to
            ' propose 2 as the next section number.
            Dim f = MoHocPhan(tc)
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_ThemLop)(Sub() f.cmdAdd_LTC.PerformClick(),
                Function(dlg)
                    Assert.Equal("2", dlg.txtSTT_lop.Text)
                    dlg.txtSo_sv_max.Text = "55" : dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.Equal(1, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=? AND STT_lop=2 AND So_sv_max=55", tc))
            ' The course is selected again so that the section list is reloaded and shows the new
            ' row next to the first, two in all.
            DuLieuA1.ChonHocPhan(f, tc)
            Dim dv As DataView = f.grvLopTinChiLT_List.DataSource
            Assert.Equal(2, dv.Count)
            ' FocusedRowHandle is set to the view index of section 2, which relies on the grid
            ' rows following the DataView order.
            f.grvLopTinChiLT_List.FocusedRowHandle = dv.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("STT_lop")) = 2)
            f.cmdXoa_ESSLTC.PerformClick()
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=? AND STT_lop=2", tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub GhiLop_VaNgoaiDotHoc()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "G", 1)
            Dim f = MoHocPhan(tc)
            Dim dv As DataView = f.grvLopTinChiLT_List.DataSource
            dv(0)("So_sv_max") = 77 : dv(0)("ID_phong") = d.ID_phong
            f.cmdSave_LTC.PerformClick()
            Assert.Equal(77, DuLieuA1.Dem("SELECT So_sv_max FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc))
            Assert.Equal(d.ID_phong, DuLieuA1.Dem("SELECT ID_phong FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc))
            dv = f.grvLopTinChiLT_List.DataSource
            ' The second edit sets an end date one day after the term's Den_ngay. The save must
            ' reject the row, so So_sv_max stays 77 instead of becoming 20.
            dv(0)("So_sv_max") = 20 : dv(0)("Den_ngay") = d.Den_ngay.AddDays(1)
            f.cmdSave_LTC.PerformClick()
            Assert.Equal(77, DuLieuA1.Dem("SELECT So_sv_max FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub NgoaiDotHoc_KhongGhiDongNao()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "H", 2)
            Dim f = MoHocPhan(tc)
            Dim dv As DataView = f.grvLopTinChiLT_List.DataSource
            ' Row 0 gets a valid change and row 1 a date past the term. A count of 0 for 66 shows
            ' that one bad row stops every row of the save, not only itself.
            dv(0)("So_sv_max") = 66 : dv(1)("Den_ngay") = d.Den_ngay.AddDays(1)
            f.cmdSave_LTC.PerformClick()
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=? AND So_sv_max=66", tc))
            ' This button is clicked with row 0's change still pending; the count stays 0, so it
            ' writes nothing of that change either.
            f.cmdXoa_ESSPHLT.PerformClick()
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=? AND So_sv_max=66", tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub ThemVaXoaCapTiet()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "C", 1)
            Dim f = MoHocPhan(tc)
            Const SQL As String = "SELECT COUNT(*) FROM PLAN_ThoiKhoaBieu_TC t INNER JOIN PLAN_LopTinChi_TC l ON t.ID_lop_tc=l.ID_lop_tc WHERE l.ID_mon_tc=?"
            ' The one-section course starts with one timetable row. Adding a pair of periods must
            ' make it two, and removing the focused second row must bring it back to one.
            Assert.Equal(1, DuLieuA1.Dem(SQL, tc))
            f.cmdAdd_LTC_Ca.PerformClick()
            Assert.Equal(2, DuLieuA1.Dem(SQL, tc))
            ' The course is selected again to reload the list, so row handle 1 is the newly added
            ' pair.
            DuLieuA1.ChonHocPhan(f, tc)
            f.grvLopTinChiLT_List.FocusedRowHandle = 1
            f.BarButtonItem1.PerformClick()
            Assert.Equal(1, DuLieuA1.Dem(SQL, tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub XepLich_TrungPhong_XoaPhong()
            Dim tc1 As Integer = d.HocPhan(d.ID_mon, "P", 1), tc2 As Integer = d.HocPhan(d.ID_mon2, "Q", 1)
            Dim f = MoHocPhan(tc1)
            Dim v = f.grvLopTinChiLT_List
            ' SetRowCellValue saves as it goes: the timetable row is read straight afterwards,
            ' with no save button clicked.
            v.SetRowCellValue(0, "ID_phong", d.ID_phong)
            v.SetRowCellValue(0, "Thu", 3)
            v.SetRowCellValue(0, "Tu_tiet", 1)
            v.SetRowCellValue(0, "Den_tiet", 3)
            Const SQL As String = "SELECT CONCAT(t.Thu, '/', t.Tiet, '/', t.So_tiet, '/', t.ID_phong) FROM PLAN_ThoiKhoaBieu_TC t INNER JOIN PLAN_LopTinChi_TC l ON t.ID_lop_tc=l.ID_lop_tc WHERE l.ID_mon_tc=?"
            ' Thu 3 is stored as 1, Tu_tiet 1 as Tiet 0, and periods 1 to 3 as So_tiet 3, so the
            ' row reads "1/0/3/" followed by the room.
            Assert.Equal("1/0/3/" & d.ID_phong, Connect.Scalar(SQL, tc1).ToString)
            DuLieuA1.ChonHocPhan(f, tc2)
            ' The same view object now holds tc2's section. Booking the same room on the same day
            ' for period 2 overlaps tc1's periods 1 to 3.
            v.SetRowCellValue(0, "ID_phong", d.ID_phong)
            v.SetRowCellValue(0, "Thu", 3)
            v.SetRowCellValue(0, "Tu_tiet", 2)
            v.SetRowCellValue(0, "Den_tiet", 2)
            ' Day, period and length are kept (Tu_tiet 2 becomes Tiet 1, one period), but the room
            ' is stored as 0 because of the clash.
            Assert.Equal("1/1/1/0", Connect.Scalar(SQL, tc2).ToString)
            DuLieuA1.ChonHocPhan(f, tc1)
            ' Ticking Chon on tc1's row and clicking cmdXoa_ESSPHLT clears only its room; day and
            ' periods stay "1/0/3".
            CType(v.DataSource, DataView)(0)("Chon") = 1
            f.cmdXoa_ESSPHLT.PerformClick()
            Assert.Equal("1/0/3/0", Connect.Scalar(SQL, tc1).ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub ChoTrong_VaTienQuyet()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "T", 1)
            Dim lop As Integer = DuLieuA1.Dem("SELECT ID_lop_tc FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc)
            ' ID_mon2 becomes a prerequisite of ID_mon in programme d.ID_dt, with Loai_rang_buoc
            ' 1.
            Connect.ExecuteSql("UPDATE PLAN_ChuongTrinhDaoTaoChiTiet SET ID_mon_rb=?, Loai_rang_buoc=1 WHERE ID_dt=? AND ID_mon=?", d.ID_mon2, d.ID_dt, d.ID_mon)
            Dim sv1 As Integer = d.SinhVien("S1"), sv2 As Integer = d.SinhVien("S2")
            For Each sv In {sv1, sv2}
                Connect.ExecuteSql("INSERT INTO STU_DanhSachLopTinChi (ID_sv, ID_lop_tc) VALUES (?, ?)", sv, lop)
            Next
            ' Only sv1 gets a mark for ID_mon2, with TBCMH 6.5; sv2 has none.
            Dim diem As Integer = Connect.Insert("INSERT INTO MARK_Diem_TC (ID_sv, ID_mon, ID_dt) VALUES (?, ?, ?)", sv1, d.ID_mon2, d.ID_dt)
            Connect.ExecuteSql("INSERT INTO MARK_DiemThi_TC (ID_diem, TBCMH) VALUES (?, 6.5)", diem)
            Dim f = d.MoKeHoach()
            f.SimpleButton1.PerformClick()
            ' SimpleButton1 recounts the free places with both registrations counted, and 38 is
            ' the value expected.
            Assert.Equal(38, DuLieuA1.Dem("SELECT Con_trong FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=?", lop))
            f.SimpleButton2.PerformClick()
            ' After SimpleButton2, the registration read from the class must be sv1's; sv2,
            ' without a mark for the prerequisite, is the one expected to go.
            Assert.Equal(sv1, DuLieuA1.Dem("SELECT ID_sv FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=?", lop))
            f.Close()
        End Sub

        <Fact>
        Public Sub HocPhanKhoa_KhongSuaDuoc()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "D", 1)
            Dim f = d.MoKeHoach()
            ' Row 0 is ticked on the basis that tc is the only course row listed, and cmdLock then
            ' locks the ticked courses.
            CType(f.grvHocPhanTC.DataSource, DataView)(0)("Chon") = True
            f.cmdLock.PerformClick()
            DuLieuA1.ChonHocPhan(f, tc)
            Dim g As DataGridView = f.grcHocPhanTC.Controls.OfType(Of DataGridView).First
            ' ShowEditor is asked first on the code column and then on the tick column; the inner
            ' DataGridView's edit state shows whether an editor opened.
            f.grvHocPhanTC.FocusedColumn = f.colKy_hieu_lop_tc
            f.grvHocPhanTC.ShowEditor()
            Assert.False(g.IsCurrentCellInEditMode)
            f.grvHocPhanTC.FocusedColumn = f.colChon1
            f.grvHocPhanTC.ShowEditor()
            ' A locked course still lets its row be ticked, while its code column stays closed and
            ' the So_sv_max column is read-only.
            Assert.True(g.IsCurrentCellInEditMode)
            g.CancelEdit()
            Assert.True(f.colSo_sv_max.OptionsColumn.ReadOnly)
            f.Close()
        End Sub

        <Fact>
        Public Sub KhoaVaIn()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "K", 1)
            Dim f = d.MoKeHoach()
            CType(f.grvHocPhanTC.DataSource, DataView)(0)("Chon") = True
            f.cmdLock.PerformClick()
            ' Locked is read straight from the table to show that the lock was stored, not only
            ' shown on screen.
            Assert.True(CBool(Connect.Scalar("SELECT Locked FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", tc)))
            Dim so_dong As Integer = -1
            A2.DuLieuA2.TraLoi(Of lorlaVia_XemBaoCao)(Sub() f.cmdPrint_LopTC.PerformClick(),
                Function(dlg)
                    so_dong = CType(dlg.grdBaoCao.DataSource, DataTable).Rows.Count
                    Assert.Contains("NĂM HỌC: " & d.Nam_hoc, dlg.lblTieu_de.Text)
                    dlg.Close()
                    Return False
                End Function)
            ' A locked course is still printed: the report must hold exactly one row, and its
            ' title must contain the term's year.
            Assert.True(1 = so_dong, mdlMsg.ThongbaoCuoi)
            f.Close()
        End Sub
    End Class
End Namespace
