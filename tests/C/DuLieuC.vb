Imports ESSConnect

Namespace C
    ''' <summary>Rows the mark tests add: a programme with one class, students, subjects and marks.</summary>
    Friend Class DuLieuC
        Inherits DuLieuLop

        Public Sub New()
            MyBase.New("C", 45, "2019-2023")
        End Sub

        Public Function SinhVien(ByVal Ten As String) As Integer
            ' The student code is Ma followed by Ten, which is how the screen tests type it into
            ' txtMa_sv. The student is also put on the class list.
            Dim id As Integer = Connect.Insert("INSERT INTO STU_HoSoSinhVien (Ma_sv, Ho_ten, Ho_dem, Ten, Ngay_sinh) VALUES (?, ?, 'Trần', ?, '2001-05-06')", Ma & Ten, "Trần " & Ten, Ten)
            Connect.ExecuteSql("INSERT INTO STU_DanhSach (ID_sv, ID_lop) VALUES (?, ?)", id, ID_lop)
            Return id
        End Function

        Public Function Mon(ByVal Ky_hieu As String, ByVal So_tc As Integer) As Integer
            ' Subject names are "Môn " followed by the symbol, as the tests match on them.
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_MonHoc (Ky_hieu, Ten_mon, ID_he) VALUES (?, ?, ?)", Ma & Ky_hieu, "Môn " & Ky_hieu, ID_he)
            ' The subject joins the programme's curriculum in the first term with So_tc credits,
            ' the source of the credit counts the tests assert.
            Connect.ExecuteSql("INSERT INTO PLAN_ChuongTrinhDaoTaoChiTiet (ID_dt, ID_mon, Ky_thu, So_hoc_trinh) VALUES (?, ?, 1, ?)", ID_dt, id, So_tc)
            Return id
        End Function

        ''' <summary>A subject mark record with one first-attempt exam mark in a term; returns ID_diem.</summary>
        Public Function Diem(ByVal ID_sv As Integer, ByVal ID_mon As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal TBCMH As Double, Optional ByVal ID_dt As Integer = -1) As Integer
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_Diem_TC (ID_dv, ID_sv, ID_mon, ID_dt, Hoc_ky, Nam_hoc) VALUES (?, ?, ?, ?, ?, ?)",
                                               CalviNo.gobjUser.ID_dv, ID_sv, ID_mon, If(ID_dt < 0, Me.ID_dt, ID_dt), Hoc_ky, Nam_hoc)
            ' The exam row uses the record's term and year with Lan_thi 1, and stores TBCMH as
            ' both the exam mark and the subject average.
            Connect.ExecuteSql("INSERT INTO MARK_DiemThi_TC (ID_diem, Hoc_ky_thi, Nam_hoc_thi, Lan_thi, Diem_thi, TBCMH) VALUES (?, ?, ?, 1, ?, ?)", id, Hoc_ky, Nam_hoc, TBCMH, TBCMH)
            Return id
        End Function
    End Class
End Namespace
