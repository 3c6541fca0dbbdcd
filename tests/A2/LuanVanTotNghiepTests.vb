Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>Thesis enrolment through lorlaVia_DangKyLopHocPhanTinChi_LuanVanTotNghiep as the start opens it.</summary>
    <Collection("GiaoDien")>
    Public Class LuanVanTotNghiepTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy As Integer
        Private mLop() As Integer
        ''' <summary>
        ''' Bound 2 gives three elements, indices 0 to 2.
        ''' </summary>
        Private ReadOnly mSv(2) As Integer
        Private ReadOnly f As lorlaVia_DangKyLopHocPhanTinChi_LuanVanTotNghiep

        Public Sub New()
            mKy = d.KyDangKy(1, 1)
            d.HocPhan(mKy, "LV", 2, mLop)
            ' The comparison yields 1 only for the row of mKy and 0 for every other period in the
            ' table, so mKy becomes the only period open for registration.
            Connect.ExecuteSql("UPDATE PLAN_HocKyDangKy_TC SET Chon_dang_ky=(Ky_dang_ky=?)", mKy)
            For i As Integer = 0 To 2
                mSv(i) = d.SinhVien("LV" & i)
                ' Only the first two students get an approved graduation registration; the third
                ' is left out, so enrolling a whole section covers mSv(0) and mSv(1) but not
                ' mSv(2).
                If i < 2 Then Connect.ExecuteSql("INSERT INTO MARK_XetTotNghiep_DangKy (ID_sv, CoVan_duyet, SinhVien_duyet) VALUES (?, 1, 1)", mSv(i))
            Next
            f = DuLieuA2.MoManHinh(Of lorlaVia_DangKyLopHocPhanTinChi_LuanVanTotNghiep)()
        End Sub

        ''' <summary>
        ''' Ticks Chon on the row of the given section and unticks every other row, so exactly one
        ''' section is chosen.
        ''' </summary>
        Private Sub ChonLop(ByVal ID_lop_tc As Integer)
            Dim dv As DataView = CType(f.grvHocPhanTC.DataSource, DataView)
            For i As Integer = 0 To dv.Count - 1
                dv(i)("Chon") = (CInt(dv(i)("ID_lop_tc")) = ID_lop_tc)
            Next
        End Sub

        Private Function Co(ByVal ID_sv As Integer, ByVal ID_lop_tc As Integer) As Boolean
            ' True only when exactly one active registration exists: none, or a duplicate row,
            ' both give False.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_sv=? AND ID_lop_tc=? AND Huy_dang_ky=0", ID_sv, ID_lop_tc)) = 1
        End Function

        <Fact>
        Public Sub DangKySinhVienLuanVanVaoLop()
            ' HocPhan was asked for two sections, and both are listed.
            Assert.Equal(2, CType(f.grvHocPhanTC.DataSource, DataView).Count)
            ChonLop(mLop(0))
            f.cmdDangKy.PerformClick()
            Assert.True(Co(mSv(0), mLop(0)))
            Assert.True(Co(mSv(1), mLop(0)))
            Assert.False(Co(mSv(2), mLop(0)))
            ' Enrolling again updates the rows already there rather than adding copies.
            f.cmdDangKy.PerformClick()
            ' Still one row for each of the two students after the second enrolment.
            Assert.Equal(2, CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv IN (?, ?)", mLop(0), mSv(0), mSv(1))))
            Assert.Contains("CÓ ", f.grvDanhSach.ViewCaption)
            f.Close()
        End Sub

        <Fact>
        Public Sub DangKyMotSinhVien_QuaTimKiem()
            f.cmdDangKy_SV.PerformClick()
            ' Enrolling one student with no student chosen only shows this message.
            Assert.Equal("Bạn hãy chọn sinh viên để đăng ký", mdlMsg.ThongbaoCuoi)
            DuLieuA2.TraLoi(Of lorlaVia_TimKiemSinhVien)(Sub() f.btnSearch.PerformClick(),
                Function(dlg)
                    dlg.txtTu_khoa.Text = d.Ma & "LV2"
                    dlg.cmdTim.PerformClick()
                    dlg.cmdChon.PerformClick()
                    Return False
                End Function)
            ' The last message is passed as the failure text, so a failed search shows what the
            ' screen reported.
            Assert.True(d.Ma & "LV2" = f.txtMa_sv.Text, mdlMsg.ThongbaoCuoi)
            ChonLop(mLop(1))
            f.cmdDangKy_SV.PerformClick()
            Assert.True(Co(mSv(2), mLop(1)))
            ' After a single enrolment the name label is cleared.
            Assert.Equal("", f.lblHo_ten.Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub XoaDangKy()
            ChonLop(mLop(0))
            f.cmdDangKy.PerformClick()
            Dim dv As DataView = CType(f.grvDanhSach.DataSource, DataView)
            ' Only mSv(1) is ticked in the enrolled list, so the delete must leave mSv(0)
            ' registered.
            dv.Cast(Of DataRowView).First(Function(r) CInt(r("ID_sv")) = mSv(1))("Chon") = True
            f.cmdDelete.PerformClick()
            Assert.Equal("Xóa đăng ký học phần của sinh viên thành công.", mdlMsg.ThongbaoCuoi)
            Assert.True(Co(mSv(0), mLop(0)))
            Assert.False(Co(mSv(1), mLop(0)))
            f.Close()
        End Sub
    End Class
End Namespace
