Imports ESSConnect

Namespace C
    ''' <summary>The transcript screens as a user drives them, on rows the tests add.</summary>
    <Collection("GiaoDien")>
    Public Class ManHinhBangDiemTests
        Private ReadOnly d As New DuLieuC

        Public Sub New()
            ' Report windows are switched off for every test of this class and are not turned back
            ' on here.
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
        End Sub

        Private Shared Sub Goi(ByVal f As Form, ByVal ten As String, ByVal ParamArray args() As Object)
            ' A non-public instance method is called by name, so handlers run without real key or
            ' mouse events. A wrong name makes GetMethod return Nothing, and the call then throws.
            f.GetType().GetMethod(ten, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, args)
        End Sub

        <Fact>
        Public Sub BangDiem_ChiTiet_InTheoKyTichLuy()
            Dim sv As Integer = d.SinhVien("BD")
            d.Diem(sv, d.Mon("G1", 3), 1, "2020-2021", 7.8)
            ' G1 is 7.8 on 3 credits in term 1; G2 is 6.2 on 2 credits in term 2.
            d.Diem(sv, d.Mon("G2", 2), 2, "2020-2021", 6.2)
            Dim f As New CalviNo.frmEDU_BangDiemChiTietSinhVien
            f.Show()
            f.txtMa_sv.Text = d.Ma & "BD"
            ' An Enter key is simulated so the student's subjects load.
            Goi(f, "txtMa_sv_KeyDown", f.txtMa_sv, New KeyEventArgs(Keys.Enter))
            Assert.Equal(2, f.grvHocPhanThi.RowCount)
            f.grvHocPhanThi.FocusedRowHandle = 1
            ' The selection handler is invoked by hand, since setting FocusedRowHandle from code
            ' is not relied on to fill grvDiem.
            Goi(f, "grvHocPhanThi_SelectionChanged", f.grvHocPhanThi, Nothing)
            ' Row 1 is G2, so its first-attempt average is 6.2.
            Assert.Equal(6.2, CDbl(f.grvDiem.GetRowCellValue(0, "TBCMH1")))
            f.cmdPrint_BD_Ky_TL.PerformClick()
            ' B (3) on 3 credits, C (2) on 2: accumulated 2.6 after term 2.
            Assert.Contains("ĐTBTL: 2.6", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.Close()
        End Sub

        <Fact>
        Public Sub In_RenLuyen_TichLuySauThiLai()
            Dim sv As Integer = d.SinhVien("TL")
            Dim mon As Integer = d.Mon("L1", 2)
            Dim id As Integer = d.Diem(sv, mon, 1, "2020-2021", 3)
            ' The failed L1 is retaken in term 2 with 8.
            Connect.ExecuteSql("INSERT INTO MARK_DiemThi_TC (ID_diem, Hoc_ky_thi, Nam_hoc_thi, Lan_thi, Diem_thi, TBCMH) VALUES (?, 2, '2020-2021', 2, 8, 8)", id)
            d.Diem(sv, d.Mon("L2", 3), 1, "2020-2021", 7)
            ' A conduct score of 85 is stored for term 1.
            Connect.ExecuteSql("INSERT INTO STU_DiemRenLuyen (ID_sv, Hoc_ky, Nam_hoc, Tong_diem) VALUES (?, 1, '2020-2021', 85)", sv)
            Dim f As New CalviNo.frmEDU_BangDiemChiTietSinhVien
            f.Show()
            f.txtMa_sv.Text = d.Ma & "TL"
            Goi(f, "txtMa_sv_KeyDown", f.txtMa_sv, New KeyEventArgs(Keys.Enter))
            f.cmdPrint1.PerformClick()
            ' The transcript carries the conduct score's grade.
            Assert.Contains("Tốt", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.cmdPrint_BGDT.PerformClick()
            ' The failed 3 never counted among the passed subjects: (7*3 + 8*2) / 5 = 7.4.
            Assert.Contains("ĐTB Tích lũy (Thang 10): 7.4", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.Close()
        End Sub

        <Fact>
        Public Sub ChuyenDiem_TuManHinh()
            Dim sv As Integer = d.SinhVien("CD")
            ' ID_dt 0 leaves the mark under another programme, so the screen lists it for moving.
            d.Diem(sv, d.Mon("K1", 2), 1, "2021-2022", 8, 0)
            Dim f As New CalviNo.frmEDU_ChuyenDiemChuyenNganh
            f.Show()
            f.txtMa_sv.Text = d.Ma & "CD"
            ' Load_BangDiem is called directly with no arguments after the student code is typed.
            Goi(f, "Load_BangDiem")
            Assert.Equal(1, f.grvHocPhanThi.RowCount)
            f.grvHocPhanThi.SetRowCellValue(0, "Chon", True)
            f.cmdChuyenDiem.PerformClick()
            ' After the move the student's only mark belongs to d.ID_dt.
            Assert.Equal(d.ID_dt, CInt(Connect.Scalar("SELECT ID_dt FROM MARK_Diem_TC WHERE ID_sv = ?", sv)))
            f.Close()
        End Sub
    End Class
End Namespace
