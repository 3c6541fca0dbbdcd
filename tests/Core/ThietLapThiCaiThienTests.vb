Imports CalviNo
Imports ESSConnect

''' <summary>
''' Improvement-exam registration windows, through the screen as the start opens it.
''' </summary>
<Collection("GiaoDien")>
Public Class ThietLapThiCaiThienTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts just after the constructor
    ''' has deleted this year's rows.
    ''' </summary>
    Private ReadOnly mNam_hoc As String

    Public Sub New()
        Start.KhoiTao()
        mdlMsg.TuDongTraLoi = MsgBoxResult.Yes
        ' The oldest school year the combos offer; these tests own its rows.
        mNam_hoc = (Today.Year - 10) & "-" & (Today.Year - 9)
        ' Because of this delete, a test can count exact numbers. LietKe_LocTheoHocKy expects 2
        ' rows because no row from an earlier test survives.
        Connect.ExecuteSql("DELETE FROM PLAN_tochucthiquydinhdangky WHERE Nam_hoc=?", mNam_hoc)
    End Sub

    Private Sub ThemKy(ByVal Hoc_ky As Integer)
        ' Each row starts with Cho_dang_ky 0 and both dates set to now. Only ChoDangKy_ChiMotKy
        ' later sets the flag, to 1 on term 1.
        Connect.ExecuteSql("INSERT INTO PLAN_tochucthiquydinhdangky (Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay, Cho_dang_ky) VALUES (?, ?, NOW(), NOW(), 0)", Hoc_ky, mNam_hoc)
    End Sub

    Private Function MoManHinh() As lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach
        Dim main As New lorlaVia_Main
        main.Show()
        ' CType throws if MoManHinh returns a form of another type, so a wrong name-to-screen
        ' mapping fails here rather than deeper in a test.
        Return CType(main.MoManHinh("lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach"), lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach)
    End Function

    Private Sub ChonDong(ByVal f As lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach, ByVal Hoc_ky As Integer)
        For Each r As DataGridViewRow In f.dgvDanhSach.Rows
            ' The match needs both the year and the term, because the grid may also list rows of
            ' other years. Xoa relies on the current cell picking the row that cmdDelete removes.
            If CStr(r.Cells("Nam_hoc").Value) = mNam_hoc AndAlso CInt(r.Cells("Hoc_ky").Value) = Hoc_ky Then
                f.dgvDanhSach.CurrentCell = r.Cells("Hoc_ky")
                Exit Sub
            End If
        Next
        ' If the row is missing, the test fails here instead of acting on whatever row was
        ' current.
        Throw New Exception("no row")
    End Sub

    <Fact>
    Public Sub LietKe_LocTheoHocKy()
        ThemKy(1)
        ThemKy(2)
        Dim f = MoManHinh()
        Dim dv As DataView = CType(f.dgvDanhSach.DataSource, DataView)
        ' ToTable copies the rows the view shows before the combos are set, so both rows this test
        ' added must be listed.
        Assert.Equal(2, dv.ToTable.Select("Nam_hoc='" & mNam_hoc & "'").Length)
        f.cmbHoc_ky.SelectedValue = 2
        ' The year combo takes the number that opens mNam_hoc (Today.Year - 10), not the year
        ' string.
        f.cmbNam_hoc.SelectedValue = Today.Year - 10
        ' This works only if the combos filter this same DataView instead of binding the grid to a
        ' new one.
        Assert.Equal(1, dv.Count)
        Assert.Equal(2, CInt(dv(0)("Hoc_ky")))
        f.Close()
    End Sub

    <Fact>
    Public Sub Them_KyMoi_VaTrung()
        Dim f = MoManHinh()
        Dim lan As Integer = 0
        ' The timer starts before the Add click and stops after it returns, so its Tick handler is
        ' what drives the dialog the click opens.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg = Application.OpenForms.OfType(Of lorlaVia_ThietLapThamSo_DangKyThiCaiThien).FirstOrDefault
                               If dlg Is Nothing OrElse Not dlg.Visible Then Exit Sub
                               lan += 1
                               ' lan counts the ticks that find the dialog visible. The first run
                               ' saves at lan 1. The second run starts at 1: it saves again at 2
                               ' (refused) and presses cmdClose at 3, so the click can return.
                               If lan > 2 Then dlg.cmdClose.PerformClick() : Exit Sub
                               dlg.cmbHoc_ky.SelectedValue = 3
                               dlg.cmbNam_hoc.SelectedValue = Today.Year - 10
                               dlg.dtpTu_ngay1.Checked = True
                               dlg.dtpDen_ngay1.Checked = True
                               ' The end date is set to the start plus 7 days, so the range keeps
                               ' its order whatever date the picker opens on.
                               dlg.dtpDen_ngay1.Value = dlg.dtpTu_ngay1.Value.AddDays(7)
                               dlg.cmdSave.PerformClick()
                           End Sub
        t.Start()
        f.cmdAdd.PerformClick()
        t.Stop()
        ' Exactly one row for term 3 shows the first save stored it once.
        Assert.Equal(1, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_tochucthiquydinhdangky WHERE Hoc_ky=3 AND Nam_hoc=?", mNam_hoc)))
        ' Adding the same term again is refused, and the dialog comes back until closed.
        lan = 1
        t.Start()
        f.cmdAdd.PerformClick()
        t.Stop()
        Assert.Equal("Thết lập đăng ký tín chỉ này đã được tạo rồi !", mdlMsg.ThongbaoCuoi)
        ' The count stays 1 next to the refusal message, so the duplicate was not stored.
        Assert.Equal(1, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_tochucthiquydinhdangky WHERE Hoc_ky=3 AND Nam_hoc=?", mNam_hoc)))
        f.Close()
    End Sub

    <Fact>
    Public Sub DongHopThoai_KhongLuu()
        Dim f = MoManHinh()
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg = Application.OpenForms.OfType(Of lorlaVia_ThietLapThamSo_DangKyThiCaiThien).FirstOrDefault
                               If dlg Is Nothing OrElse Not dlg.Visible Then Exit Sub
                               dlg.cmbHoc_ky.SelectedValue = 3
                               dlg.cmbNam_hoc.SelectedValue = Today.Year - 10
                               ' Closed by the window's own close box, not the close button.
                               dlg.Close()
                           End Sub
        t.Start()
        f.cmdAdd.PerformClick()
        t.Stop()
        ' No row exists for the year at all: closing without saving stored nothing, not even the
        ' term 3 the combos were set to.
        Assert.Equal(0, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_tochucthiquydinhdangky WHERE Nam_hoc=?", mNam_hoc)))
        f.Close()
    End Sub

    <Fact>
    Public Sub Xoa()
        ThemKy(1)
        ThemKy(2)
        Dim f = MoManHinh()
        ' Term 1 is selected, so the two counts below show the current row goes and term 2 stays.
        ChonDong(f, 1)
        f.cmdDelete.PerformClick()
        Assert.Equal(0, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_tochucthiquydinhdangky WHERE Hoc_ky=1 AND Nam_hoc=?", mNam_hoc)))
        Assert.Equal(1, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_tochucthiquydinhdangky WHERE Hoc_ky=2 AND Nam_hoc=?", mNam_hoc)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ChoDangKy_ChiMotKy()
        ThemKy(1)
        ThemKy(2)
        Connect.ExecuteSql("UPDATE PLAN_tochucthiquydinhdangky SET Cho_dang_ky=1 WHERE Hoc_ky=1 AND Nam_hoc=?", mNam_hoc)
        Dim f = MoManHinh()
        ChonDong(f, 2)
        f.cmdDangKy.PerformClick()
        ' This query has no year filter. One flagged row in the whole table, term 2, shows the
        ' flag moved from term 1 rather than being added.
        Dim dt As DataTable = Connect.Query("SELECT Hoc_ky, Cho_dang_ky FROM PLAN_tochucthiquydinhdangky WHERE Cho_dang_ky=1")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(2, CInt(dt.Rows(0)("Hoc_ky")))
        f.Close()
    End Sub
End Class
