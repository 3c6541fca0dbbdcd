Imports ESSConnect

Namespace A2
    ''' <summary>Rows the A2 tests add: a programme, faculty, class and students; helpers to open screens and answer dialogs.</summary>
    Friend Class DuLieuA2
        ''' <summary>
        ''' These are set once in the constructor from the keys Connect.Insert returns.
        ''' </summary>
        Public ReadOnly ID_he, ID_khoa, ID_chuyen_nganh, ID_dt, ID_lop As Integer
        ''' <summary>
        ''' Every code built from Ma gets a random six-digit suffix, for example "A2123456An" for a
        ''' student, so rows from different instances do not collide.
        ''' </summary>
        Public ReadOnly Ma As String = "A2" & New Random().Next(100000, 999999)
        ''' <summary>The second oldest school year the combos offer; the A2 tests own its rows.</summary>
        Public ReadOnly Nam_hoc As String = (Today.Year - 9) & "-" & (Today.Year - 8)

        Public Sub New()
            ' Start.KhoiTao runs before any Connect call in this class.
            CalviNo.Start.KhoiTao()
            ' Message boxes get Yes automatically, so confirmations do not wait for a click.
            CalviNo.mdlMsg.TuDongTraLoi = MsgBoxResult.Yes
            ' This removes rounds of Nam_hoc left by earlier instances, so the tree offers only
            ' rounds this instance adds.
            Connect.ExecuteSql("DELETE FROM PLAN_HocKyDangKy_TC WHERE Nam_hoc=?", Nam_hoc)
            ID_he = Connect.Insert("INSERT INTO STU_He (Ma_he, Ten_he) VALUES (?, ?)", Ma, "Hệ " & Ma)
            ID_khoa = Connect.Insert("INSERT INTO STU_Khoa (Ma_khoa, Ten_khoa) VALUES (?, ?)", Ma, "Khoa " & Ma)
            ID_chuyen_nganh = Connect.Insert("INSERT INTO STU_ChuyenNganh (Ma_chuyen_nganh, Chuyen_nganh) VALUES (?, ?)", Ma, "CN " & Ma)
            ' Khoa_hoc 61 here matches the scope rows inserted by HocPhan and the "#61#" in the
            ' tree tags.
            ID_dt = Connect.Insert("INSERT INTO PLAN_ChuongTrinhDaoTao (ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, So_ky_hoc) VALUES (?, ?, 61, ?, 8)", ID_he, ID_khoa, ID_chuyen_nganh)
            ID_lop = Connect.Insert("INSERT INTO STU_Lop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, ID_dt) VALUES (?, ?, ?, 61, ?, ?)", "Lớp " & Ma, ID_he, ID_khoa, ID_chuyen_nganh, ID_dt)
        End Sub

        Public Function SinhVien(ByVal Ten As String) As Integer
            Dim id As Integer = Connect.Insert("INSERT INTO STU_HoSoSinhVien (Ma_sv, Ho_ten, Ho_dem, Ten, Ngay_sinh, Noi_sinh) VALUES (?, ?, 'Trần', ?, '2003-04-05', 'Huế')",
                                               Ma & Ten, "Trần " & Ten, Ten)
            ' Putting the student in ID_lop ties them to this programme, faculty and Khoa_hoc.
            Connect.ExecuteSql("INSERT INTO STU_DanhSach (ID_sv, ID_lop) VALUES (?, ?)", id, ID_lop)
            Return id
        End Function

        ''' <summary>A registration round (đợt) of the test's school year.</summary>
        Public Function KyDangKy(ByVal Dot As Integer, ByVal Hoc_ky As Integer) As Integer
            Return Connect.Insert("INSERT INTO PLAN_HocKyDangKy_TC (Dot, Hoc_ky, Nam_hoc) VALUES (?, ?, ?)", Dot, Hoc_ky, Nam_hoc)
        End Function

        ''' <summary>A course of a round, open to this programme, with its sections (So_sv_min 2, So_sv_max 40); returns ID_mon_tc.</summary>
        Public Function HocPhan(ByVal Ky_dang_ky As Integer, ByVal Ky_hieu As String, ByVal So_lop As Integer, ByRef ID_lop_tc() As Integer) As Integer
            Dim ID_mon As Integer = Connect.Insert("INSERT INTO MARK_MonHoc (Ky_hieu, Ten_mon, ID_khoa_nhap_diem) VALUES (?, ?, ?)", Ma & Ky_hieu, "Môn " & Ky_hieu, ID_khoa)
            ' Ky_hieu_lop_tc becomes Ky_hieu & "-" & Ma, for example "DS-A2123456". The reports
            ' print this with (N01) or (N02). Credits are 3.
            Dim ID_mon_tc As Integer = Connect.Insert("INSERT INTO PLAN_MonTinChi_TC (Ky_dang_ky, ID_mon, Ky_hieu_lop_tc, So_hoc_trinh) VALUES (?, ?, ?, 3)", Ky_dang_ky, ID_mon, Ky_hieu & "-" & Ma)
            ' This scope row names the programme and Khoa_hoc but no faculty.
            Connect.ExecuteSql("INSERT INTO PLAN_PhamViDangKy_TC (ID_mon_tc, ID_he, Khoa_hoc) VALUES (?, ?, 61)", ID_mon_tc, ID_he)
            ' ReDim replaces the caller's array with So_lop elements. With So_lop 0 the array is
            ' empty and the loop does not run.
            ReDim ID_lop_tc(So_lop - 1)
            For i As Integer = 0 To So_lop - 1
                ' STT_lop starts at 1, so So_lop 2 gives sections 1 and 2, printed as N01 and N02.
                ID_lop_tc(i) = Connect.Insert("INSERT INTO PLAN_LopTinChi_TC (ID_mon_tc, STT_lop, So_sv_min, So_sv_max) VALUES (?, ?, 2, 40)", ID_mon_tc, i + 1)
            Next
            Return ID_mon_tc
        End Function

        Public Sub DangKy(ByVal ID_sv As Integer, ByVal ID_lop_tc As Integer)
            ' Each registration starts with receipt 1 and amount 500000. Tests change ID_bien_lai
            ' afterwards where needed.
            Connect.ExecuteSql("INSERT INTO STU_DanhSachLopTinChi (ID_sv, ID_lop_tc, ID_bien_lai, So_tien) VALUES (?, ?, 1, 500000)", ID_sv, ID_lop_tc)
        End Sub

        ''' <summary>Opens a screen as the list of screens does.</summary>
        Public Shared Function MoManHinh(Of T As Form)() As T
            Dim main As New CalviNo.lorlaVia_Main
            main.Show()
            ' The screen is opened by its type name. CType throws if main returns a form of
            ' another type.
            Return CType(main.MoManHinh(GetType(T).Name), T)
        End Function

        ''' <summary>Runs action while answering each visible dialog of type D with tra_loi (until it returns False).</summary>
        Public Shared Sub TraLoi(Of D As Form)(ByVal action As Action, ByVal tra_loi As Func(Of D, Boolean))
            Dim xong As Boolean = False
            ' The timer ticks on the UI thread, including while a modal dialog opened by action
            ' runs its message loop. Every 50 ms it looks for a visible D.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim dlg As D = Application.OpenForms.OfType(Of D).FirstOrDefault
                                   If dlg Is Nothing OrElse Not dlg.Visible OrElse xong Then Exit Sub
                                   ' The timer is stopped while tra_loi clicks, so a tick cannot
                                   ' re-enter. After False, xong makes later ticks do nothing;
                                   ' after True, the next visible D is answered again.
                                   t.Stop()
                                   If Not tra_loi(dlg) Then xong = True
                                   t.Start()
                               End Sub
            t.Start()
            Try
                action()
            Finally
                ' Stopping in Finally keeps the timer from ticking after action ends or throws.
                t.Stop()
            End Try
        End Sub

        ''' <summary>Shows the round in the section tree and selects the node of the section (0: the course's node).</summary>
        Public Shared Sub ChonLopTinChi(ByVal trv As CalviNo.TreeViewLopTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Ky_dang_ky As Integer,
                                        ByVal ID_mon_tc As Integer, ByVal ID_lop_tc As Integer)
            trv.cmbHoc_ky.SelectedValue = Hoc_ky
            trv.cmbNam_hoc.SelectedValue = Nam_hoc
            ' The round is set last, after the semester and year it belongs to.
            trv.cmbKy_dang_ky.SelectedValue = Ky_dang_ky
            For Each n As TreeNode In trv.trvLop.Nodes
                ' Root tags are DataRows carrying ID_mon_tc, and child tags carry ID_lop_tc. If no
                ' node matches, nothing is selected and no error is raised.
                If CInt(CType(n.Tag, DataRow)("ID_mon_tc")) <> ID_mon_tc Then Continue For
                If ID_lop_tc = 0 Then trv.trvLop.SelectedNode = n
                For Each c As TreeNode In n.Nodes
                    If CInt(CType(c.Tag, DataRow)("ID_lop_tc")) = ID_lop_tc Then trv.trvLop.SelectedNode = c
                Next
            Next
        End Sub

        ''' <summary>The newest workbook the exports wrote to the temp folder, as text (cells by ";", rows by "|").</summary>
        Public Shared Function TepXuatMoiNhat(ByVal Sau As Date) As String
            ' The newest Export_*.xls by LastWriteTime is taken. If it was written before Sau, or
            ' none exists, the result is "".
            Dim tep As IO.FileInfo = New IO.DirectoryInfo(IO.Path.GetTempPath).GetFiles("Export_*.xls").OrderBy(Function(x) x.LastWriteTime).LastOrDefault
            If tep Is Nothing OrElse tep.LastWriteTime < Sau Then Return ""
            Using fs As New IO.FileStream(tep.FullName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim sh = NPOI.SS.UserModel.WorkbookFactory.Create(fs).GetSheetAt(0)
                ' Rows 0 to LastRowNum are all emitted. A missing row becomes an empty string, so
                ' row positions stay in place.
                Return String.Join("|", Enumerable.Range(0, sh.LastRowNum + 1).Select(Function(i) If(sh.GetRow(i) Is Nothing, "", String.Join(";", sh.GetRow(i).Cells.Select(Function(c) c.ToString)))))
            End Using
        End Function

        ''' <summary>Selects the first node (at any depth) whose Tag is the text given.</summary>
        Public Shared Sub ChonNut(ByVal trv As TreeView, ByVal Tag As String)
            Dim tat_ca As New List(Of TreeNode)
            Dim them As Action(Of TreeNodeCollection) = Nothing
            ' Nodes are gathered depth-first, each parent before its children. First therefore
            ' picks the earliest match in that order and throws if none matches.
            them = Sub(nodes)
                       For Each n As TreeNode In nodes
                           tat_ca.Add(n)
                           them(n.Nodes)
                       Next
                   End Sub
            them(trv.Nodes)
            trv.SelectedNode = tat_ca.First(Function(n) n.Tag IsNot Nothing AndAlso n.Tag.ToString = Tag)
        End Sub

        ''' <summary>Makes the grid row whose column has the value the current row.</summary>
        Public Shared Sub ChonDong(ByVal grd As DataGridView, ByVal cot As String, ByVal gia_tri As Object)
            For Each r As DataGridViewRow In grd.Rows
                ' Values are compared as text, and empty cells are skipped.
                If r.Cells(cot).Value IsNot Nothing AndAlso r.Cells(cot).Value.ToString = gia_tri.ToString Then
                    grd.CurrentCell = r.Cells(cot)
                    Exit Sub
                End If
            Next
            ' This is reached only when no row's cell matches the value.
            Throw New Exception("no row " & cot & "=" & gia_tri.ToString)
        End Sub
    End Class
End Namespace
