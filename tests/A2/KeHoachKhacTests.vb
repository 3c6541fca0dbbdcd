Imports CalviNo
Imports ESSConnect

Namespace A2
    ''' <summary>Other plans through lorlaVia_KeHoachKhacList as the start opens it.</summary>
    <Collection("GiaoDien")>
    Public Class KeHoachKhacTests
        Private ReadOnly d As New DuLieuA2

        Public Sub New()
            ' Rows of this table are found by year, not by d.Ma, so every test starts by deleting
            ' the year's rows; otherwise counts such as dv.Count = 1 would include rows left by
            ' earlier tests.
            Connect.ExecuteSql("DELETE FROM PLAN_KeHoachKhac WHERE Nam_hoc=?", d.Nam_hoc)
        End Sub

        Private Function Them(ByVal Hoc_ky As Integer, ByVal Ky_hieu As String) As Integer
            ' Inserts a visible entry for the given term under d's programme, with an empty
            ' Pham_vi, today as both dates and the name "Nghỉ " plus the symbol, and returns the
            ' new ID.
            Return Connect.Insert("INSERT INTO PLAN_KeHoachKhac (Hoc_ky, Nam_hoc, ID_he, Ky_hieu, Ten_ky_hieu, Pham_vi, Tu_ngay, Den_ngay, Hien_thi) VALUES (?,?,?,?,?,'',CURDATE(),CURDATE(),1)",
                                  Hoc_ky, d.Nam_hoc, d.ID_he, Ky_hieu, "Nghỉ " & Ky_hieu)
        End Function

        Private Function MoManHinh() As lorlaVia_KeHoachKhacList
            Dim f = DuLieuA2.MoManHinh(Of lorlaVia_KeHoachKhacList)()
            f.cmbNam_hoc.SelectedValue = Today.Year - 9
            Return f
        End Function

        <Fact>
        Public Sub LietKe_LocTheoHocKy()
            Them(1, "L1")
            Them(2, "L2")
            Dim f = MoManHinh()
            ' Filtering the list to term 2 leaves only L2 of the two rows added for this year.
            f.cmbHoc_ky.SelectedValue = 2
            Dim dv As DataView = CType(f.dgvDanhSach.DataSource, DataView)
            Assert.Equal(1, dv.Count)
            Assert.Equal("L2", dv(0)("Ky_hieu").ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub Them_VaSua()
            Dim f = MoManHinh()
            f.cmbHoc_ky.SelectedValue = 1
            ' In these tests the handler returns True only after a pass whose save is refused and
            ' the dialog comes back, and False when it is not expected to open again.
            DuLieuA2.TraLoi(Of lorlaVia_KeHoachKhacAdd)(Sub() f.cmdAdd.PerformClick(),
                Function(dlg)
                    dlg.cmbID_he.SelectedValue = d.ID_he
                    dlg.txtKy_hieu.Text = "TET"
                    dlg.txtTen_ky_hieu.Text = "Nghỉ Tết"
                    ' End date ten days after the start date the dialog opened with.
                    dlg.dtpDen_ngay.Value = dlg.dtpTu_ngay.Value.AddDays(10)
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            ' The save gives the test no ID, so the new row is found by year, term 1, symbol and
            ' programme.
            Dim id As Integer = CInt(Connect.Scalar("SELECT ID FROM PLAN_KeHoachKhac WHERE Nam_hoc=? AND Hoc_ky=1 AND Ky_hieu='TET' AND ID_he=?", d.Nam_hoc, d.ID_he))
            ' Edit: the dialog opens with the stored values; the new name is saved.
            DuLieuA2.ChonDong(f.dgvDanhSach, "ID", id)
            ' Filled inside the handler so that the test can check which name the edit dialog
            ' opened with.
            Dim ten_cu As String = ""
            DuLieuA2.TraLoi(Of lorlaVia_KeHoachKhacAdd)(Sub() f.cmdEdit.PerformClick(),
                Function(dlg)
                    ten_cu = dlg.txtTen_ky_hieu.Text
                    dlg.txtTen_ky_hieu.Text = "Nghỉ Tết Nguyên Đán"
                    dlg.cmdSave.PerformClick()
                    Return False
                End Function)
            Assert.Equal("Nghỉ Tết", ten_cu)
            Assert.Equal("Nghỉ Tết Nguyên Đán", Connect.Scalar("SELECT Ten_ky_hieu FROM PLAN_KeHoachKhac WHERE ID=?", id).ToString)
            f.Close()
        End Sub

        <Fact>
        Public Sub Them_TrungKyHieu_BiTuChoi()
            Them(1, "DUP")
            ' The stored start date is read back so that the second entry uses the same dates and
            ' differs from the stored row in nothing the test sets.
            Dim tu_ngay As Date = CDate(Connect.Scalar("SELECT Tu_ngay FROM PLAN_KeHoachKhac WHERE Nam_hoc=? AND Ky_hieu='DUP'", d.Nam_hoc))
            Dim f = MoManHinh()
            f.cmbHoc_ky.SelectedValue = 1
            Dim lan As Integer = 0
            DuLieuA2.TraLoi(Of lorlaVia_KeHoachKhacAdd)(Sub() f.cmdAdd.PerformClick(),
                Function(dlg)
                    lan += 1
                    ' lan counts how often the dialog opens: the first pass saves a duplicate and
                    ' returns True, the second only closes, so lan = 2 shows the refused save
                    ' brought the dialog back.
                    If lan > 1 Then dlg.cmdClose.PerformClick() : Return False
                    dlg.cmbID_he.SelectedValue = d.ID_he
                    dlg.txtKy_hieu.Text = "DUP"
                    dlg.dtpTu_ngay.Value = tu_ngay : dlg.dtpDen_ngay.Value = tu_ngay
                    dlg.cmdSave.PerformClick()
                    Return True
                End Function)
            Assert.Equal(2, lan)
            ' ThongbaoCuoi holds the text of the last message the screens showed.
            Assert.Equal("Ký hiệu mã Học phần cho hệ này đã được tạo rồi !", mdlMsg.ThongbaoCuoi)
            Assert.Equal(1, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_KeHoachKhac WHERE Nam_hoc=? AND Ky_hieu='DUP'", d.Nam_hoc)))
            f.Close()
        End Sub

        <Fact>
        Public Sub Xoa()
            ' Them returns the new ID, used both to select the row and to check that it is gone.
            Dim id As Integer = Them(2, "XOA")
            Dim f = MoManHinh()
            f.cmbHoc_ky.SelectedValue = 2
            DuLieuA2.ChonDong(f.dgvDanhSach, "ID", id)
            f.cmdDelete.PerformClick()
            Assert.Equal(0, CInt(Connect.Scalar("SELECT COUNT(*) FROM PLAN_KeHoachKhac WHERE ID=?", id)))
            ' After the delete the term-2 list of this year is empty in the grid as well.
            Assert.Equal(0, CType(f.dgvDanhSach.DataSource, DataView).Count)
            f.Close()
        End Sub
    End Class
End Namespace
