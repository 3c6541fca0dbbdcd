Imports ESSConnect

Namespace E
    ''' <summary>Rows the graduation tests add: a programme with one class, students, subjects and marks.</summary>
    Friend Class DuLieuE
        Inherits DuLieuLop

        Public Sub New()
            MyBase.New("E", 60, "2020-2024")
        End Sub

        ''' <summary>
        ''' The code is Ma followed by Ten, and the full name is "Nguyễn " plus Ten; tests find
        ''' students by these in exports and printed reports. The student is enrolled in this
        ''' instance's class and the new ID is returned.
        ''' </summary>
        Public Function SinhVien(ByVal Ten As String) As Integer
            Dim id As Integer = Connect.Insert("INSERT INTO STU_HoSoSinhVien (Ma_sv, Ho_ten, Ho_dem, Ten, Ngay_sinh, Noi_sinh) VALUES (?, ?, 'Nguyễn', ?, '2002-03-05', 'Hà Nội')",
                                               Ma & Ten, "Nguyễn " & Ten, Ten)
            Connect.ExecuteSql("INSERT INTO STU_DanhSach (ID_sv, ID_lop) VALUES (?, ?)", id, ID_lop)
            Return id
        End Function

        Public Function Mon(ByVal Ky_hieu As String, ByVal So_tc As Integer) As Integer
            ' The code is Ma plus Ky_hieu and the name is "Môn " plus Ky_hieu, which is how the
            ' printed reports show it.
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_MonHoc (Ky_hieu, Ten_mon, Ten_viet_tat) VALUES (?, ?, ?)", Ma & Ky_hieu, "Môn " & Ky_hieu, Ky_hieu)
            ' Puts the subject in the programme's plan for term 1. So_tc goes in as So_hoc_trinh,
            ' the weight that the tests' averages use.
            Connect.ExecuteSql("INSERT INTO PLAN_ChuongTrinhDaoTaoChiTiet (ID_dt, ID_mon, Ky_thu, So_hoc_trinh) VALUES (?, ?, 1, ?)", ID_dt, id, So_tc)
            Return id
        End Function

        ''' <summary>A subject mark with one exam attempt per mark given.</summary>
        Public Sub Diem(ByVal ID_sv As Integer, ByVal ID_mon As Integer, ByVal ParamArray TBCMH() As Double)
            ' Writes one mark row per call. Attempts are numbered from 1 in argument order, so
            ' Diem(sv, mon, 3, 6) stores attempt 1 = 3 and attempt 2 = 6. With no marks given,
            ' only the mark row is written.
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_Diem_TC (ID_sv, ID_mon, ID_dt, Hoc_ky, Nam_hoc) VALUES (?, ?, ?, 1, '2022-2023')", ID_sv, ID_mon, ID_dt)
            For i As Integer = 0 To TBCMH.Length - 1
                Connect.ExecuteSql("INSERT INTO MARK_DiemThi_TC (ID_diem, Lan_thi, TBCMH) VALUES (?, ?, ?)", id, i + 1, TBCMH(i))
            Next
        End Sub

        Public Sub TotNghiep(ByVal ID_sv As Integer, ByVal Nam_hoc As String, ByVal ID_xep_hang As Integer)
            ' Always round 1 with average 7.5 and rank text Khá; only the year and ID_xep_hang
            ' vary.
            Connect.ExecuteSql("INSERT INTO MARK_DanhSachTotNghiep (ID_sv, ID_dt, Lan_thu, Nam_hoc, TBCHT, ID_xep_hang, XEP_hang) VALUES (?, ?, 1, ?, 7.5, ?, 'Khá')",
                               ID_sv, ID_dt, Nam_hoc, ID_xep_hang)
        End Sub
        ''' <summary>Opens a screen as the list of screens does.</summary>
        Public Function MoManHinh(ByVal ten As String) As Form
            ' Creates a new main window on each call; the screen comes from that window's
            ' MoManHinh, by name.
            Dim main As New CalviNo.lorlaVia_Main
            main.Show()
            Return main.MoManHinh(ten)
        End Function

        ''' <summary>Selects the node (at any depth) with the given Tag.</summary>
        Public Shared Sub ChonNut(ByVal trv As TreeView, ByVal Tag As String)
            ' Declared first and assigned after, so the lambda can call itself on child nodes.
            Dim tim As Func(Of TreeNodeCollection, TreeNode) = Nothing
            ' Depth-first: a node is checked before its children, and the first match in tree
            ' order wins. With no match, SelectedNode becomes Nothing.
            tim = Function(nodes)
                      For Each n As TreeNode In nodes
                          If n.Tag IsNot Nothing AndAlso n.Tag.ToString = Tag Then Return n
                          Dim c As TreeNode = tim(n.Nodes)
                          If c IsNot Nothing Then Return c
                      Next
                      Return Nothing
                  End Function
            trv.SelectedNode = tim(trv.Nodes)
        End Sub

        ''' <summary>Answers the next file dialog with the path, as a user typing it and pressing Open.</summary>
        Public Shared Sub ChonTep(ByVal path As String)
            ' The file dialog is modal and blocks the click that opens it, so callers start this
            ' timer first. Tick then polls for the dialog's form.
            Dim t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm")
                                   If dlg Is Nothing Then Exit Sub
                                   ' Stopped as soon as the dialog is found, so it is answered
                                   ' only once.
                                   t.Stop()
                                   Dim bf As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                   ' The FileDialog is found by type among the form's non-public
                                   ' instance fields. Its file-name box and Open button are then
                                   ' reached through non-public FileDialog fields; filling one and
                                   ' clicking the other acts as a user would.
                                   Dim fd As Object = dlg.GetType.GetFields(bf).Select(Function(fi) fi.GetValue(dlg)).First(Function(o) TypeOf o Is FileDialog)
                                   CType(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = path
                                   CType(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                               End Sub
            t.Start()
        End Sub
    End Class
End Namespace
