' Tests prints and exports on several screens. Each test first adds a student and its marks or
' records, opens a form, and calls private loaders or handlers by reflection where needed. Helpers
' then do the clicking: ChonLop checks and selects the test's class node, VanBan returns the text
' one print click leaves in XtraReport.LastDocumentText, and TepXuat returns the Export_*.xls file
' that one export click adds to the temp folder.
Imports ESSConnect

Namespace C
    ''' <summary>Prints and exports of the area's screens, on rows the tests add.</summary>
    <Collection("GiaoDien")>
    Public Class ManHinhInXuatTests
        ''' <summary>
        ''' xUnit makes a fresh instance per test, so each test has its own DuLieuC.
        ''' </summary>
        Private ReadOnly d As New DuLieuC

        Public Sub New()
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
        End Sub

        ''' <summary>
        ''' Clearing the text first means the result comes only from this click; a click that prints
        ''' nothing returns "".
        ''' </summary>
        Private Shared Function VanBan(ByVal item As DevExpress.XtraBars.BarItem) As String
            DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
            item.PerformClick()
            Return DevExpress.XtraReports.UI.XtraReport.LastDocumentText
        End Function

        ''' <summary>The workbook the click writes to the temp folder.</summary>
        Private Shared Function TepXuat(ByVal bam As Action) As String
            ' Snapshot of files already present, so an older export is never mistaken for this
            ' click's file.
            Dim truoc As New HashSet(Of String)(IO.Directory.GetFiles(IO.Path.GetTempPath(), "Export_*.xls"))
            bam()
            ' Returns the first new path, or Nothing when the click wrote no new file, which is
            ' what Assert.NotNull catches. A file that overwrites one of the same name is not
            ' counted.
            Return IO.Directory.GetFiles(IO.Path.GetTempPath(), "Export_*.xls").FirstOrDefault(Function(t) Not truoc.Contains(t))
        End Function

        ''' <summary>
        ''' Same breadth-first search as the yearly screen's tests, but it also ticks the node for
        ''' screens that read check boxes. If nothing matches, no class is picked.
        ''' </summary>
        Private Sub ChonLop(ByVal t As CalviNo.TreeViewLop)
            Dim trv As TreeView = CType(t.GetType().GetField("_trvLop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(t), TreeView)
            Dim q As New Queue(Of TreeNode)(trv.Nodes.Cast(Of TreeNode))
            While q.Count > 0
                Dim n As TreeNode = q.Dequeue()
                If n.Text.Contains("Lớp " & d.Ma) Then n.Checked = True : trv.SelectedNode = n : Exit Sub
                For Each c As TreeNode In n.Nodes : q.Enqueue(c) : Next
            End While
        End Sub

        <Fact>
        Public Sub BangDiem_InVaXuat()
            Dim sv As Integer = d.SinhVien("IN")
            Dim mon As Integer = d.Mon("P1", 3)
            d.Diem(sv, mon, 1, "2020-2021", 8.7)
            Dim f As New CalviNo.frmEDU_BangDiemChiTietSinhVien
            f.Show()
            f.txtMa_sv.Text = d.Ma & "IN"
            ' Load_BangDiem reads txtMa_sv, so the code is set first. If the private method is
            ' renamed, GetMethod returns Nothing and Invoke throws NullReferenceException.
            f.GetType().GetMethod("Load_BangDiem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
            f.grvHocPhanThi.FocusedRowHandle = 0
            ' The selection handler is called directly with row 0 focused, standing in for a user
            ' click.
            f.GetType().GetMethod("grvHocPhanThi_SelectionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.grvHocPhanThi, Nothing})
            Assert.NotNull(TepXuat(Sub() f.cmdExport.PerformClick()))
            For Each item As DevExpress.XtraBars.BarItem In {f.cmdPrint1, f.cmdPrint_BD, f.cmdPrint_DBC, f.cmdPrint_BGDT, f.cmdPrint_BGDH4, f.cmdPrint_BGTH4_Ky}
                ' Subject codes carry the d.Ma prefix, so each print must name P1.
                Assert.Contains(d.Ma & "P1", VanBan(item))
            Next
            f.Close()
            Dim cd As New CalviNo.frmEDU_ChuyenDiemChuyenNganh
            cd.Show()
            cd.txtMa_sv.Text = d.Ma & "IN"
            d.Diem(sv, d.Mon("P2", 2), 1, "2021-2022", 5.5)
            ' Runs after P1 and P2 are recorded but before P3, so only P3 keeps its program id.
            ESSConnect.Connect.ExecuteSql("UPDATE MARK_Diem_TC SET ID_dt = 0 WHERE ID_sv = ?", sv)
            d.Diem(sv, d.Mon("P3", 2), 1, "2021-2022", 6.5)
            cd.GetType().GetMethod("Load_BangDiem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cd, Nothing)
            cd.grvHocPhanThi.FocusedRowHandle = 1
            ' A click on the left grid leaves the transcript (grvDiem) and its export as designed.
            Assert.Same(cd.colTen_mon, cd.grvDiem.Columns("Ten_mon"))
            ' If no new workbook was written, the path is Nothing and Create fails.
            Dim sh = NPOI.SS.UserModel.WorkbookFactory.Create(TepXuat(Sub() cd.cmdExport.PerformClick())).GetSheetAt(0)
            ' Rows run from 0 to LastRowNum inclusive. Empty rows come back as Nothing, so ?.
            ' makes them count as no match.
            Assert.Contains(Enumerable.Range(0, sh.LastRowNum + 1), Function(i) sh.GetRow(i)?.Cells.Any(Function(c) c.ToString = "Môn P3"))
            Assert.Contains(d.Ma & "P2", VanBan(cd.cmdPrint_BD_Ky_TL))
            cd.Close()
        End Sub

        <Fact>
        Public Sub ChuyenDiem_InMoiKy_DiemTrungBinh_RenLuyen()
            Dim sv As Integer = d.SinhVien("TB")
            Dim a As Integer = d.Mon("TA", 3)
            Dim b As Integer = d.Mon("TB", 2)
            ' Term 1 of 2020-2021 holds TA 3, TB 8 and TC 2-credit 7; term 2 retakes TA with 7 and
            ' TB with 6.
            d.Diem(sv, a, 1, "2020-2021", 3)
            d.Diem(sv, b, 1, "2020-2021", 8)
            d.Diem(sv, d.Mon("TC", 2), 1, "2020-2021", 7)
            d.Diem(sv, a, 2, "2020-2021", 7)
            d.Diem(sv, b, 2, "2020-2021", 6)
            Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 2, '2020-2021', 82)", sv)
            Dim f As New CalviNo.frmEDU_ChuyenDiemChuyenNganh
            f.Show()
            f.txtMa_sv.Text = d.Ma & "TB"
            f.GetType().GetMethod("Load_BangDiem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
            ' Both term prints list the first term's subject too, not only the last term's.
            Assert.Contains(d.Ma & "TC", VanBan(f.cmdPrint_DBC))
            Assert.Contains(d.Ma & "TC", VanBan(f.cmdPrint_BD_Ky_TL))
            ' TA failed (3) then passed (7): passed average (8*2 + 7*2 + 7*3) / 7 after term 2.
            Assert.Contains("ĐTB Tích lũy (Thang 10): 7.29", VanBan(f.cmdPrint_BGDT))
            ' Term 2 average: TA 3 on 3 credits and TB's lower retake 2 on 2.
            Assert.Contains("ĐTB Học tập Kỳ: 2.6", VanBan(f.cmdPrint_BGTH4_Ky))
            ' Conduct 82 is graded "Tốt" on the whole-course transcript.
            Assert.Contains("Tốt", VanBan(f.cmdPrint_BD))
            f.Close()
        End Sub

        <Fact>
        Public Sub ThongKeTheoMon()
            Dim a As Integer = d.SinhVien("MA")
            d.SinhVien("MB")
            ' MB is added with no mark, so at the end only MA's row of 6 is expected.
            Dim mon As Integer = d.Mon("TA", 0)
            d.Diem(a, mon, 1, "2022-2023", 6)
            Dim f As New CalviNo.frmEDU_ThongKe_HocTap_TheoMon
            f.Show()
            Dim dv As DataView = CType(f.grvDanhSachHP.DataSource, DataView)
            Assert.True(dv.Cast(Of DataRowView).Any(Function(r) CInt(r("ID_mon")) = mon))
            ' The grid's row handle is taken as the position in the DataView, so the test relies
            ' on both having the same order.
            f.grvDanhSachHP.FocusedRowHandle = dv.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("ID_mon")) = mon)
            ChonLop(f.trvLop)
            ' Both lower limits are 5, which MA's mark of 6 clears.
            f.txtTuDiem_TOEIC.Text = "5" : f.txtTuDiem.Text = "5"
            Assert.Contains("Lớp " & d.Ma, VanBan(f.cmdPrint_Diem_TOEIC))
            Assert.NotNull(TepXuat(Sub() f.cmdExport_DS_Toeic.PerformClick()))
            ' The placeholder new row of the DataGridView is left out of the count.
            Assert.Equal(1, f.grdViewDiem.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            f.Close()
        End Sub

        <Fact>
        Public Sub XetLenLop_InVaXuat()
            Dim sv As Integer = d.SinhVien("CB")
            Dim x As New ESS.Bussines.DanhSachXetLenLop_Bussines
            ' Adds one review record for CB in term 2 of 2021-2022, which the prints below must
            ' list.
            x.Insert_XetLenLop_KhiTongHop(sv, 2, "2021-2022", 1, "TBCHT thấp", 10, 1.2, 12, 0.7, 1, "Năm thứ 2", "", 1.5, "", 1.2, 1.4, 2, 2, 5, 1, 12, 0, "01.0")
            Dim f As New CalviNo.frmEDU_XetLenLop_New
            f.Show()
            ChonLop(f.trvLop)
            ' The term and year are set after the class is picked and before cmdZ loads the list.
            f.cmbHoc_ky.Text = "2" : f.cmbNam_hoc.Text = "2021-2022"
            f.cmdZ.PerformClick()
            ' Row 0 is selected before the exports run.
            f.grvDanhSach_CB1.SelectRow(0)
            Assert.NotNull(TepXuat(Sub() f.cmdExport.PerformClick()))
            Assert.NotNull(TepXuat(Sub() f.cmdExport_All.PerformClick()))
            Assert.NotNull(TepXuat(Sub() f.cmdExportDS.PerformClick()))
            For Each item As DevExpress.XtraBars.BarItem In {f.cmdPrint_TH_CanhBao, f.cmdPrint_DS_CanhBao_KyXet, f.cmdTH_DSCB_2Lan, f.cmdPrint_THDS_CanhBao_Ky,
                                                             f.cmdPrint_HocTiep, f.cmdPrint_DSHocTiep_2Lan, f.btnPrint_CanhBao1,
                                                             f.cmdPrint_BXKQ_CB_HD, f.cmdPrint_DimynicColumns}
                ' item.Name in the message shows which print lacked the student code.
                Assert.True(VanBan(item).Contains(d.Ma & "CB"), item.Name)
            Next
            ' The level-2 and expulsion lists leave out a level-1 student.
            Assert.DoesNotContain(d.Ma & "CB", VanBan(f.btnPrint_CanhBao2))
            Assert.Contains("THÔI HỌC", VanBan(f.cmdPrint_CanhBao3))
            For Each item As DevExpress.XtraBars.BarItem In {f.cmdPrint2, f.cmdPrint_TKKyXet, f.cmdPrint_THCB_TheoKhoa}
                ' These three prints are checked only for the d.Ma prefix, not for the full
                ' student code.
                Assert.True(VanBan(item).Contains(d.Ma), item.Name)
            Next
            f.Close()
        End Sub

        <Fact>
        Public Sub DiemRenLuyen_InVaXuat()
            Dim sv As Integer = d.SinhVien("RX")
            ' A conduct total of 66 for term 1 of 2024-2025 is the only record the summary should
            ' pick up.
            Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 1, '2024-2025', 66)", sv)
            Dim f As New CalviNo.lorlaVia_TongHop_DiemRenLuyenNam
            f.Show()
            ChonLop(f.trvLop)
            f.cmbNam_hoc.Text = "2024-2025"
            ' The summary is built only after the class and year are set, and the print and export
            ' then work from its result.
            f.cmdTongHop.PerformClick()
            DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
            f.cmdPrint.PerformClick()
            Assert.Contains(d.Ma & "RX", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            ' Row 0 is selected before the export click.
            f.grvDanhSach.SelectRow(0)
            Assert.NotNull(TepXuat(Sub() f.cmdExport.PerformClick()))
            f.Close()
        End Sub
    End Class
End Namespace
