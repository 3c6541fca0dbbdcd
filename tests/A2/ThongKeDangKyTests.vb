Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>Registration statistics through lorlaVia_ThongKeDangKyTinChi_ as the start opens it.</summary>
    <Collection("GiaoDien")>
    Public Class ThongKeDangKyTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy, mID_mon_tc, mID_cb As Integer
        Private mLop() As Integer
        Private ReadOnly mSv(2) As Integer
        Private f As lorlaVia_ThongKeDangKyTinChi_

        Public Sub New()
            ' ThongKe later picks term 2, and the test expects the period combo to read "1".
            mKy = d.KyDangKy(1, 2)
            mID_mon_tc = d.HocPhan(mKy, "TK", 2, mLop)
            mID_cb = Connect.Insert("INSERT INTO PLAN_GiaoVien (Ma_cb, Ho_ten) VALUES (?, ?)", d.Ma, "GV " & d.Ma)
            ' Only the first section gets a teacher, whose name the statistics and the print must
            ' show.
            Connect.ExecuteSql("UPDATE PLAN_LopTinChi_TC SET ID_cb=? WHERE ID_lop_tc=?", mID_cb, mLop(0))
            ' Thu 2, Tiet 3, So_tiet 2, which the move dialog shows as "Thứ 4 (T4-5)".
            Connect.ExecuteSql("INSERT INTO PLAN_ThoiKhoaBieu_TC (ID_lop_tc, Thu, Tiet, So_tiet) VALUES (?, 2, 3, 2)", mLop(0))
            For i As Integer = 0 To 2
                mSv(i) = d.SinhVien("SV" & i)
                d.DangKy(mSv(i), mLop(0))
            Next
            ' Section 0 ends with three students and section 1 with one, mSv(0), who is in both.
            d.DangKy(mSv(0), mLop(1))
        End Sub

        ''' <summary>Opens the screen, picks the term and the test's cohort in the class tree, and runs the statistics.</summary>
        Private Function ThongKe() As DataView
            f = DuLieuA2.MoManHinh(Of lorlaVia_ThongKeDangKyTinChi_)()
            f.cmbNam_hoc.SelectedValue = Today.Year - 9
            f.cmbHoc_ky.SelectedValue = 2
            DuLieuA2.ChonNut(f.trvLop.trvLop, d.ID_he & "#61")
            ' The grid is filled only by this click, so its view is read afterwards.
            f.cmdThongKe.PerformClick()
            Return CType(f.grvDanhSach.DataSource, DataView)
        End Function

        Private Function Dong(ByVal v As DataView, ByVal ID_lop_tc As Integer) As DataRowView
            ' First throws if the section is not in the view, which fails the test.
            Return v.Cast(Of DataRowView).First(Function(r) CInt(r("ID_lop_tc")) = ID_lop_tc)
        End Function

        <Fact>
        Public Sub ThongKe_LopDu_LopThieu()
            Dim v = ThongKe()
            Assert.Equal("1", f.cmbKy_dang_ky.Text)
            Assert.Equal(2, v.Count)
            Assert.Equal(3, CInt(Dong(v, mLop(0))("So_sv_dang_ky")))
            Assert.Equal("GV " & d.Ma, Dong(v, mLop(0))("Ho_ten").ToString)
            ' The full-class option keeps section 0 with three students; the short-class option
            ' keeps section 1 with one.
            f.optLopDu.Checked = True
            Assert.Equal(1, v.Count)
            Assert.Equal(mLop(0), CInt(v(0)("ID_lop_tc")))
            f.optLopThieu.Checked = True
            Assert.Equal(1, v.Count)
            Assert.Equal(mLop(1), CInt(v(0)("ID_lop_tc")))
            f.Close()
        End Sub

        <Fact>
        Public Sub DoiLuaChon_SauLuaChonKhongCoLop_HienLaiCacLop()
            Dim v = ThongKe()
            f.optLopHuy.Checked = True
            ' No section is cancelled yet, so the cancelled list is empty; going back to all
            ' sections must show both again.
            Assert.Equal(0, v.Count)
            f.optLop.Checked = True
            Assert.Equal(2, v.Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub HuyLop_VaKhoiPhuc()
            Dim v = ThongKe()
            Dong(v, mLop(1))("Chon") = True
            ' The reason typed in the grid row is what the cancel stores in Ly_do.
            Dong(v, mLop(1))("Ly_do") = "Ít sinh viên"
            f.cmdHuy.PerformClick()
            Assert.True(CBool(Connect.Scalar("SELECT Huy_lop FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=?", mLop(1))))
            Assert.Equal("Ít sinh viên", Connect.Scalar("SELECT Ly_do FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=?", mLop(1)).ToString)
            ' The grid's source is read again after the cancel, and the cancelled section no
            ' longer appears in the current list.
            v = CType(f.grvDanhSach.DataSource, DataView)
            Assert.Equal(1, v.Count)
            f.optLopHuy.Checked = True
            ' In the cancelled list the only row is section 1, which is ticked to restore.
            v(0)("Chon") = True
            f.cmdKhoiPhuc_Huy.PerformClick()
            Assert.False(CBool(Connect.Scalar("SELECT Huy_lop FROM PLAN_LopTinChi_TC WHERE ID_lop_tc=?", mLop(1))))
            f.Close()
        End Sub

        <Fact>
        Public Sub ChuyenLop_SinhVienDaCoOLopDenKhongBiTrung()
            Dim v = ThongKe()
            Dong(v, mLop(0))("Chon") = True
            Dim thoi_khoa_bieu As String = ""
            DuLieuA2.TraLoi(Of lorlaVia_ThongKeDangKyTinChiChonLop)(Sub() f.cmdChuyenLop.PerformClick(),
                Function(dlg)
                    thoi_khoa_bieu = dlg.lblLop_tu.Text
                    ' A single target section is offered, section 1.
                    Assert.Equal(1, dlg.grdLop.Rows.Count)
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.Contains("Thứ 4 (T4-5)", thoi_khoa_bieu)
            Assert.Equal("Đã chuyển lớp sinh viên thành công", mdlMsg.ThongbaoCuoi)
            Assert.Equal(0, CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND Huy_dang_ky=0", mLop(0))))
            ' Three, not four: mSv(0) was already in section 1, so moving the three students of
            ' section 0 adds no second row for it.
            Assert.Equal(3, CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND Huy_dang_ky=0", mLop(1))))
            f.Close()
        End Sub

        <Fact>
        Public Sub In_A62_XuatExcel()
            Dim v = ThongKe()
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
            f.cmdPrint.PerformClick()
            Dim van_ban As String = DevExpress.XtraReports.UI.XtraReport.LastDocumentText
            Assert.Contains("THÔNG KÊ SỐ LƯỢNG SINH VIÊN ĐĂNG KÝ THEO LỚP TÍN CHỈ", van_ban)
            Assert.Contains("TK-" & d.Ma & " (N01)", van_ban)
            Assert.Contains("GV " & d.Ma, van_ban)
            ' The print's footer flag and size are not title lines.
            Assert.DoesNotContain(vbLf & "True" & vbLf, vbLf & van_ban.Replace(vbCr, ""))
            ' One second earlier, so that the export file's write time is not missed through
            ' timestamp rounding.
            Dim truoc As Date = Now.AddSeconds(-1)
            f.cmdExportExcel.PerformClick()
            ' The export holds the second section as well, not just the first.
            Assert.Contains("TK-" & d.Ma & " (N02)", DuLieuA2.TepXuatMoiNhat(truoc))
            f.Close()
        End Sub
    End Class
End Namespace
