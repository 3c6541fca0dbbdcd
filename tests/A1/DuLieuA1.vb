Imports CalviNo
Imports ESSConnect

Namespace A1
    ''' <summary>Rows the A1 tests add: a programme with a class and students, subjects in its curriculum, a room, a lecturer, a round.</summary>
    Friend Class DuLieuA1
        Inherits DuLieuLop
        ''' <summary>The school year the A1 tests own.</summary>
        Public ReadOnly Nam_hoc As String = (Today.Year - 6) & "-" & (Today.Year - 5)
        ''' <summary>
        ''' The round runs from the start of September to the end of December in the first year of
        ''' Nam_hoc, six years before the current one.
        ''' </summary>
        Public ReadOnly Tu_ngay As New Date(Today.Year - 6, 9, 1), Den_ngay As New Date(Today.Year - 6, 12, 31)
        ''' <summary>
        ''' Set once by the constructor from the rows it inserts; Ky holds the ID of the new
        ''' PLAN_HocKyDangKy_TC round.
        ''' </summary>
        Public ReadOnly ID_mon, ID_mon2, ID_phong, ID_cb, Ky As Integer
        Public Const Khoa_hoc As Integer = 51

        Public Sub New()
            ' The base gets the code "A1", the cohort and a span from the first year of Nam_hoc to
            ' four years later.
            MyBase.New("A1", Khoa_hoc, (Today.Year - 6) & "-" & (Today.Year - 2))
            ' Clears every round already stored for Nam_hoc, so the one inserted below is the only
            ' round of that year when the constructor ends.
            Connect.ExecuteSql("DELETE FROM PLAN_HocKyDangKy_TC WHERE Nam_hoc=?", Nam_hoc)
            ' Two subjects in the first term: M1 with 3 credits and 45 lecture periods, M2 with 2
            ' credits and 30.
            ID_mon = MonHoc("M1", 3, 45)
            ID_mon2 = MonHoc("M2", 2, 30)
            ID_phong = Connect.Insert("INSERT INTO PLAN_PhongHoc (So_phong, Ten_nha, Ten_phong) VALUES (?, 'A', ?)", Ma, "P " & Ma)
            ID_cb = Connect.Insert("INSERT INTO PLAN_GiaoVien (Ma_cb, Ho_ten, ID_khoa) VALUES (?, ?, ?)", Ma, "GV " & Ma, ID_khoa)
            Ky = Connect.Insert("INSERT INTO PLAN_HocKyDangKy_TC (Dot, Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay) VALUES (1, 1, ?, ?, ?)", Nam_hoc, Tu_ngay, Den_ngay)
        End Sub

        ''' <summary>A subject in the programme's first term.</summary>
        Public Function MonHoc(ByVal Ky_hieu As String, ByVal So_tc As Integer, ByVal Ly_thuyet As Integer) As Integer
            ' Code and name carry Ma, so for Ky_hieu "M1" the code is Ma followed by M1; the
            ' subject is then put in term 1 of programme ID_dt.
            Dim id As Integer = Connect.Insert("INSERT INTO MARK_MonHoc (Ky_hieu, Ten_mon, ID_he) VALUES (?, ?, ?)", Ma & Ky_hieu, "Môn " & Ma & Ky_hieu, ID_he)
            Connect.ExecuteSql("INSERT INTO PLAN_ChuongTrinhDaoTaoChiTiet (ID_dt, ID_mon, Ky_thu, So_hoc_trinh, Ly_thuyet) VALUES (?, ?, 1, ?, ?)", ID_dt, id, So_tc, Ly_thuyet)
            Return id
        End Function

        Public Function SinhVien(ByVal Ten As String) As Integer
            ' The student's code is Ma followed by Ten and the full name is "Lê " plus Ten; the
            ' student is then listed in class ID_lop.
            Dim id As Integer = Connect.Insert("INSERT INTO STU_HoSoSinhVien (Ma_sv, Ho_ten, Ten) VALUES (?, ?, ?)", Ma & Ten, "Lê " & Ten, Ten)
            Connect.ExecuteSql("INSERT INTO STU_DanhSach (ID_sv, ID_lop) VALUES (?, ?)", id, ID_lop)
            Return id
        End Function

        ''' <summary>A course of the round for this programme's faculty scope, with So_lop lecture sections; returns ID_mon_tc.</summary>
        Public Function HocPhan(ByVal ID_mon_hoc As Integer, ByVal Ky_hieu_lop As String, ByVal So_lop As Integer) As Integer
            Dim mtc As New ESS.Bussines.MonTinChi_Bussines(Ky)
            ' The course gets 3 credits whatever the subject, and its code is Ky_hieu_lop followed
            ' by Ma.
            Dim id As Integer = mtc.ThemMoi_ESSMonTinChi(New ESS.Objects.ESSMonTinChi With {.Ky_dang_ky = Ky, .ID_mon = ID_mon_hoc, .Ky_hieu_lop_tc = Ky_hieu_lop & Ma, .So_hoc_trinh = 3})
            mtc.ThemMoi_ESSPhamViDangKy(New ESS.Objects.ESSPhamViDangKy With {.ID_mon_tc = id, .ID_he = ID_he, .Khoa_hoc = Khoa_hoc, .ID_khoa = ID_khoa,
                                                                          .ID_nganh = ID_nganh, .ID_chuyen_nganh = ID_chuyen_nganh})
            ' Sections are numbered from 1, each capped at 40 students and spanning the round's
            ' dates; a So_lop of 0 or less adds none.
            For i As Integer = 1 To So_lop
                mtc.ThemMoi_ESSLopTinChi(New ESS.Objects.ESSLopTinChi With {.ID_mon_tc = id, .STT_lop = i, .So_sv_max = 40, .Tu_ngay = Tu_ngay, .Den_ngay = Den_ngay})
            Next
            Return id
        End Function

        Public Shared Function Dem(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
            ' A DBNull result makes CInt throw InvalidCastException.
            Return CInt(Connect.Scalar(sql, args))
        End Function

        ''' <summary>Opens the term plan as the list of screens does, scoped to the test's programme and faculty, with the round open.</summary>
        Public Function MoKeHoach() As frmEDU_LopHocPhanTinChi_DanhSach
            Dim f As frmEDU_LopHocPhanTinChi_DanhSach = MoManHinh(Of frmEDU_LopHocPhanTinChi_DanhSach)()
            f.cmbID_he.SelectedValue = ID_he
            f.cmbKhoa_hoc.SelectedValue = Khoa_hoc
            f.optKhoa.Checked = True
            f.cmbID_khoa.SelectedValue = ID_khoa
            f.cmbID_chuyen_nganh.SelectedValue = ID_chuyen_nganh
            ' Clicking cmdOpen_ky leads to the round dialog, which the function fills with term
            ' index 0, Nam_hoc and round Ky before pressing its Open button.
            A2.DuLieuA2.TraLoi(Of lorlaVia_MoHocKyDangKy)(Sub() f.cmdOpen_ky.PerformClick(),
                                                           Function(dlg)
                                                               dlg.cmbHoc_ky.SelectedIndex = 0
                                                               dlg.cmbNam_hoc.SelectedItem = Nam_hoc
                                                               dlg.cmbKy_dang_ky.SelectedValue = Ky
                                                               dlg.cmdOpen.PerformClick()
                                                               Return False
                                                           End Function)
            Return f
        End Function

        ''' <summary>In the multi-create dialog that the click opens, creates two sections of the test's first subject.</summary>
        Public Sub TaoHaiLop(ByVal bam As Action)
            A2.DuLieuA2.TraLoi(Of lorlaVia_LopHocPhanTinChi_TaoNhieuLop)(bam,
                Function(dlg)
                    Dim dv As DataView = dlg.grdViewHocPhanTinChi.DataSource
                    ' First throws InvalidOperationException when the test's first subject is not
                    ' in the dialog's grid.
                    Dim r As DataRowView = dv.Cast(Of DataRowView).First(Function(x) CInt(x("ID_mon")) = ID_mon)
                    ' Ticks the row and asks for two sections coded "N" followed by Ma, with
                    ' Cap_tiet_LT, So_top and Cap_tiet_TH each set to 1.
                    r("Chon") = 1 : r("So_lop") = 2 : r("Cap_tiet_LT") = 1 : r("So_top") = 1 : r("Cap_tiet_TH") = 1 : r("Ky_hieu_lop") = "N" & Ma
                    dlg.cmdAdd.PerformClick()
                    Return False
                End Function)
        End Sub

        ''' <summary>Opens a screen in the program's main window (the one the timetable views open in).</summary>
        Public Shared Function MoManHinh(Of T As Form)() As T
            ' The project's default instance of the main window is shown first, and the screen is
            ' then asked for by the type's name.
            Dim main As lorlaVia_Main = CalviNo.My.MyProject.Forms.lorlaVia_Main
            main.Show()
            ' CType throws InvalidCastException if the window returns a form of another type.
            Return CType(main.MoManHinh(GetType(T).Name), T)
        End Function

        ''' <summary>Focuses the course row of the term plan.</summary>
        Public Shared Sub ChonHocPhan(ByVal f As frmEDU_LopHocPhanTinChi_DanhSach, ByVal ID_mon_tc As Integer)
            Dim dv As DataView = f.grvHocPhanTC.DataSource
            For i As Integer = 0 To dv.Count - 1
                ' The row handle set is the index in the DataView's order, and the loop stops at
                ' the first match.
                If CInt(dv(i)("ID_mon_tc")) = ID_mon_tc Then f.grvHocPhanTC.FocusedRowHandle = i : Exit Sub
            Next
            Throw New Exception("Học phần không có trên lưới")
        End Sub
    End Class
End Namespace
