Imports CalviNo
Imports ESSConnect
Imports DevExpress.XtraReports.UI

Namespace B
    ''' <summary>The exam screens as the start opens them, on exams the tests add.</summary>
    <Collection("GiaoDien")>
    Public Class ToChucThiTests
        Private ReadOnly d As New DuLieuThi((Today.Year - 9) & "-" & (Today.Year - 8))
        ''' <summary>
        ''' These are set once in the constructor and shared by every test in this instance.
        ''' </summary>
        Private ReadOnly sv1, sv2, sv3, mon1, mon2, thi1, thi2 As Integer

        Public Sub New()
            sv1 = d.SinhVien("A") : sv2 = d.SinhVien("B") : sv3 = d.SinhVien("C")
            mon1 = d.Mon("M1", 3) : mon2 = d.Mon("M2", 2)
            ' thi1 holds three students and thi2 one, so the exam screens list 4 student rows in
            ' all. Several asserts below rely on that count.
            thi1 = d.Thi(mon1, 1, sv1, sv2, sv3)
            thi2 = d.Thi(mon2, 1, sv1)
        End Sub

        ''' <summary>
        ''' The main form opens the screen from the type's name; the result is cast back to T, so a
        ''' screen of another type makes CType throw.
        ''' </summary>
        Private Function MoManHinh(Of T As Form)() As T
            Dim main As New lorlaVia_Main
            main.Show()
            Return CType(main.MoManHinh(GetType(T).Name), T)
        End Function

        ''' <summary>The text of the preview a click shows.</summary>
        Public Shared Function InBaoCao(ByVal click As Action) As String
            ' Preview windows are switched off and the last document text and message are cleared,
            ' so text left by an earlier print cannot satisfy this test's asserts.
            XtraReport.ShowWindows = False
            XtraReport.LastDocumentText = ""
            mdlMsg.ThongbaoCuoi = ""
            Try
                click()
            Finally
                XtraReport.ShowWindows = True
            End Try
            ' An empty last message means the click raised no message while printing.
            Assert.Equal("", mdlMsg.ThongbaoCuoi)
            Return XtraReport.LastDocumentText
        End Function

        Private Function CotSo(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
            ' The SQL and its arguments go straight to Connect.Scalar, and the single value is
            ' read as an Integer.
            Return CInt(Connect.Scalar(sql, args))
        End Function

#Region "TCT"
        Private Function MoToChucThi() As frmEDU_ToChucThi_DanhSach
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach)()
            ' The term combo's value has the form "term|year", so term 1 of the data set's year is
            ' chosen here.
            f.cmbHoc_ky.SelectedValue = "1|" & d.Nam_hoc
            f.cmbID_he.SelectedValue = d.ID_he
            Return f
        End Function

        <Fact>
        Public Sub TCT_MonThiVaPhongThi()
            ' A room for thi1 is added with no students linked to it; the grid only needs to list
            ' it.
            Connect.ExecuteSql("INSERT INTO MARK_PhongThi_TC (ID_thi, Ten_phong, So_sv) VALUES (?, 'P1', 3)", thi1)
            Dim f = MoToChucThi()
            ' Both exams from the constructor are listed, and the asserts below expect M1 at row
            ' 0.
            Assert.Equal(2, f.grvMonThi.RowCount)
            f.grvMonThi.FocusedRowHandle = 0
            Assert.Equal("Môn M1", f.grvMonThi.GetFocusedDataRow()("Ten_mon"))
            ' The room grid follows the focused exam, so P1 shows under M1.
            Assert.Equal("P1", f.grvPhongThi.GetDataRow(0)("Ten_phong"))
            f.Close()
        End Sub

        <Fact>
        Public Sub TCT_ChonPhongThi_XepSinhVien()
            Dim p1 As Integer = Connect.Insert("INSERT INTO PLAN_PhongHoc (So_phong) VALUES (?)", d.Ma & "-101")
            ' Both room codes carry d.Ma, so they can be told apart from other rooms in the table.
            Dim p2 As Integer = Connect.Insert("INSERT INTO PLAN_PhongHoc (So_phong) VALUES (?)", d.Ma & "-102")
            Dim f = MoToChucThi()
            f.grvMonThi.FocusedRowHandle = 0
            ' The action handles the dialog that the button below opens. The returned object is
            ' disposed right after the click.
            Dim tm = DuLieuThi.KhiMo(Of frmEDU_ToChucThi_PhongThi)(
                Sub(dlg)
                    For Each r As DataRowView In CType(dlg.grvPhongChon.DataSource, DataView)
                        ' The counts 2 and 1 cover all three students of thi1, so no student is
                        ' left without a room.
                        If r("ID_phong") = p1 Then r("So_sv") = 2
                        If r("ID_phong") = p2 Then r("So_sv") = 1
                    Next
                    dlg.cmdSave.PerformClick()
                    ' The dialog is closed only if saving left it open.
                    If dlg.Visible Then dlg.Close()
                End Sub)
            f.btnChon_phongthi.PerformClick()
            tm.Dispose()
            ' Each of the two rooms picked becomes one exam-room row of thi1.
            Assert.Equal(2, CotSo("SELECT COUNT(*) FROM MARK_PhongThi_TC WHERE ID_thi = ?", thi1))
            ' Two students land in p1, matching the 2 entered for it.
            Assert.Equal(2, CotSo("SELECT COUNT(*) FROM MARK_ToChucThiChiTiet_TC ct JOIN MARK_PhongThi_TC p ON p.ID_phong_thi = ct.ID_phong_thi WHERE p.ID_thi = ? AND p.ID_phong = ?", thi1, p1))
            ' After saving, the screen's room grid reloads and shows both rooms.
            Assert.Equal(2, f.grvPhongThi.RowCount)
            f.Close()
        End Sub

        <Fact>
        Public Sub TCT_KhoaMoKhoa()
            Dim f = MoToChucThi()
            f.grvMonThi.FocusedRowHandle = 0
            ' Lock acts only on the focused exam, which the next two asserts check: thi1 is locked
            ' and thi2 is not.
            f.cmdLock.PerformClick()
            ' Adding 0 turns the stored flag into a plain number for CInt.
            Assert.Equal(1, CotSo("SELECT Locked + 0 FROM MARK_ToChucThi_TC WHERE ID_thi = ?", thi1))
            Assert.Equal(0, CotSo("SELECT Locked + 0 FROM MARK_ToChucThi_TC WHERE ID_thi = ?", thi2))
            ' Row 0 is focused again before unlocking.
            f.grvMonThi.FocusedRowHandle = 0
            f.cmdUnLock.PerformClick()
            Assert.Equal(0, CotSo("SELECT Locked + 0 FROM MARK_ToChucThi_TC WHERE ID_thi = ?", thi1))
            f.Close()
        End Sub

        <Fact>
        Public Sub TCT_XuatTatCa()
            Dim f = MoToChucThi()
            ' luc is taken one second before the click, so a file written in the same second still
            ' counts as new.
            Dim luc As Date = Now.AddSeconds(-1)
            f.cmdExport_All.PerformClick()
            Assert.NotNull(DuLieuThi.FileXuat(luc, "Export_*.xls"))
            ' The export grid holds every student row of both exams: 3 for thi1 plus 1 for thi2.
            Assert.Equal(4, f.grdDanhSach.Rows.Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub TCT_InDanhSachPhongThi()
            ' The inner Insert returns the new room's ID, and all three students of thi1 are put
            ' into that room.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET ID_phong_thi = ? WHERE ID_thi = ?",
                               Connect.Insert("INSERT INTO MARK_PhongThi_TC (ID_thi, Ten_phong, So_sv) VALUES (?, 'P1', 3)", thi1), thi1)
            Dim f = MoToChucThi()
            f.grvMonThi.FocusedRowHandle = 0
            f.grvPhongThi.FocusedRowHandle = 0
            Assert.Contains("DANH SÁCH SINH VIÊN PHÒNG THI", InBaoCao(Sub() f.cmdPrint_DSPT_CND.PerformClick()))
            ' The printed list must also carry the third student's entry, whose text is d.Ma
            ' followed by "C".
            Assert.Contains(d.Ma & "C", XtraReport.LastDocumentText)
            f.Close()
        End Sub
#End Region

#Region "PK, TL"
        Private Sub TimKiem(ByVal f As frmEDU_ToChucThi_DanhSach_PhucKhao)
            ' Term, year and period are filled before the search runs, with the period set last.
            TimKiem(f.cmbHoc_ky, f.cmbNam_hoc, f.cmbKy_dang_ky)
            f.cmdSearch.PerformClick()
        End Sub

        Private Sub TimKiem(ByVal f As frmEDU_ToChucThi_DanhSach_TrungLich)
            TimKiem(f.cmbHoc_ky, f.cmbNam_hoc, f.cmbKy_dang_ky)
            f.cmdSearch.PerformClick()
        End Sub

        ''' <summary>
        ''' The same combos exist on both screens, so the two TimKiem overloads share this filling
        ''' step.
        ''' </summary>
        Private Sub TimKiem(ByVal cmbHoc_ky As ComboBox, ByVal cmbNam_hoc As ComboBox, ByVal cmbKy_dang_ky As ComboBox)
            cmbHoc_ky.Text = "1"
            cmbNam_hoc.Text = d.Nam_hoc
            cmbKy_dang_ky.SelectedValue = d.Ky_dang_ky
        End Sub

        Private Sub Chon(ByVal grv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ID_sv As Integer)
            ' Every row is written, so a tick left by an earlier call is cleared. Only the given
            ' student's row in thi1 ends up ticked.
            For Each r As DataRowView In CType(grv.DataSource, DataView)
                r("Chon") = (r("ID_sv") = ID_sv AndAlso r("ID_thi") = thi1)
            Next
        End Sub

        <Fact>
        Public Sub PK_TimVaDangKyPhucKhao()
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach_PhucKhao)()
            TimKiem(f)
            ' All 4 student rows of both exams match the search.
            Assert.Equal(4, f.grvDanhSachThi.DataRowCount)
            Chon(f.grvDanhSachThi, sv2)
            f.cmdLock.PerformClick()
            ' Lock on this screen sets Phuc_khao for the ticked row only.
            Assert.Equal(1, CotSo("SELECT Phuc_khao + 0 FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND ID_sv = ?", thi1, sv2))
            ' The sum over both exams shows that no other row was flagged.
            Assert.Equal(1, CotSo("SELECT SUM(Phuc_khao) FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi IN (?, ?)", thi1, thi2))
            ' The row is ticked again before unlocking, and unlock clears the same flag.
            Chon(f.grvDanhSachThi, sv2)
            f.cmdUnLock.PerformClick()
            Assert.Equal(0, CotSo("SELECT Phuc_khao + 0 FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND ID_sv = ?", thi1, sv2))
            f.Close()
        End Sub

        <Fact>
        Public Sub PK_TL_KyKhongCoDot_KhongGiuDotCu()
            ' Term 3 of the year has no registration period, so the search finds nobody.
            Dim pk = MoManHinh(Of frmEDU_ToChucThi_DanhSach_PhucKhao)()
            TimKiem(pk)
            ' The search first runs with term 1, so a period is selected. Switching to term 3 and
            ' searching again must find no rows, so the earlier period is not kept.
            pk.cmbHoc_ky.Text = "3"
            pk.cmdSearch.PerformClick()
            Assert.Equal(0, pk.grvDanhSachThi.DataRowCount)
            pk.Close()
            Dim tl = MoManHinh(Of frmEDU_ToChucThi_DanhSach_TrungLich)()
            TimKiem(tl)
            tl.cmbHoc_ky.Text = "3"
            tl.cmdSearch.PerformClick()
            Assert.Equal(0, tl.grvDanhSachThi.DataRowCount)
            tl.Close()
        End Sub

        <Fact>
        Public Sub PK_XuatVaIn()
            ' All three of thi1's students are flagged for review, so the export and the print
            ' have rows.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET Phuc_khao = 1 WHERE ID_thi = ?", thi1)
            ' Printing is open to the exams office's accounts only.
            gobjUser.UserName = "ADMINUSER"
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach_PhucKhao)()
            TimKiem(f)
            Dim luc As Date = Now.AddSeconds(-1)
            f.cmdExport.PerformClick()
            Assert.NotNull(DuLieuThi.FileXuat(luc, "Export_*.xls"))
            ' The list prints for the focused row, and the student text d.Ma followed by "B" must
            ' appear.
            f.grvDanhSachThi.FocusedRowHandle = 0
            Assert.Contains("ĐĂNG KÝ PHÚC KHẢO", InBaoCao(Sub() f.cmdPrint_DS.PerformClick()))
            Assert.Contains(d.Ma & "B", XtraReport.LastDocumentText)
            f.Close()
        End Sub

        <Fact>
        Public Sub TL_TimVaHoanThi()
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach_TrungLich)()
            TimKiem(f)
            ' As in the review screen, the search finds all 4 rows.
            Assert.Equal(4, f.grvDanhSachThi.DataRowCount)
            Chon(f.grvDanhSachThi, sv3)
            ' Lock here sets Hoan_thi, marking sv3 as deferred on thi1.
            f.cmdLock.PerformClick()
            Assert.Equal(1, CotSo("SELECT Hoan_thi + 0 FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND ID_sv = ?", thi1, sv3))
            f.chkView_Mon.Checked = True
            ' Ticking chkView_Mon leaves one of the four rows.
            Assert.Equal(1, f.grvDanhSachThi.DataRowCount)
            f.Close()
        End Sub

        <Fact>
        Public Sub TL_ThemMonThiBu()
            ' sv3 is deferred on thi1 beforehand, so the resit has a student to take.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET Hoan_thi = 1 WHERE ID_thi = ? AND ID_sv = ?", thi1, sv3)
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach_TrungLich)()
            TimKiem(f)
            ' Row order is not fixed, so the grid is searched for thi1's row before focusing it.
            For h As Integer = 0 To f.grvDanhSachThi.RowCount - 1
                If f.grvDanhSachThi.GetDataRow(h)("ID_thi") = thi1 Then f.grvDanhSachThi.FocusedRowHandle = h : Exit For
            Next
            Dim tm = DuLieuThi.KhiMo(Of frmEDU_ToChucThi_ThiBu)(
                Sub(dlg)
                    dlg.cmdSave.PerformClick()
                    If dlg.Visible Then dlg.Close()
                End Sub)
            f.cmdAdd_MonThiHoan.PerformClick()
            tm.Dispose()
            ' sv3 now appears in a round-2 exam of M1.
            Assert.Equal(1, CotSo("SELECT COUNT(*) FROM MARK_ToChucThiChiTiet_TC ct JOIN MARK_ToChucThi_TC t ON t.ID_thi = ct.ID_thi WHERE t.ID_mon = ? AND t.Dot_thi = 2 AND ct.ID_sv = ?", mon1, sv3))
            f.Close()
        End Sub

        <Fact>
        Public Sub TL_XuatXlsx()
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach_TrungLich)()
            TimKiem(f)
            Dim luc As Date = Now.AddSeconds(-1)
            f.cmdExport.PerformClick()
            ' The xlsx is checked directly: some matching file in the startup folder must be
            ' written at or after luc.
            Assert.True(IO.Directory.GetFiles(Application.StartupPath, "temp_dsHoanThi_*.xlsx").Any(Function(x) IO.File.GetLastWriteTime(x) >= luc))
            f.Close()
        End Sub

        <Fact>
        Public Sub TL_PhucKhao()
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DanhSach_TrungLich)()
            TimKiem(f)
            For h As Integer = 0 To f.grvDanhSachThi.RowCount - 1
                If f.grvDanhSachThi.GetDataRow(h)("ID_thi") = thi1 Then f.grvDanhSachThi.FocusedRowHandle = h : Exit For
            Next
            ' Only sv1's row in thi1 is ticked for the review dialog.
            Chon(f.grvDanhSachThi, sv1)
            Dim tm = DuLieuThi.KhiMo(Of lorlaVia_ToChucThi_PhucKhao)(
                Sub(dlg)
                    CType(dlg.grdPhucKhao.DataSource, DataView)(0)("Diem2") = 7.5
                    dlg.cmdSave.PerformClick()
                    If dlg.Visible Then dlg.Close()
                End Sub)
            f.cmdPhucKhao.PerformClick()
            tm.Dispose()
            Assert.Equal(7.5, CDbl(Connect.Scalar("SELECT Diem2 FROM MARK_PhucKhao_TC WHERE ID_thi = ? AND ID_sv = ?", thi1, sv1)))
            f.Close()
        End Sub
#End Region

#Region "DT, PhongThi"
        ''' <summary>Picks the term, period and the exam node of subject M1 in the screen's tree.</summary>
        Private Function MoDongTui() As frmEDU_ToChucThi_DongTuiTuDong_TheoPhong
            ' thi1 gets two rooms, P1 for 2 students and P2 for 1.
            Dim p As Integer = Connect.Insert("INSERT INTO MARK_PhongThi_TC (ID_thi, Ten_phong, So_sv) VALUES (?, 'P1', 2)", thi1)
            Dim p2 As Integer = Connect.Insert("INSERT INTO MARK_PhongThi_TC (ID_thi, Ten_phong, So_sv) VALUES (?, 'P2', 1)", thi1)
            ' IF sends sv3 to P2 and the other two students to P1.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET ID_phong_thi = IF(ID_sv = ?, ?, ?) WHERE ID_thi = ?", sv3, p2, p, thi1)
            Dim f = MoManHinh(Of frmEDU_ToChucThi_DongTuiTuDong_TheoPhong)()
            Dim trv = f.trvPhongThi
            trv.cmbNam_hoc.Text = d.Nam_hoc
            trv.cmbHoc_ky.SelectedIndex = 0
            trv.cmbKy_dang_ky.SelectedValue = d.Ky_dang_ky
            ' Year, first term and period are set before ReLoad, and the tree is built from them.
            trv.ReLoad()
            ' Every node is walked in preorder. The first node whose Tag splits on '#' into 4
            ' parts with thi1 at index 1 is the exam node; First throws if none matches.
            Dim node As TreeNode = trv.trvPhongThi.Nodes.Cast(Of TreeNode).SelectMany(Function(n) TatCa(n)).First(Function(n) CStr(n.Tag).Split("#"c).Length = 4 AndAlso CStr(n.Tag).Split("#"c)(1) = thi1.ToString)
            trv.trvPhongThi.SelectedNode = node
            Return f
        End Function

        Private Function TatCa(ByVal n As TreeNode) As IEnumerable(Of TreeNode)
            ' Returns the node itself, then each child's subtree in turn, recursively.
            Return {n}.Concat(n.Nodes.Cast(Of TreeNode).SelectMany(Function(c) TatCa(c)))
        End Function

        <Fact>
        Public Sub DT_ChonThiVaDongTui()
            Dim f = MoDongTui()
            ' All three students of thi1 are listed for packing.
            Assert.Equal(3, f.grvDanhSachThiChon.DataRowCount)
            f.chkAll2.Checked = True
            f.txtTien_to.Text = "P"
            f.txtSophach_tu.Text = "1"
            f.txtTu_tui.Text = "1"
            ' Every student is packed with prefix P, codes from 1 and envelopes from 1.
            f.cmdSave_Phong.PerformClick()
            ' One envelope per room gives two envelope numbers.
            Assert.Equal(2, CotSo("SELECT COUNT(DISTINCT Tui_so) FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND Tui_so > 0", thi1))
            ' Here codes run on across envelopes: P01 and P02 in P1's envelope, P03 for sv3 alone
            ' in P2.
            Assert.Equal("P03", Connect.Scalar("SELECT So_phach FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND ID_sv = ?", thi1, sv3))
            ' The envelope combo refills with the two new envelopes.
            Assert.Equal(2, f.cmbTui_thi.Items.Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub DT_LuuPhachVaXoaTui()
            ' All three students start in envelope 1 with code X1.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET Tui_so = 1, So_phach = 'X1' WHERE ID_thi = ?", thi1)
            Dim f = MoDongTui()
            f.cmbTui_thi.SelectedIndex = 0
            Dim dv As DataView = CType(f.grvDanhSachThiChon.DataSource, DataView)
            dv(0)("Chon") = True
            dv(0)("So_phach") = "Z9"
            ' Only the ticked first row is saved, so exactly one row carries Z9.
            f.cmdUpdate.PerformClick()
            Assert.Equal(1, CotSo("SELECT COUNT(*) FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND So_phach = 'Z9'", thi1))
            ' Deleting the envelope leaves no row of thi1 in any envelope.
            f.cmdDelete.PerformClick()
            Assert.Equal(0, CotSo("SELECT COUNT(*) FROM MARK_ToChucThiChiTiet_TC WHERE ID_thi = ? AND Tui_so > 0", thi1))
            f.Close()
        End Sub

        <Fact>
        Public Sub DT_InTuiThi()
            ' Each code is X followed by the student's ID, so sv3's code can be looked for in the
            ' second-attempt sheet.
            Connect.ExecuteSql("UPDATE MARK_ToChucThiChiTiet_TC SET Tui_so = 1, So_phach = CONCAT('X', ID_sv) WHERE ID_thi = ?", thi1)
            Dim f = MoDongTui()
            Assert.Contains("PHIẾU TỔNG HỢP ĐIỂM THI", InBaoCao(Sub() f.cmdPrint_PTH.PerformClick()))
            Assert.Contains("X" & sv3, InBaoCao(Sub() f.cmdPrint_KQT_Lan2.PerformClick()))
            Assert.Contains("HƯỚNG DẪN ĐÁNH PHÁCH", InBaoCao(Sub() f.cmdPrint_BP.PerformClick()))
            Assert.Contains("HƯỚNG DẪN DỒN TÚI", InBaoCao(Sub() f.cmdPrint_HDDT.PerformClick()))
            f.Close()
        End Sub

        <Fact>
        Public Sub PhongThi_SoConLaiVaGhi()
            Dim dt As New DataTable
            dt.Columns.Add("ID_phong_thi", GetType(Integer)) : dt.Columns.Add("Ten_phong") : dt.Columns.Add("So_sv", GetType(Integer))
            ' Three rooms start at 0 students each.
            dt.Rows.Add(1, "P1", 0) : dt.Rows.Add(2, "P2", 0) : dt.Rows.Add(3, "P3", 0)
            Dim dlg As New frmEDU_ToChucThi_PhongThi
            Dim tm = DuLieuThi.KhiMo(Of frmEDU_ToChucThi_PhongThi)(
                Sub(x)
                    x.grvPhongChon.SetRowCellValue(0, "So_sv", 4)
                    x.grvPhongChon.SetRowCellValue(1, "So_sv", 3)
                    x.cmdSave.PerformClick()
                    If x.Visible Then x.Close()
                End Sub)
            ' A total of 10 is given. After 4 and 3 are entered, the remaining 3 go to P3, and Tag
            ' holds 1 once saved.
            dlg.ShowDialog(dt, 10)
            tm.Dispose()
            Assert.Equal(1, CInt(dlg.Tag))
            Assert.Equal(3, CInt(dlg.PhongThi.Rows(2)("So_sv")))
        End Sub

        <Fact>
        Public Sub PhongThi_NhapQuaTongSo()
            Dim dt As New DataTable
            dt.Columns.Add("ID_phong_thi", GetType(Integer)) : dt.Columns.Add("Ten_phong") : dt.Columns.Add("So_sv", GetType(Integer))
            dt.Rows.Add(1, "P1", 0) : dt.Rows.Add(2, "P2", 0) : dt.Rows.Add(3, "P3", 0)
            Dim dlg As New frmEDU_ToChucThi_PhongThi
            ' An exception thrown inside the handler is caught and kept in loi, so it can be
            ' asserted after the dialog returns.
            Dim loi As Exception = Nothing
            Dim tm = DuLieuThi.KhiMo(Of frmEDU_ToChucThi_PhongThi)(
                Sub(x)
                    Try
                        x.grvPhongChon.SetRowCellValue(0, "So_sv", 4)
                        x.grvPhongChon.SetRowCellValue(1, "So_sv", 7)
                    Catch ex As Exception
                        loi = ex
                    End Try
                    ' The dialog is closed without saving.
                    x.Close()
                End Sub)
            dlg.ShowDialog(dt, 10)
            tm.Dispose()
            ' 4 + 7 is over 10: the message asks again and the entry goes back to 0.
            Assert.Null(loi)
            Assert.Equal("Số sinh viên nhập không hợp lý. Bạn hãy nhập lại", mdlMsg.ThongbaoCuoi)
            ' The check is made on the table passed in, whose second row is back at 0.
            Assert.Equal(0, CInt(dt.Rows(1)("So_sv")))
        End Sub
#End Region
    End Class
End Namespace
