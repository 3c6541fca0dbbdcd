Imports ESS.Bussines
Imports ESS.Objects

''' <summary>Phạm vi đăng ký (hệ, khoa, khoá, ngành, chuyên ngành) của các học phần tín chỉ được chọn trong một kỳ đăng ký.</summary>
Public Class lorlaVia_PhamViDangKyHocPhan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created for the selected term in cmbKy_dang_ky_SelectedIndexChanged, in the same step that
    ''' binds the grid; cmdSave exits while the grid is unbound, so it only uses this after that
    ''' step.
    ''' </summary>
    Private mclsMonTC As MonTinChi_Bussines
    Friend WithEvents cmbKy_dang_ky As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend cmbID_he As New ComboBox, cmbID_khoa As New ComboBox, cmbKhoa_hoc As New ComboBox, cmbID_nganh As New ComboBox, cmbID_chuyen_nganh As New ComboBox
    Friend WithEvents grdHocPhan As New DataGridView With {.AllowUserToAddRows = False, .RowHeadersVisible = False}
    Friend WithEvents cmdSave As New Button With {.Text = "Cập nhật"}, cmdClose As New Button With {.Text = "Thoát"}

    Public Sub New()
        Text = "PHẠM VI ĐĂNG KÝ HỌC PHẦN TÍN CHỈ" : Width = 900 : Height = 560 : StartPosition = FormStartPosition.CenterParent
        Dim x As Integer = 12
        ' Lays out six label/combo pairs in one row, 145 pixels apart from x=12, with labels at
        ' top 8 and combos at top 28; the sixth pair starts at 12+5×145=737.
        For Each p In {Tuple.Create("Kỳ ĐK", CType(cmbKy_dang_ky, Control)), Tuple.Create("Hệ", CType(cmbID_he, Control)), Tuple.Create("Khoa", CType(cmbID_khoa, Control)),
                       Tuple.Create("Khoá", CType(cmbKhoa_hoc, Control)), Tuple.Create("Ngành", CType(cmbID_nganh, Control)), Tuple.Create("C.ngành", CType(cmbID_chuyen_nganh, Control))}
            Controls.Add(New Label With {.Text = p.Item1, .Left = x, .Top = 8, .Width = 140})
            p.Item2.SetBounds(x, 28, 140, 22)
            Controls.Add(p.Item2)
            x += 145
        Next
        grdHocPhan.SetBounds(12, 60, 860, 410) : grdHocPhan.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        cmdSave.SetBounds(680, 480, 90, 26) : cmdClose.SetBounds(780, 480, 90, 26)
        Controls.AddRange({grdHocPhan, cmdSave, cmdClose})
    End Sub

    Private Sub lorlaVia_PhamViDangKyHocPhan_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Dim clsDM As New DanhMuc_Bussines
            Dim clsLop As New Lop_Bussines(0, -1, -1)
            ' Inserts a row with key 0 and empty text at the top of each scope list, so 0 can be
            ' chosen and saved for that scope field. It writes by position, so each query must
            ' return the key first and the text second.
            Dim Them0 = Function(dt As DataTable) As DataTable
                            Dim r As DataRow = dt.NewRow : r(0) = 0 : r(1) = "" : dt.Rows.InsertAt(r, 0) : Return dt
                        End Function
            FillCombo(cmbID_he, Them0(clsDM.LoadDanhMuc("SELECT ID_he, Ten_he FROM STU_He ORDER BY ID_he")))
            FillCombo(cmbID_khoa, Them0(clsDM.LoadDanhMuc("SELECT ID_khoa, Ten_khoa FROM STU_Khoa ORDER BY Ten_khoa")))
            ' Khoa_hoc has no lookup table of its own, so the distinct values in STU_Lop serve as
            ' both the key and, cast to text, the display.
            FillCombo(cmbKhoa_hoc, Them0(clsDM.LoadDanhMuc("SELECT DISTINCT Khoa_hoc, CAST(Khoa_hoc AS CHAR) AS Ten FROM STU_Lop ORDER BY Khoa_hoc")))
            FillCombo(cmbID_nganh, Them0(clsDM.LoadDanhMuc("SELECT ID_nganh, Ten_nganh FROM STU_Nganh ORDER BY Ten_nganh")))
            FillCombo(cmbID_chuyen_nganh, Them0(clsDM.LoadDanhMuc("SELECT ID_chuyen_nganh, Chuyen_nganh FROM STU_ChuyenNganh ORDER BY Chuyen_nganh")))
            ' The term list gets no 0 row and shows the newest term first; binding it raises
            ' SelectedIndexChanged, which the handler below filters.
            FillCombo(cmbKy_dang_ky, clsDM.LoadDanhMuc("SELECT Ky_dang_ky, CONCAT('Đợt ', Dot, ' (Học kỳ ', Hoc_ky, ' năm học ', Nam_hoc, ')') FROM PLAN_HocKyDangKy_TC ORDER BY Ky_dang_ky DESC"))
            SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbKy_dang_ky_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKy_dang_ky.SelectedIndexChanged
        ' While the combo is being bound, SelectedValue can briefly be a DataRowView instead of
        ' the key; those events and an empty selection are ignored, so CInt only ever sees a real
        ' term value.
        If cmbKy_dang_ky.SelectedValue Is Nothing OrElse TypeOf cmbKy_dang_ky.SelectedValue Is DataRowView Then Exit Sub
        mclsMonTC = New MonTinChi_Bussines(CInt(cmbKy_dang_ky.SelectedValue))
        ' ToTable(False, ...) copies just these columns into a new table. Ticking Chon therefore
        ' changes the copy, not mclsMonTC.DanhSachMonTinChi, and cmdSave reads ID_mon_tc from that
        ' copy.
        grdHocPhan.DataSource = mclsMonTC.DanhSachMonTinChi.DefaultView.ToTable(False, "Chon", "ID_mon_tc", "Ky_hieu", "Ten_mon", "Ky_hieu_lop_tc",
                                                                                "So_hoc_trinh", "ID_he", "ID_khoa", "Khoa_hoc", "ID_nganh", "ID_chuyen_nganh")
    End Sub

    ''' <summary>Thay phạm vi đăng ký của các học phần được chọn bằng phạm vi trên các combo.</summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            Dim dt As DataTable = grdHocPhan.DataSource
            If dt Is Nothing Then Exit Sub
            ' Commits a tick box that is still being edited, so the last row clicked is counted.
            grdHocPhan.EndEdit()
            Dim dem As Integer = 0
            For Each r As DataRow In dt.Rows
                If r("Chon") = True Then
                    ' Every ticked row gets the same scope, read from the five combos at save time
                    ' rather than from the row's own scope columns.
                    Dim obj As New ESSPhamViDangKy With {.ID_he = CInt(cmbID_he.SelectedValue), .ID_khoa = CInt(cmbID_khoa.SelectedValue),
                        .Khoa_hoc = CInt(cmbKhoa_hoc.SelectedValue), .ID_nganh = CInt(cmbID_nganh.SelectedValue), .ID_chuyen_nganh = CInt(cmbID_chuyen_nganh.SelectedValue)}
                    ' Rows are saved one at a time; an exception stops the loop, leaving earlier
                    ' rows saved and the grid not reloaded.
                    mclsMonTC.CapNhat_ESSPhamViDangKy(obj, r("ID_mon_tc"))
                    dem += 1
                End If
            Next
            If dem > 0 Then
                Thongbao("Cập nhật phạm vi đăng ký thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ' Rebuilds mclsMonTC and the grid from stored data, which shows the new scope
                ' values and clears every tick.
                cmbKy_dang_ky_SelectedIndexChanged(sender, e)
            Else
                Thongbao("Bạn hãy chọn học phần !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
