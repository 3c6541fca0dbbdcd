' Checks the yearly mark summary screen against marks the test adds for its own students. Each
' test opens the form, sets the school year, and then selects the class whose node text contains
' "Lớp " plus d.Ma. To find that node it takes the private _trvLop tree out of TreeViewLop by
' reflection and searches it breadth first. Only after that does it read the grid's bound
' DataTable and the text each print click leaves in XtraReport.LastDocumentText.
Namespace C
    ''' <summary>The yearly mark summary screen as a user drives it, on rows the test adds.</summary>
    <Collection("GiaoDien")>
    Public Class ManHinhDiemNamHocTests
        ''' <summary>
        ''' xUnit builds a new instance for every test, so each test gets its own DuLieuC and its
        ''' own d.Ma prefix.
        ''' </summary>
        Private ReadOnly d As New DuLieuC

        Public Sub New()
            ' Set in the constructor so it holds before any print click in every test of the
            ' class.
            DevExpress.XtraReports.UI.XtraReport.ShowWindows = False
        End Sub

        <Fact>
        Public Sub TongHop_PhanLoai_In()
            Dim a As Integer = d.SinhVien("YA"), b As Integer = d.SinhVien("YB")
            Dim m As Integer = d.Mon("Y1", 3)
            ' Both marks fall in 2019-2020, one in term 1 and one in term 2, so both students
            ' appear in that year's summary.
            d.Diem(a, m, 1, "2019-2020", 9.1) : d.Diem(b, m, 2, "2019-2020", 2)
            Dim f As New CalviNo.lorlaVia_TongHop_DiemNamHoc
            f.Show()
            f.cmbNam_hoc.Text = "2019-2020"
            ' If the private field is renamed, GetField returns Nothing and GetValue throws
            ' NullReferenceException.
            Dim trv As TreeView = CType(f.TreeViewLop.GetType().GetField("_trvLop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.TreeViewLop), TreeView)
            Dim q As New Queue(Of TreeNode)(trv.Nodes.Cast(Of TreeNode))
            While q.Count > 0
                Dim n As TreeNode = q.Dequeue()
                ' The first node in breadth-first order that matches wins. If none matches,
                ' nothing is selected and the row count below fails.
                If n.Text.Contains("Lớp " & d.Ma) Then trv.SelectedNode = n : Exit While
                For Each c As TreeNode In n.Nodes : q.Enqueue(c) : Next
            End While
            Dim dt As DataTable = CType(f.fgTongHopKy.DataSource, DataTable)
            ' Exactly two rows are expected, so the class must hold only the students this test
            ' added.
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("Xuất sắc", dt.Select("ID_sv=" & a)(0)("Xep_loai"))
            ' b's single mark of 2 must count as one subject in So_mon_no.
            Assert.Equal(1, CInt(dt.Select("ID_sv=" & b)(0)("So_mon_no")))
            Dim lop As DataTable = Nothing
            Dim h As EventHandler = Nothing
            ' lop is read right after the click, so the test relies on the click not returning
            ' until this handler has read the grid and closed the window.
            h = Sub(s, e)
                    Dim p As CalviNo.lorlaVia_PhanLoaiHocTap_Lop = Application.OpenForms.OfType(Of CalviNo.lorlaVia_PhanLoaiHocTap_Lop).FirstOrDefault
                    ' Idle can fire before the window exists or is shown, in which case the
                    ' handler waits for a later Idle.
                    If p Is Nothing OrElse Not p.Visible Then Exit Sub
                    ' The handler removes itself first so it runs once; h is declared as Nothing
                    ' beforehand so the lambda can refer to itself.
                    RemoveHandler Application.Idle, h
                    lop = CType(p.grdPhanLoai.DataSource, DataTable)
                    p.Close()
                End Sub
            AddHandler Application.Idle, h
            f.cmdPhanLoai_Lop.PerformClick()
            Assert.Equal(1, CInt(lop.Rows(0)("Kém")))
            ' Cleared before each print so that the Contains check sees only the text of this
            ' click.
            DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
            f.cmdPrint1.PerformClick()
            Assert.Contains(d.Ma & "YA", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            ' Mẫu 3 with only "Điểm 10" ticked prints each subject's mark of the year.
            DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
            f.cmdPrint31.PerformClick()
            ' Cells are joined by " | ", and this sequence is a's grade, 0 in the next cell, and
            ' the 9.1 mark.
            Assert.Contains("Xuất sắc | 0 | 9.1", DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
            f.cmdPrint_THKQHT.PerformClick()
            Assert.Contains("Lớp " & d.Ma, DevExpress.XtraReports.UI.XtraReport.LastDocumentText)
            f.Close()
        End Sub

        <Fact>
        Public Sub InThanhPhan_MonKhongTinhTBCHT()
            Dim a As Integer = d.SinhVien("ZA")
            Dim k As Integer = d.Mon("ZK", 2), m As Integer = d.Mon("ZM", 3)
            ' Flags ZK as outside TBCHT for d.ID_dt before any marks are added.
            ESSConnect.Connect.ExecuteSql("UPDATE PLAN_ChuongTrinhDaoTaoChiTiet SET Khong_tinh_TBCHT = 1 WHERE ID_dt = ? AND ID_mon = ?", d.ID_dt, k)
            d.Diem(a, k, 1, "2018-2019", 5.5) : d.Diem(a, m, 1, "2018-2019", 8.2)
            Dim g As New CalviNo.lorlaVia_TongHop_DiemNamHoc
            g.Show()
            g.cmbNam_hoc.Text = "2018-2019"
            g.chkThanh_phan.Checked = True
            Dim trv As TreeView = CType(g.TreeViewLop.GetType().GetField("_trvLop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(g.TreeViewLop), TreeView)
            Dim q As New Queue(Of TreeNode)(trv.Nodes.Cast(Of TreeNode))
            While q.Count > 0
                Dim n As TreeNode = q.Dequeue()
                If n.Text.Contains("Lớp " & d.Ma) Then trv.SelectedNode = n : Exit While
                For Each c As TreeNode In n.Nodes : q.Enqueue(c) : Next
            End While
            ' Each layout with components: ZK, outside TBCHT, keeps an empty column of its own, and
            ' ZM's components, exam and average stay under ZM.
            For Each b As DevExpress.XtraBars.BarButtonItem In {g.cmdPrint31, g.cmdPrint3, g.cmdPrint1}
                DevExpress.XtraReports.UI.XtraReport.LastDocumentText = ""
                b.PerformClick()
                ' Splitting on both CRLF and LF handles either line ending.
                Dim dong() As String = DevExpress.XtraReports.UI.XtraReport.LastDocumentText.Split({vbCrLf, vbLf}, StringSplitOptions.None)
                ' If no line starts with "STT |", FindIndex gives -1 and dong(tren) throws.
                Dim tren As Integer = Array.FindIndex(dong, Function(x) x.StartsWith("STT |"))
                Dim i As Integer = Array.IndexOf(dong(tren).Split({" | "}, StringSplitOptions.None), "Môn ZK")
                ' ZK's cell in the first data row must be blank even though ZA has 5.5 in ZK. On
                ' failure the message shows the button name and the row.
                Assert.True(dong(tren + 1).Split({" | "}, StringSplitOptions.None)(i).Trim = "", b.Name & ": " & dong(tren + 1))
            Next
            g.Close()
        End Sub
    End Class
End Namespace
