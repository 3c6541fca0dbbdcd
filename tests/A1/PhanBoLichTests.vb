Imports CalviNo
Imports ESSConnect
Imports ESS.Bussines

Namespace A1
    ''' <summary>Scopes, class links, timetables, imports and the planning dialogs.</summary>
    <Collection("GiaoDien")>
    Public Class PhanBoLichTests
        ''' <summary>
        ''' xUnit builds a new instance of the test class for each fact, so each test has its own
        ''' value here and nothing set on it carries over.
        ''' </summary>
        Private ReadOnly d As New DuLieuA1

        Private Function LopDau(ByVal tc As Integer) As Integer
            ' MIN picks the lowest class id of the course; with one section, that is its only
            ' class row.
            Return DuLieuA1.Dem("SELECT MIN(ID_lop_tc) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc)
        End Function

        ''' <summary>The class node of the test's class in a class tree: ID_he#Khoa_hoc#ID_chuyen_nganh#ID_lop#ID_dt.</summary>
        Private Function NutLop() As String
            ' The five parts are joined with # in this order; PhamViHaiLop_XemTheoHocPhan_BoChon
            ' uses only the first three to choose the node above the classes.
            Return d.ID_he & "#" & DuLieuA1.Khoa_hoc & "#" & d.ID_chuyen_nganh & "#" & d.ID_lop & "#" & d.ID_dt
        End Function

        ''' <summary>The credit-class list screen as the start opens it, scoped to the test's programme, intake, faculty and major, with the round open.</summary>
        Private Function MoDanhSach() As lorlaVia_LopHocPhanTinChi_DanhSach
            Dim f As lorlaVia_LopHocPhanTinChi_DanhSach = A2.DuLieuA2.MoManHinh(Of lorlaVia_LopHocPhanTinChi_DanhSach)()
            f.cmbID_he.SelectedValue = d.ID_he : f.cmbKhoa_hoc.SelectedValue = DuLieuA1.Khoa_hoc : f.optKhoa.Checked = True
            f.cmbID_khoa.SelectedValue = d.ID_khoa : f.cmbID_nganh.SelectedValue = d.ID_nganh : f.cmbID_chuyen_nganh.SelectedValue = d.ID_chuyen_nganh
            A2.DuLieuA2.TraLoi(Of lorlaVia_MoHocKyDangKy)(Sub() f.cmdOpen_ky.PerformClick(),
                Function(dlg)
                    ' Semester index 0, the year and d.Ky pick the test's registration round,
                    ' which cmdOpen then opens on the list screen.
                    dlg.cmbHoc_ky.SelectedIndex = 0 : dlg.cmbNam_hoc.SelectedItem = d.Nam_hoc : dlg.cmbKy_dang_ky.SelectedValue = d.Ky
                    dlg.cmdOpen.PerformClick()
                    Return False
                End Function)
            Return f
        End Function

        ''' <summary>Writes the rows to a workbook in the temp folder and imports it as registrations from the term plan.</summary>
        Private Sub NhapDangKy(ByVal ten_tep As String, ByVal dong()() As String)
            ' FileMode.Create below replaces any file already at this path, so a workbook left
            ' from an earlier run is overwritten.
            Dim tep As String = IO.Path.Combine(IO.Path.GetTempPath, d.Ma & ten_tep)
            ' HSSFWorkbook writes the older binary .xls format, matching the .xls names the tests
            ' pass in.
            Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sh = wb.CreateSheet("DK")
            ' The sheet's header row, then the rows given.
            dong = {New String() {"F_MASV", "F_MAMH", "F_SOTC", "F_TCHP", "F_MANH", "F_PHNHKEM", "TEN_LOP_TC"}}.Concat(dong).ToArray
            For i As Integer = 0 To dong.Length - 1
                Dim r = sh.CreateRow(i)
                For c As Integer = 0 To dong(i).Length - 1
                    ' Every cell is written as text, including numbers such as the credit counts.
                    r.CreateCell(c).SetCellValue(dong(i)(c))
                Next
            Next
            Using fs As New IO.FileStream(tep, IO.FileMode.Create)
                wb.Write(fs)
            End Using
            Dim f = d.MoKeHoach()
            A2.DuLieuA2.TraLoi(Of lorlaVia_NhapLopTinChiTuExcel)(Sub() f.cmdImportDK.PerformClick(),
                Function(dlg)
                    ' The file is chosen before cmdOpen so that the open step reads this workbook;
                    ' semester and year are then set by index before cmdSave imports it.
                    E.DuLieuE.ChonTep(tep)
                    dlg.cmdOpen.PerformClick()
                    dlg.cmbHoc_ky.SelectedIndex = 0 : dlg.cmbNam_hoc.SelectedIndex = 0
                    dlg.cmdSave.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            f.Close()
        End Sub

        <Fact>
        Public Sub PhamViLopHanhChinh()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "V", 1), lop As Integer = LopDau(tc)
            Dim f = d.MoKeHoach()
            Const SQL As String = "SELECT COUNT(*) FROM PLAN_PhamViDangKyLop_TC WHERE ID_lop_tc=? AND ID_lop=?"
            Dim sau_them As Integer = -1
            A2.DuLieuA2.TraLoi(Of lorlaVia_PhamViDangKyLop)(Sub() f.cmdAsign_LTC.PerformClick(),
                Function(dlg)
                    ' The term is set on the dialog's toolbar before the class node is chosen;
                    ' optKhoa and the ticked row then decide what Add writes.
                    dlg.EssToolBarTC1.cmbKy_dang_ky.ComboBox.SelectedValue = d.Ky
                    A2.DuLieuA2.ChonNut(dlg.trvLop.trvLop, NutLop())
                    dlg.optKhoa.Checked = True
                    CType(dlg.grvHocPhan.DataSource, DataView).Cast(Of DataRowView).First(Function(r) CInt(r("ID_lop_tc")) = lop)("Chon") = True
                    dlg.cmdAdd.PerformClick()
                    ' The count is taken inside the callback because the removal below runs before
                    ' the dialog closes; sau_them starts at -1, so a skipped callback fails.
                    sau_them = DuLieuA1.Dem(SQL, lop, d.ID_lop)
                    CType(dlg.grvHocPhanChon.DataSource, DataView).Cast(Of DataRowView).First(Function(r) CInt(r("ID_lop_tc")) = lop)("Chon") = True
                    dlg.cmdRemove.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            Assert.True(1 = sau_them, mdlMsg.ThongbaoCuoi)
            ' One scope row for the class after Add, and none after Remove.
            Assert.Equal(0, DuLieuA1.Dem(SQL, lop, d.ID_lop))
            f.Close()
        End Sub

        <Fact>
        Public Sub PhamViHaiLop_XemTheoHocPhan_BoChon()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "V2", 1), lop As Integer = LopDau(tc)
            ' A second class under the same ID_he, Khoa_hoc, ID_chuyen_nganh and ID_dt, so both
            ' classes fall under the node chosen below.
            Dim lop2 As Integer = Connect.Insert("INSERT INTO STU_Lop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, ID_dt) VALUES (?, ?, ?, ?, ?, ?)",
                                                 "Lớp " & d.Ma & "B", d.ID_he, d.ID_khoa, DuLieuA1.Khoa_hoc, d.ID_chuyen_nganh, d.ID_dt)
            Const SQL As String = "SELECT COUNT(*) FROM PLAN_PhamViDangKyLop_TC WHERE ID_lop_tc=? AND ID_lop IN (?, ?)"
            Dim kq As New List(Of Integer)
            Dim f = d.MoKeHoach()
            A2.DuLieuA2.TraLoi(Of lorlaVia_PhamViDangKyLop)(Sub() f.cmdAsign_LTC.PerformClick(),
                Function(dlg)
                    dlg.EssToolBarTC1.cmbKy_dang_ky.ComboBox.SelectedValue = d.Ky
                    ' The key has only the first three parts of NutLop, choosing the level above
                    ' the classes, so one add covers both d.ID_lop and lop2.
                    A2.DuLieuA2.ChonNut(dlg.trvLop.trvLop, d.ID_he & "#" & DuLieuA1.Khoa_hoc & "#" & d.ID_chuyen_nganh)
                    dlg.optKhoa.Checked = True
                    ' optShowHP is toggled on and then off. The row is then ticked by ID_mon_tc,
                    ' and the add must give one scope row per class, 2 in all.
                    dlg.optShowHP.Checked = True : dlg.optShowHP.Checked = False
                    CType(dlg.grvHocPhan.DataSource, DataView).Cast(Of DataRowView).First(Function(r) CInt(r("ID_mon_tc")) = tc)("Chon") = True
                    dlg.cmdAdd.PerformClick()
                    kq.Add(DuLieuA1.Dem(SQL, lop, d.ID_lop, lop2))
                    ' Every row in the chosen list is ticked, so Remove must take both scope rows
                    ' away, giving 0.
                    For Each r As DataRowView In CType(dlg.grvHocPhanChon.DataSource, DataView)
                        r("Chon") = True
                    Next
                    dlg.cmdRemove.PerformClick()
                    kq.Add(DuLieuA1.Dem(SQL, lop, d.ID_lop, lop2))
                    dlg.Close()
                    Return False
                End Function)
            Assert.True({2, 0}.SequenceEqual(kq), String.Join(",", kq) & " " & mdlMsg.ThongbaoCuoi)
            f.Close()
        End Sub

        <Fact>
        Public Sub GanLop_VaDangKyCaLop()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "H", 1), lop As Integer = LopDau(tc)
            Dim sv1 As Integer = d.SinhVien("H1"), sv2 As Integer = d.SinhVien("H2")
            Dim f = d.MoKeHoach()
            ' GAN counts links from lop to the test's class; DK counts how many of the two
            ' students are registered in lop.
            Const GAN As String = "SELECT COUNT(*) FROM PLAN_LopTinChiGanLopHanhChinh_TC WHERE ID_lop_tc=? AND ID_lop=?"
            Const DK As String = "SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv IN (?, ?)"
            Dim kq As New List(Of Integer)
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_GanChoLop)(Sub() f.cmdAsign_LHC.PerformClick(),
                Function(dlg)
                    A2.DuLieuA2.ChonNut(dlg.TreeViewLop1.trvLop, NutLop())
                    CType(dlg.grvHocPhan.DataSource, DataView).Cast(Of DataRowView).First(Function(r) CInt(r("ID_lop_tc")) = lop)("Chon") = True
                    ' Add must create one link (kq 1); ticking the row in grvHocPhanDangKy and
                    ' saving must then register both students (kq 2).
                    dlg.btnAdd.PerformClick()
                    kq.Add(DuLieuA1.Dem(GAN, lop, d.ID_lop))
                    Dim dv As DataView = dlg.grvHocPhanDangKy.DataSource
                    dv.Cast(Of DataRowView).First(Function(r) CInt(r("ID_lop_tc")) = lop)("Chon") = True
                    dlg.cmdSave.PerformClick()
                    kq.Add(DuLieuA1.Dem(DK, lop, sv1, sv2))
                    ' btnDelete must remove the registrations (kq 0), and btnRemove then the link
                    ' (kq 0), giving {1, 2, 0, 0}.
                    dlg.btnDelete.PerformClick()
                    kq.Add(DuLieuA1.Dem(DK, lop, sv1, sv2))
                    dlg.btnRemove.PerformClick()
                    kq.Add(DuLieuA1.Dem(GAN, lop, d.ID_lop))
                    dlg.Close()
                    Return False
                End Function)
            Assert.True({1, 2, 0, 0}.SequenceEqual(kq), String.Join(",", kq) & " " & mdlMsg.ThongbaoCuoi)
            f.Close()
        End Sub

        <Fact>
        Public Sub PhamViHocPhan()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "S", 1)
            Dim f = d.MoKeHoach()
            A2.DuLieuA2.TraLoi(Of lorlaVia_PhamViDangKyHocPhan)(Sub() f.cmdAsign_HPTC.PerformClick(),
                Function(dlg)
                    dlg.cmbKy_dang_ky.SelectedValue = d.Ky
                    dlg.cmbID_he.SelectedValue = d.ID_he : dlg.cmbKhoa_hoc.SelectedValue = DuLieuA1.Khoa_hoc
                    ' Faculty, major and the third combo are set to 0, so the scope is saved for
                    ' the whole of ID_he and Khoa_hoc.
                    dlg.cmbID_khoa.SelectedValue = 0 : dlg.cmbID_nganh.SelectedValue = 0 : dlg.cmbID_chuyen_nganh.SelectedValue = 0
                    Dim dt As DataTable = dlg.grdHocPhan.DataSource
                    ' The course is ticked through the table behind the grid; DataTable.Select
                    ' ignores any view filter.
                    dt.Select("ID_mon_tc=" & tc)(0)("Chon") = True
                    dlg.cmdSave.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            ' The sum of the three ids is 0 when all of them were saved as 0.
            Assert.Equal(0, DuLieuA1.Dem("SELECT ID_khoa + ID_nganh + ID_chuyen_nganh FROM PLAN_PhamViDangKy_TC WHERE ID_mon_tc=? AND ID_he=? AND Khoa_hoc=?", tc, d.ID_he, DuLieuA1.Khoa_hoc))
            f.Close()
        End Sub

        <Fact>
        Public Sub ThoiKhoaBieuPhong()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "B", 1)
            ' The scheduler object is built for the term and used directly to place tc's first
            ' class before the form is opened.
            Dim plan As New Scheduling_Bussines(d.Ky)
            ' idx_sk of the first listed class is the key that UpdateTKB takes.
            Dim sk As Integer = CInt(plan.DanhSachLopTinChi(tc).Rows(0)("idx_sk"))
            plan.UpdateTKB(sk, 0, 2, 0, 2, d.ID_phong, d.ID_cb)
            Dim f = d.MoKeHoach()
            f.cmdThongKe_PH.PerformClick()
            ' The button shows the room timetable form without waiting on it, so the form is found
            ' among Application.OpenForms; Single fails unless exactly one is open.
            Dim tkb = Application.OpenForms.OfType(Of lorlaVia_XemThoiKhoaBieuPhongHoc).Single
            tkb.cmbDoi_tuong.SelectedValue = d.ID_phong
            Dim dt As DataTable = tkb.grdTKB.DataSource
            ' The class entry must appear in row 2 of the Thứ 4 column, starting with the course
            ' code and group "(N01)", and row 3 of that column must be empty.
            Assert.StartsWith("B" & d.Ma & " (N01)", dt.Rows(2)("Thứ 4").ToString)
            Assert.True(IsDBNull(dt.Rows(3)("Thứ 4")))
            tkb.Close() : f.Close()
        End Sub

        <Fact>
        Public Sub NhapDangKyTuExcel()
            Dim sv1 As Integer = d.SinhVien("I1"), sv2 As Integer = d.SinhVien("I2")
            ' Both rows give the same subject, group N01 and class K601, with F_SOTC 3 and F_TCHP
            ' 4.
            NhapDangKy("_dk.xls", {New String() {d.Ma & "I1", d.Ma & "M1", "3", "4", "N01", "", "K601"},
                                      New String() {d.Ma & "I2", d.Ma & "M1", "3", "4", "N01", "", "K601"}})
            ' The import must end with exactly "-" as the last message.
            Assert.Equal("-", mdlMsg.ThongbaoCuoi)
            ' The course code joins the subject code and TEN_LOP_TC with a hyphen: d.Ma & "M1" and
            ' "K601" give d.Ma & "M1-K601". He_so 4 comes from F_TCHP.
            Dim tc As Integer = DuLieuA1.Dem("SELECT ID_mon_tc FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND ID_mon=? AND Ky_hieu_lop_tc=? AND He_so=4", d.Ky, d.ID_mon, d.Ma & "M1-K601")
            Dim lop As Integer = DuLieuA1.Dem("SELECT ID_lop_tc FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=? AND STT_lop=1", tc)
            ' Both students must be in section 1 of that course.
            Assert.Equal(2, DuLieuA1.Dem("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv IN (?, ?)", lop, sv1, sv2))
        End Sub

        ''' <summary>One subject with two section groups and two credit counts on adjacent rows, then a subject code with an apostrophe.</summary>
        <Fact>
        Public Sub NhapDangKyTuExcel_HaiNhomVaMaCoNhay()
            Dim sv1 As Integer = d.SinhVien("J1"), sv2 As Integer = d.SinhVien("J2")
            Dim mon3 As Integer = d.MonHoc("M'3", 3, 45)
            ' Rows 1 and 2 share a subject but differ in class name. Rows 1 and 3 share subject
            ' and class name but differ in credit count. Row 4 uses the subject code with the
            ' apostrophe.
            NhapDangKy("_dk2.xls", {New String() {d.Ma & "J1", d.Ma & "M1", "3", "3", "N01", "", "K601"},
                                      New String() {d.Ma & "J2", d.Ma & "M1", "3", "3", "N01", "", "K602"},
                                      New String() {d.Ma & "J1", d.Ma & "M1", "2", "2", "N01", "", "K601"},
                                      New String() {d.Ma & "J2", d.Ma & "M'3", "3", "3", "N01", "", "K601"}})
            Dim kq As New List(Of Integer)
            ' Each entry is subject, code suffix, So_hoc_trinh and student. Every entry must match
            ' exactly one registration in section 1, so the same code with 3 and with 2 credits
            ' must be two courses.
            For Each x In {New Object() {d.ID_mon, "M1-K601", 3, sv1}, New Object() {d.ID_mon, "M1-K602", 3, sv2},
                           New Object() {d.ID_mon, "M1-K601", 2, sv1}, New Object() {mon3, "M'3-K601", 3, sv2}}
                kq.Add(DuLieuA1.Dem("SELECT COUNT(*) FROM STU_DanhSachLopTinChi ds INNER JOIN PLAN_LopTinChi_TC l ON ds.ID_lop_tc=l.ID_lop_tc" &
                                    " INNER JOIN PLAN_MonTinChi_TC m ON l.ID_mon_tc=m.ID_mon_tc WHERE m.Ky_dang_ky=? AND m.ID_mon=? AND m.Ky_hieu_lop_tc=?" &
                                    " AND m.So_hoc_trinh=? AND l.STT_lop=1 AND ds.ID_sv=?", d.Ky, x(0), d.Ma & x(1), x(2), x(3)))
            Next
            ' {1, 1, 1, 1} also shows that the apostrophe in "M'3" reached the stored course code
            ' unchanged.
            Assert.True({1, 1, 1, 1}.SequenceEqual(kq), String.Join(",", kq) & " " & mdlMsg.ThongbaoCuoi)
            Assert.Equal("-", mdlMsg.ThongbaoCuoi)
        End Sub

        ''' <summary>One group with two lecture sections: the first row names lab 2 ("K601.21"), the next no lab ("K601.01"), whose student stays out of lab 2.</summary>
        <Fact>
        Public Sub NhapDangKyTuExcel_LopThucHanhSo0()
            Dim sv1 As Integer = d.SinhVien("L1"), sv2 As Integer = d.SinhVien("L2")
            NhapDangKy("_dk3.xls", {New String() {d.Ma & "L1", d.Ma & "M1", "3", "3", "N01", "", "K601.21"},
                                      New String() {d.Ma & "L2", d.Ma & "M1", "3", "3", "N02", "", "K601.01"}})
            ' The part after the dot is not in the course code: both rows go to d.Ma & "M1-K601".
            Dim tc As Integer = DuLieuA1.Dem("SELECT ID_mon_tc FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND ID_mon=? AND Ky_hieu_lop_tc=?", d.Ky, d.ID_mon, d.Ma & "M1-K601")
            ' Student, section number, lab (1) or lecture (0): sv1 in lecture 1 and lab 2, sv2 in lecture 2 and not in lab 2.
            Dim kq As New List(Of Integer)
            For Each x In {New Object() {sv1, 1, 0}, New Object() {sv1, 2, 1}, New Object() {sv2, 2, 0}, New Object() {sv2, 2, 1}}
                ' (l.ID_lop_lt>0) gives 1 for a lab row and 0 for a lecture row, and is compared
                ' with the third value of each entry.
                kq.Add(DuLieuA1.Dem("SELECT COUNT(*) FROM STU_DanhSachLopTinChi ds INNER JOIN PLAN_LopTinChi_TC l ON ds.ID_lop_tc=l.ID_lop_tc" &
                                    " WHERE l.ID_mon_tc=? AND ds.ID_sv=? AND l.STT_lop=? AND (l.ID_lop_lt>0)=?", tc, x(0), x(1), x(2)))
            Next
            ' N01 and N02 place the students in lecture sections 1 and 2; only sv1, whose row
            ' names a lab, is in lab 2.
            Assert.True({1, 1, 1, 0}.SequenceEqual(kq), String.Join(",", kq) & " " & mdlMsg.ThongbaoCuoi)
            Assert.Equal("-", mdlMsg.ThongbaoCuoi)
        End Sub

        <Fact>
        Public Sub DangKyLopHanhChinh_VaHuy()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "D", 1), lop As Integer = LopDau(tc)
            Dim sv As Integer = d.SinhVien("D1")
            ' This test opens the list screen without the scope settings of MoDanhSach and sets
            ' only the round.
            Dim f As lorlaVia_LopHocPhanTinChi_DanhSach = A2.DuLieuA2.MoManHinh(Of lorlaVia_LopHocPhanTinChi_DanhSach)()
            A2.DuLieuA2.TraLoi(Of lorlaVia_MoHocKyDangKy)(Sub() f.cmdOpen_ky.PerformClick(),
                Function(dlg)
                    dlg.cmbHoc_ky.SelectedIndex = 0 : dlg.cmbNam_hoc.SelectedItem = d.Nam_hoc : dlg.cmbKy_dang_ky.SelectedValue = d.Ky
                    dlg.cmdOpen.PerformClick()
                    Return False
                End Function)
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            ' The list has a row per class, so the row is found by ID_lop_tc and its view index is
            ' used as the row handle.
            f.grvHocPhanTC.FocusedRowHandle = dv.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("ID_lop_tc")) = lop)
            Dim Enter = Sub(txt As TextBox)
                            ' Control.OnKeyDown is protected, so it is called by reflection to
                            ' raise the text box's KeyDown handlers as if Enter were pressed.
                            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(txt, {New KeyEventArgs(Keys.Enter)})
                        End Sub
            A2.DuLieuA2.TraLoi(Of frmEDU_DangKyTinChiChoLop)(Sub() f.cmdDangKy.PerformClick(),
                Function(dlg)
                    dlg.txtTen_lop.Text = "Lớp " & d.Ma
                    Enter(dlg.txtTen_lop)
                    ' Entering the class name must register the class's student in lop at once,
                    ' before any button is clicked.
                    Assert.Equal(1, DuLieuA1.Dem("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv=?", lop, sv))
                    dlg.grvDanhSach.FocusedRowHandle = 0
                    ' Row 0 of the dialog's list is the one student, and removing it must delete
                    ' the registration.
                    dlg.cmdRemove.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            Assert.Equal(0, DuLieuA1.Dem("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv=?", lop, sv))
            f.Close()
        End Sub

        <Fact>
        Public Sub DangKyLop_CoSinhVienDaDangKy_RoiDangKyLai()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "DL", 1), lop As Integer = LopDau(tc)
            Dim sv1 As Integer = d.SinhVien("K1"), sv2 As Integer = d.SinhVien("K2")
            ' sv2 is registered beforehand, so the first entry meets a class with one student
            ' already in lop.
            Connect.ExecuteSql("INSERT INTO STU_DanhSachLopTinChi (ID_sv, ID_lop_tc) VALUES (?, ?)", sv2, lop)
            Const DK As String = "SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv IN (?, ?)"
            Dim kq As New List(Of Integer)
            Dim f As lorlaVia_LopHocPhanTinChi_DanhSach = MoDanhSach()
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            f.grvHocPhanTC.FocusedRowHandle = dv.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("ID_lop_tc")) = lop)
            A2.DuLieuA2.TraLoi(Of frmEDU_DangKyTinChiChoLop)(Sub() f.cmdDangKy.PerformClick(),
                Function(dlg)
                    Dim NhapLop = Sub()
                                      dlg.txtTen_lop.Text = "Lớp " & d.Ma
                                      GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg.txtTen_lop, {New KeyEventArgs(Keys.Enter)})
                                      kq.Add(DuLieuA1.Dem(DK, lop, sv1, sv2))
                                  End Sub
                    ' The first entry must add nobody (kq 1, only sv2's row). The second, after
                    ' sv2's row is deleted, must register both (kq 2). The third, after row 0 is
                    ' removed, must restore two rows without a duplicate (kq 2).
                    NhapLop()
                    Connect.ExecuteSql("DELETE FROM STU_DanhSachLopTinChi WHERE ID_sv=?", sv2)
                    NhapLop()
                    dlg.grvDanhSach.FocusedRowHandle = 0
                    dlg.cmdRemove.PerformClick()
                    NhapLop()
                    dlg.Close()
                    Return False
                End Function)
            Assert.True({1, 2, 2}.SequenceEqual(kq), String.Join(",", kq) & " " & mdlMsg.ThongbaoCuoi)
            f.Close()
        End Sub

        <Fact>
        Public Sub DanhSach_HocPhanKhoa_KhongSuaDuoc()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "KL", 1), tc2 As Integer = d.HocPhan(d.ID_mon2, "KM", 1)
            ' Locked is set directly in the table, so only tc is locked and tc2 serves as the
            ' unlocked case.
            Connect.ExecuteSql("UPDATE PLAN_MonTinChi_TC SET Locked=1 WHERE ID_mon_tc=?", tc)
            Dim f As lorlaVia_LopHocPhanTinChi_DanhSach = MoDanhSach()
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            Dim g As DataGridView = f.grcHocPhanTC.Controls.OfType(Of DataGridView).First
            Dim kq As New List(Of Boolean)
            For Each id As Integer In {tc, tc2}
                ' Each course is focused on its He_so cell and ShowEditor is asked; the inner
                ' DataGridView reports whether an editor opened, and CancelEdit leaves it before
                ' the next course.
                f.grvHocPhanTC.FocusedRowHandle = dv.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("ID_mon_tc")) = id)
                f.grvHocPhanTC.FocusedColumn = f.colHe_so
                f.grvHocPhanTC.ShowEditor()
                kq.Add(g.IsCurrentCellInEditMode)
                g.CancelEdit()
            Next
            ' The locked tc must not open an editor and the unlocked tc2 must, giving {False,
            ' True}.
            Assert.True({False, True}.SequenceEqual(kq), String.Join(",", kq))
            f.Close()
        End Sub

        <Fact>
        Public Sub DanhSach_TaoNhieuHocPhan_HienCacLop()
            Dim f As lorlaVia_LopHocPhanTinChi_DanhSach = MoDanhSach()
            d.TaoHaiLop(Sub() f.cmdAdd_Multi_HPTC.PerformClick())
            Dim tc As Integer = DuLieuA1.Dem("SELECT ID_mon_tc FROM PLAN_MonTinChi_TC WHERE Ky_dang_ky=? AND ID_mon=?", d.Ky, d.ID_mon)
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            ' The list shows one row per class, so the number of rows with tc must equal the class
            ' rows the multi-create wrote for it.
            Assert.Equal(DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc), dv.Cast(Of DataRowView).Count(Function(x) CInt(x("ID_mon_tc")) = tc))
            f.Close()
        End Sub

        <Fact>
        Public Sub DanhSach_SuaHocPhan_GiuLoc()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "SL", 1), truong As Integer = d.HocPhan(d.ID_mon2, "ST", 1)
            ' With faculty, major and the third id at 0, truong no longer matches the major filter
            ' set by MoDanhSach.
            Connect.ExecuteSql("UPDATE PLAN_PhamViDangKy_TC SET ID_khoa=0, ID_nganh=0, ID_chuyen_nganh=0 WHERE ID_mon_tc=?", truong)
            Dim f As lorlaVia_LopHocPhanTinChi_DanhSach = MoDanhSach()
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            f.grvHocPhanTC.FocusedRowHandle = dv.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("ID_mon_tc")) = tc)
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_TaoLop)(Sub() f.cmdEdit_HPTC.PerformClick(),
                Function(dlg)
                    ' The edit dialog is closed without saving. The list afterwards must still be
                    ' filtered and show only tc.
                    dlg.Close()
                    Return False
                End Function)
            dv = f.grvHocPhanTC.DataSource
            Assert.Equal({tc}, dv.Cast(Of DataRowView).Select(Function(r) CInt(r("ID_mon_tc"))).ToArray)
            f.Close()
        End Sub

        <Fact>
        Public Sub PhanGiaoVien()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "GV", 1)
            Dim f = d.MoKeHoach()
            Dim luu As Boolean = False
            A2.DuLieuA2.TraLoi(Of lorlaVia_PhanGiaoVien)(Sub() f.cmdPhanGiaoVien.PerformClick(),
                Function(dlg)
                    Dim dt As DataTable = dlg.fgLop.DataSource
                    ' The row is found by subject name, and the teacher id and name are set
                    ' together in the grid's table before saving.
                    Dim r As DataRow = dt.Rows.Cast(Of DataRow).First(Function(x) x("Ten_mon").ToString = "Môn " & d.Ma & "M1")
                    r("ID_cb") = d.ID_cb : r("Ho_ten") = "GV " & d.Ma
                    dlg.cmdSave.PerformClick()
                    ' dlg.Save is read before Close and must be True after the save click.
                    luu = dlg.Save
                    dlg.Close()
                    Return False
                End Function)
            Assert.Equal(d.ID_cb, DuLieuA1.Dem("SELECT ID_cb FROM PLAN_LopTinChi_TC WHERE ID_mon_tc=?", tc))
            Assert.True(luu)
            f.Close()
        End Sub

        <Fact>
        Public Sub ThongKePhong_XuatExcel()
            Dim tc As Integer = d.HocPhan(d.ID_mon, "TP", 1)
            Dim plan As New Scheduling_Bussines(d.Ky)
            plan.UpdateTKB(CInt(plan.DanhSachLopTinChi(tc).Rows(0)("idx_sk")), 1, 0, 0, 3, d.ID_phong, 0)
            ' Set one second before now, so an export written during the test passes the
            ' write-time filter below even with coarse file times.
            Dim Luc As Date = Now.AddSeconds(-1)
            Dim f = d.MoKeHoach()
            A2.DuLieuA2.TraLoi(Of lorlaVia_KeHoachLopTinChiThongKePhong)(Sub() f.cmdThongKePhong.PerformClick(),
                Function(dlg)
                    dlg.cmbCa_hoc.SelectedIndex = 1
                    Dim dt As DataTable = dlg.fg.DataSource
                    Dim r As DataRow = dt.Select("ID_phong=" & d.ID_phong)(0)
                    ' Counts the Mondays from Tu_ngay to Den_ngay inclusive. For example, a 14-day
                    ' term starting on a Monday gives Range(0, 14) and 2 Mondays.
                    Dim Thu_hai As Integer = Enumerable.Range(0, (d.Den_ngay - d.Tu_ngay).Days + 1).Count(Function(i) d.Tu_ngay.AddDays(i).DayOfWeek = DayOfWeek.Monday)
                    ' Columns from index 2 to the last are summed for the room's row and must
                    ' equal four times that count, 8 in the example.
                    Assert.Equal(4 * Thu_hai, Enumerable.Range(2, dt.Columns.Count - 2).Sum(Function(c) CInt(r(c))))
                    dlg.cmdExportExcel.PerformClick()
                    dlg.Close()
                    Return False
                End Function)
            ' The export is looked for as an Export_*.xls file in the temp folder written since
            ' Luc.
            Assert.NotEmpty(IO.Directory.GetFiles(IO.Path.GetTempPath(), "Export_*.xls").Where(Function(p) IO.File.GetLastWriteTime(p) >= Luc))
            f.Close()
        End Sub

        <Fact>
        Public Sub SuaSuKien()
            Dim f As New lorlaVia_SuKienThayDoi
            ' The form is built and given the class object before ShowDialog, so the dialog takes
            ' Ca_hoc 1 and its other values from it.
            f.objLtc = New QuaroRex.MellaTra With {.Ten_lop_tc = "L1", .Ten_mon = "Môn", .ID_cb = d.ID_cb, .ID_phong = d.ID_phong, .Ca_hoc = 1, .So_sv_max = 40, .So_sv_min = 10, .So_tiet_tuan = 3}
            A2.DuLieuA2.TraLoi(Of lorlaVia_SuKienThayDoi)(Sub() f.ShowDialog(),
                Function(dlg)
                    Assert.Equal(1, CInt(dlg.cmbCa_hoc.SelectedValue))
                    dlg.txtSo_sv_max.Text = "60"
                    ' getValueFromUI must read 60 from the text box, while objLtc still holds the
                    ' original ID_cb before the save.
                    Assert.Equal(60, dlg.getValueFromUI().So_sv_max)
                    Assert.Equal(d.ID_cb, dlg.objLtc.ID_cb)
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            ' Thoat must be False after the save click.
            Assert.False(f.Thoat)
        End Sub

        <Fact>
        Public Sub ThemSuKienKhac()
            Dim plan As New Scheduling_Bussines(d.Ky)
            ' The form gets the same scheduler object that the timetable is read from afterwards.
            Dim f As New lorlaVia_ThemSuKienKhac(plan, d.ID_phong, 2, 1, 2, 4)
            A2.DuLieuA2.TraLoi(Of lorlaVia_ThemSuKienKhac)(Sub() f.ShowDialog(),
                Function(dlg)
                    dlg.txtNoi_dung.Text = "Họp " & d.Ma
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.True(f.Changed)
            ' The saved event row must hold Loai 2, Thu 1, Tiet 2 and So_tiet 3 for the room in
            ' this term.
            Assert.Equal(1, DuLieuA1.Dem("SELECT COUNT(*) FROM PLAN_SuKienNgoaiKhoa_TC WHERE Ky_dang_ky=? AND Loai=2 AND ID_doi_tuong=? AND Thu=1 AND Tiet=2 AND So_tiet=3", d.Ky, d.ID_phong))
            ' Reading the timetable through the same plan object must show the event text in row 3
            ' of the Thứ 3 column.
            Assert.Contains("Họp " & d.Ma, plan.ThoiKhoaBieu(2, d.ID_phong).Rows(3)("Thứ 3").ToString)
        End Sub
    End Class
End Namespace
