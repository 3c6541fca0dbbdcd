Imports CalviNo
Imports ESS.Bussines
Imports ESSConnect

Namespace A2
    ''' <summary>Section students through the registration classes.</summary>
    <Collection("GiaoDien")>
    Public Class DanhSachLopTinChiTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy, mID_mon_tc As Integer
        Private mLop() As Integer
        Private ReadOnly mSv(1) As Integer

        Public Sub New()
            mKy = d.KyDangKy(1, 1)
            mID_mon_tc = d.HocPhan(mKy, "DS", 2, mLop)
            mSv(0) = d.SinhVien("An")
            mSv(1) = d.SinhVien("Binh")
            d.DangKy(mSv(0), mLop(0))
            d.DangKy(mSv(1), mLop(0))
            ' An keeps ID_bien_lai 1 from DangKy, while Binh's registration is set to 0. This
            ' makes the two registrations differ in that column.
            Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET ID_bien_lai=0 WHERE ID_sv=?", mSv(1))
        End Sub

        <Fact>
        Public Sub LopDaDangKy_VaThoiKhoaBieu()
            ' This inserts one timetable row for section 1: day 1, period 0, three periods long.
            ' TKBLopDaDangKy should return it with So_tiet 3.
            Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, Thu, Tiet, So_tiet, Tu_ngay, Den_ngay) VALUES (?, 1, 0, 3, '2024-01-08', '2024-04-30')", mLop(0))
            Dim p As New PortalDangKyLopTinChi_Bussines
            Dim lop As DataTable = p.DanhSachLopDaDangKy(mSv(0), mKy, "")
            Assert.Equal(1, lop.Rows.Count)
            ' The expected 38 is So_sv_max 40 from HocPhan minus the two registrations on mLop(0).
            ' Binh is counted even though his ID_bien_lai is 0.
            Assert.Equal(38, CInt(lop.Rows(0)("Con_trong")))
            Dim tkb As DataTable = p.TKBLopDaDangKy(mSv(0), mKy, "")
            Assert.Equal(1, tkb.Rows.Count)
            Assert.Equal(3, CInt(tkb.Rows(0)("So_tiet")))
        End Sub

        ''' <summary>The course tree hosted on a form, started on the given round of semester 1.</summary>
        Private Function CayHocPhan(ByVal f As Form, ByVal Ky_dang_ky As Integer) As TreeViewMonTinChi
            ' The tree gets semester 1, the test's school year and the given round before it is
            ' added to the form and the form is shown.
            Dim trv As New TreeViewMonTinChi
            trv.ShowDialog(1, d.Nam_hoc, Ky_dang_ky)
            f.Controls.Add(trv)
            f.Show()
            Return trv
        End Function

        <Fact>
        Public Sub CayHocPhan_DotDangKyTheoHocKy()
            ' This creates a second round, in semester 2, holding one course. Semester 2 then has
            ' a round of its own to switch to.
            Dim lop2() As Integer = Nothing
            Dim ky2 As Integer = d.KyDangKy(1, 2)
            d.HocPhan(ky2, "HK2", 1, lop2)
            Dim f As New Form
            Dim trv As TreeViewMonTinChi = CayHocPhan(f, mKy)
            ' While semester 1 is selected, the round passed at startup stays current.
            Assert.Equal(mKy, trv.Ky_dang_ky)
            ' Semester 2 does not hold the startup round: its own round is taken.
            trv.cmbHoc_ky.SelectedValue = 2
            Assert.Equal(ky2, trv.Ky_dang_ky)
            Assert.Equal(ky2, CInt(trv.cmbKy_dang_ky.SelectedValue))
            f.Close()
        End Sub

        <Fact>
        Public Sub CayHocPhan_HocPhanMoChoHaiKhoa()
            ' The second faculty is coded Ma & "B", so it can't clash with the faculty DuLieuA2
            ' inserted under Ma.
            Dim khoa2 As Integer = Connect.Insert("INSERT INTO STU_Khoa (Ma_khoa, Ten_khoa) VALUES (?, ?)", d.Ma & "B", "Khoa B " & d.Ma)
            ' This adds a second scope row for the same course, programme and Khoa_hoc 61, but
            ' with ID_khoa set. The scope row from HocPhan has no ID_khoa, and its tag shows 0 in
            ' that place.
            Connect.ExecuteSql("INSERT INTO PLAN_PhamViDangKy_TC (ID_mon_tc, ID_he, Khoa_hoc, ID_khoa) VALUES (?, ?, 61, ?)", mID_mon_tc, d.ID_he, khoa2)
            Dim f As New Form
            Dim trv As TreeViewMonTinChi = CayHocPhan(f, mKy)
            ' The code descends two levels from the first root to reach the faculty groups. Two
            ' groups are expected: one for the scope without a faculty and one for khoa2.
            Dim khoa As TreeNodeCollection = trv.trvLop.Nodes(0).Nodes(0).Nodes
            Assert.Equal(2, khoa.Count)
            ' The section ends the first faculty's group and is listed again under the second.
            Assert.StartsWith(d.ID_he & "#61#0#" & mID_mon_tc & "#", CStr(khoa(0).Nodes.Cast(Of TreeNode).Single.Tag))
            Assert.StartsWith(d.ID_he & "#61#" & khoa2 & "#" & mID_mon_tc & "#", CStr(khoa(1).Nodes.Cast(Of TreeNode).Single.Tag))
            f.Close()
        End Sub
    End Class
End Namespace
