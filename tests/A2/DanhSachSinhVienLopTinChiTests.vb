Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>A section's students through lorlaVia_DanhSachSinhVien_LopTinChi as the start opens it.</summary>
    <Collection("GiaoDien")>
    Public Class DanhSachSinhVienLopTinChiTests
        Private ReadOnly d As New DuLieuA2
        Private ReadOnly mKy, mID_mon_tc As Integer
        Private mLop() As Integer
        Private ReadOnly mSv(1) As Integer
        ''' <summary>
        ''' MoLop stores the opened screen here so each test can reach its controls and close it.
        ''' Each call to MoLop replaces it.
        ''' </summary>
        Private f As lorlaVia_DanhSachSinhVien_LopTinChi

        Public Sub New()
            mKy = d.KyDangKy(1, 1)
            mID_mon_tc = d.HocPhan(mKy, "DS", 2, mLop)
            mSv(0) = d.SinhVien("An")
            mSv(1) = d.SinhVien("Binh")
            d.DangKy(mSv(0), mLop(0))
            d.DangKy(mSv(1), mLop(0))
            ' An keeps receipt 1 and Binh gets 0. ChonLop_DanhSach_LocDaNopHocPhi depends on this
            ' split.
            Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET ID_bien_lai=0 WHERE ID_sv=?", mSv(1))
            ' This is set before any print button is pressed. CacBanIn reads
            ' XtraReport.LastDocumentText rather than a shown report.
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
        End Sub

        Private Function MoLop(ByVal ID_lop_tc As Integer) As DataView
            ' The screen is opened through the main form. The section tree is then set to semester
            ' 1, the test year, the round, the course and the section. The grid's DataSource is
            ' the DataView of that section's students.
            f = DuLieuA2.MoManHinh(Of lorlaVia_DanhSachSinhVien_LopTinChi)()
            DuLieuA2.ChonLopTinChi(f.trvLopTinChi, 1, d.Nam_hoc, mKy, mID_mon_tc, ID_lop_tc)
            Return CType(f.grvDanhSach.DataSource, DataView)
        End Function

        Private Sub Chon(ByVal dv As DataView, ByVal ID_sv As Integer)
            ' First throws when the student is not in the view. The Chon column is what the delete
            ' and transfer buttons act on.
            dv.Cast(Of DataRowView).First(Function(r) CInt(r("ID_sv")) = ID_sv)("Chon") = True
        End Sub

        Private Function SoDangKy(ByVal ID_lop_tc As Integer) As Integer
            ' Only rows with Huy_dang_ky = 0 are counted. A removal therefore lowers this count
            ' whether the row is deleted or flagged as cancelled.
            Return CInt(Connect.Scalar("SELECT COUNT(*) FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND Huy_dang_ky=0", ID_lop_tc))
        End Function

        <Fact>
        Public Sub ChonLop_DanhSach_LocDaNopHocPhi()
            Dim dv = MoLop(mLop(0))
            Assert.Equal(2, dv.Count)
            Assert.Equal("TỔNG SỐ SINH VIÊN: 2", f.grvDanhSach.ViewCaption)
            ' With this option cleared, the list keeps only An, whose registration still has
            ' ID_bien_lai 1. The DataSource is read again after the change.
            f.optView_DKDThi.Checked = False
            dv = CType(f.grvDanhSach.DataSource, DataView)
            Assert.Equal(1, dv.Count)
            Assert.Equal(d.Ma & "An", dv(0)("Ma_sv").ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub XoaSinhVienDanhDau()
            Dim dv = MoLop(mLop(0))
            Chon(dv, mSv(1))
            ' The delete confirmation is answered Yes by mdlMsg.TuDongTraLoi, which DuLieuA2 set.
            f.cmdDelete.PerformClick()
            Assert.Equal(1, SoDangKy(mLop(0)))
            Assert.Equal(1, CType(f.grvDanhSach.DataSource, DataView).Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub ChuyenLop()
            Dim dv = MoLop(mLop(0))
            Chon(dv, mSv(0)) : Chon(dv, mSv(1))
            ' The transfer dialog is answered once. The first row of its course grid is ticked and
            ' Add is clicked, then False is returned so TraLoi stops answering.
            DuLieuA2.TraLoi(Of lorlaVia_DanhSachLopTinChi_New)(Sub() f.cmdChuyen_lop.PerformClick(),
                Function(dlg)
                    CType(dlg.grvHocPhan.DataSource, DataView)(0)("Chon") = True
                    dlg.cmdAdd.PerformClick()
                    Return False
                End Function)
            Assert.Equal("Chuyển lớp tín chỉ thành công.", mdlMsg.ThongbaoCuoi)
            ' Both ticked students leave section 1, and section 2 goes from 0 to 2 registrations.
            Assert.Equal(0, SoDangKy(mLop(0)))
            Assert.Equal(2, SoDangKy(mLop(1)))
            Assert.Equal(0, CType(f.grvDanhSach.DataSource, DataView).Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub CacBanIn()
            ' Only f is needed here; the returned view is not used.
            MoLop(mLop(0))
            f.cmdPrint_DanhSach.PerformClick()
            Assert.Contains(d.Ma & "Binh", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.cmdPrint_DSDiemDanh.PerformClick()
            Assert.Contains("BẢNG ĐIỂM DANH ĐỢT 1 - HỌC PHẦN MÔN DS", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.cmdPrint_KQTT.PerformClick()
            Assert.Contains(d.Ma & "An", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            ' The attendance sheets of the ticked sections, each under its own section's title.
            d.DangKy(mSv(0), mLop(1))
            ' Checking the course node ticks the course's sections for the "chosen" prints.
            f.trvLopTinChi.trvLop.Nodes.Cast(Of TreeNode).First(Function(n) CInt(CType(n.Tag, DataRow)("ID_mon_tc")) = mID_mon_tc).Checked = True
            f.cmdPrint_Chon_BTD.PerformClick()
            Assert.Contains("LỚP DS-" & d.Ma & " (N02)", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            ' This clears the text so the next Contains cannot pass on the previous report's text.
            DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
            f.cmdPrint_DS_TH.PerformClick()
            Assert.Contains(d.Ma & "An", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.Close()
        End Sub

        <Fact>
        Public Sub XuatExcel()
            MoLop(mLop(0))
            ' The time one second before the click lets TepXuatMoiNhat reject an older export file
            ' left in the temp folder.
            Dim truoc As Date = Now.AddSeconds(-1)
            f.cmdExport.PerformClick()
            Assert.Contains(d.Ma & "Binh", DuLieuA2.TepXuatMoiNhat(truoc))
            ' The checked sections of the round.
            f.trvLopTinChi.trvLop.Nodes.Cast(Of TreeNode).First(Function(n) CInt(CType(n.Tag, DataRow)("ID_mon_tc")) = mID_mon_tc).Checked = True
            ' The checked section IDs are joined by commas in section order.
            Assert.Equal(mLop(0) & "," & mLop(1), f.trvLopTinChi.dsID_lop_tc_checked)
            truoc = Now.AddSeconds(-1)
            f.cmdExport_DSChon.PerformClick()
            Dim txt As String = DuLieuA2.TepXuatMoiNhat(truoc)
            Assert.Contains("DANH SÁCH SINH VIÊN ĐĂNG KÝ HỌC PHẦN", txt)
            ' A row's cells are joined by ";": section code with (N01), course code, credits 3,
            ' then the student code.
            Assert.Contains("DS-" & d.Ma & " (N01);" & d.Ma & "DS;3;" & d.Ma & "An", txt)
            f.Close()
        End Sub

        <Fact>
        Public Sub NhapTuExcel()
            Dim sv As Integer = d.SinhVien("Cuong")
            ' The file name carries Ma, so workbooks from different runs do not share a name.
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "A2_" & d.Ma & ".xls")
            Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sh = wb.CreateSheet("DS")
            ' Row 0 holds the header MA_SV. Cuong is new, while An is already in section 1.
            sh.CreateRow(0).CreateCell(0).SetCellValue("MA_SV")
            sh.CreateRow(1).CreateCell(0).SetCellValue(d.Ma & "Cuong")
            sh.CreateRow(2).CreateCell(0).SetCellValue(d.Ma & "An")
            Using fs As New IO.FileStream(path, IO.FileMode.Create)
                wb.Write(fs)
            End Using
            MoLop(mLop(0))
            ' The import button is hidden on the screen; shown here to be pressed.
            f.cmdImport.Visible = True
            DuLieuA2.TraLoi(Of lorlaVia_NhapDanhSachLopTinChi_NhapExcel)(Sub() f.cmdImport.PerformClick(),
                Function(dlg)
                    dlg.MoTep(path)
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            ' 3 is An and Binh plus Cuong. An's row in the file does not add a second
            ' registration.
            Assert.Equal(3, SoDangKy(mLop(0)))
            Assert.Equal(3, CType(f.grvDanhSach.DataSource, DataView).Count)
            f.Close()
        End Sub

        <Fact>
        Public Sub KiemTraDangKy_DatLaiCoHocLai()
            ' An's earlier registration of the course makes this one a retake; Binh's is a first one.
            Dim ky_truoc As Integer = d.KyDangKy(2, 1)
            ' Round (2,1) is given key mKy - 100000, which is below the current round's key.
            Connect.ExecuteSql("UPDATE PLAN_HocKyDangKy_TC SET Ky_dang_ky=? WHERE Ky_dang_ky=?", mKy - 100000, ky_truoc)
            ' The inner Insert runs first and copies the course into that round with the same
            ' ID_mon. The outer Insert adds one section to that copy.
            Dim lop_cu As Integer = Connect.Insert("INSERT INTO PLAN_LopTinChi_TC (ID_mon_tc) SELECT ? FROM DUAL",
                Connect.Insert("INSERT INTO PLAN_MonTinChi_TC (Ky_dang_ky, ID_mon) SELECT ?, ID_mon FROM PLAN_MonTinChi_TC WHERE ID_mon_tc=?", mKy - 100000, mID_mon_tc))
            d.DangKy(mSv(0), lop_cu)
            ' Hoc_lai 1 and Mien_giam_hp 0 are preset for both students, so cmdZ has to recompute
            ' them. An should stay a retake, and Binh should get Hoc_lai 0 and Mien_giam_hp 1.
            Connect.ExecuteSql("UPDATE STU_DanhSachLopTinChi SET Hoc_lai=1, Mien_giam_hp=0 WHERE ID_lop_tc=?", mLop(0))
            MoLop(mLop(0))
            f.cmdZ.PerformClick()
            Assert.True(CBool(Connect.Scalar("SELECT Hoc_lai FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv=?", mLop(0), mSv(0))))
            Assert.False(CBool(Connect.Scalar("SELECT Hoc_lai FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv=?", mLop(0), mSv(1))))
            Assert.True(CBool(Connect.Scalar("SELECT Mien_giam_hp FROM STU_DanhSachLopTinChi WHERE ID_lop_tc=? AND ID_sv=?", mLop(0), mSv(1))))
            f.Close()
        End Sub
    End Class
End Namespace
