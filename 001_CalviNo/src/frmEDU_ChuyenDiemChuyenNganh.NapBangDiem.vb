' Shows one student's grades and prints their transcript. Typing a student code and pressing Enter
' runs Load_BangDiem. It resolves the code to ID_sv, loads the student into objSV, checks the
' student's class against the user's class list, binds two grids and rebuilds the training-program
' object. The shared fields ID_sv, ID_dt, objSV and obj_Bussines set there are read later by the
' two print handlers. Those handlers rebuild a sorted transcript table with student header columns
' and pass it to a report viewer, while Load, Paint and Export set up combos, button rights, the
' gradient background and Excel output.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views
Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the semester and year combos. If the first call throws, the year combo is left
    ''' unfilled and the error is shown as a message instead of stopping form load.
    ''' </summary>
    Private Sub LoadComboBox()
        Try
            Add_Hocky(cmbHoc_ky_thi)
            Add_Namhoc(cmbNam_hoc_thi)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Binds grcHocPhanThi to the student's course grades taken outside the specialization, looked
    ''' up by unit, student and training-program IDs. The caption reads objSV, so objSV must already
    ''' hold this student; Load_BangDiem sets it just before the call.
    ''' </summary>
    Private Sub LoadBangDiem(ID_sv As Integer, ID_dt As Integer)
        Dim iHien_thi_diem_ren_luyen As Integer = 0
        Dim dsID_lop As String = ""

        grvDiem.ViewCaption = ("HỌ TÊN: " & objSV.Ho_ten & " - LỚP: " & objSV.Ten_lop & " - C.NGÀNH: " & IIf(True, objSV.Chuyen_nganh, objSV.Chuyen_nganh2)).ToString.ToUpper

        Dim dt As DataTable = clsDiem.HienThi_BangDiemHocPhanSinhVien_KhacChuyenNganh(gobjUser.ID_dv, ID_sv, ID_dt)
        grcHocPhanThi.DataSource = dt.DefaultView
    End Sub

    ''' <summary>
    ''' Runs once when the form opens: the combos are filled, then button rights are applied, and
    ''' Loader is set last.
    ''' </summary>
    Private Sub frmEDU_BangDiemChiTietSinhVien_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadComboBox()
        SetQuyenTruyCap(cmdSave, cmdAdd, cmdExport, cmdDelete)
        Loader = True
    End Sub

    Private Sub frmEDU_BangDiemChiTietSinhVien_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' An angle of 90 makes the gradient run top to bottom, from gBgColor1 to gBgColor2, across
        ' the full form size. A new brush is created on each paint, so it is disposed each time.
        Dim b As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        b.Dispose()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        ' The cursor is reset after the Try block, and exceptions are caught inside it, so the
        ' cursor returns to default even when the export fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only the grade grid's view is exported. With no data source bound, the user gets a
            ' "no data" message instead.
            If grvDiem.DataSource IsNot Nothing Then
                Dim objExport As New ESSUtility.ExportCommon
                Dim Nhom_hoc_phan As String = ""
                objExport.ExportFromDevGridViewToExcel(grvDiem, Nothing, 1, 1, "Arial", 10)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Resolves the code and loads only the out-of-specialization grid. An empty code resets ID_sv
    ''' and ID_dt to 0, so the print handlers then fill no student header fields.
    ''' </summary>
    Private Sub txtMa_sv_Leave(sender As Object, e As EventArgs)
        Try
            If txtMa_sv.Text <> "" Then
                Dim objSinhVien As New ESS.Bussines.HoSo_Bussines
                ID_sv = objSinhVien.GetID_SV(txtMa_sv.Text)
                If ID_sv > 0 Then
                    objSV = New ESS.Bussines.ThongTinSinhVien_Bussines(ID_sv).ESSThongTinSinhVien
                    Dim bDay_Ok As Boolean = True
                    ID_dt = objSV.ID_dt
                    LoadBangDiem(ID_sv, ID_dt)
                Else
                    ' An unknown code clears grcDiem, while grcHocPhanThi keeps its previous rows.
                    grcDiem.DataSource = Nothing
                End If
            Else
                ID_sv = 0
                ID_dt = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub


    Private Sub cmdPrint1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint1.ItemClick
        Try
            ' Or evaluates both sides. The report runs when a student is resolved or when the
            ' grade grid still shows rows. An example is ID_sv = 0 after the code box was cleared,
            ' in which case only TT is filled.
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim iHien_thi_diem_ren_luyen As Integer = 0
                Dim dsID_lop As String = ""
                Dim dt_Diem As New DataTable

                Dim ssty As String = ""
                ssty = "KẾT QUẢ HỌC TẬP"

                ' obj_Bussines is created here only if no lookup has set it yet. Load_BangDiem
                ' replaces it for each new student, so it normally matches objSV's class.
                If Not IsNothing(obj_Bussines) Then
                Else
                    obj_Bussines = New ESS.Bussines.DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                End If

                ' Training-point summary for the class, searched below by ID_SV for this student's
                ' row.
                dt_Diem = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                Dim objbang_diem As New ESS.Bussines.Diem_Bussines(gobjUser.ID_dv, ID_sv, ID_dt)
                ' Whole-course grade table for the student, requested with display flag 0 and an
                ' empty class list.
                Dim dt As DataTable = objbang_diem.BangDiemSinhVienToanKhoa(ID_sv, iHien_thi_diem_ren_luyen, dsID_lop)

                Dim dataView As DataView = dt.DefaultView
                ' Sorting and then calling ToTable copies the rows into a new table in year, then
                ' semester order. TT numbers therefore follow that order, and the added columns do
                ' not touch dt.
                dataView.Sort = "Nam_hoc,Hoc_ky"
                Dim dtSort As DataTable = dataView.ToTable()

                ' Header and summary columns the report layout reads. Only TT and the student
                ' fields below are filled here; the average, ranking, credit and display columns
                ' stay empty.
                dtSort.Columns.Add("TT", GetType(Integer))
                dtSort.Columns.Add("Ma_sv")
                dtSort.Columns.Add("Ho_ten")
                dtSort.Columns.Add("Ngay_sinh", GetType(Date))
                dtSort.Columns.Add("Ten_he")
                dtSort.Columns.Add("Ten_khoa")
                dtSort.Columns.Add("Khoa_hoc")
                dtSort.Columns.Add("Ten_nganh")
                dtSort.Columns.Add("Chuyen_nganh")
                dtSort.Columns.Add("Ten_tinh")
                dtSort.Columns.Add("Ten_lop")
                dtSort.Columns.Add("Nien_khoa")
                dtSort.Columns.Add("TBCHT10")
                dtSort.Columns.Add("TBCHT4")
                dtSort.Columns.Add("TBCHT")
                dtSort.Columns.Add("XEP_LOAI")
                dtSort.Columns.Add("XEP_LOAI_TN")

                dtSort.Columns.Add("Nam_daotao")
                dtSort.Columns.Add("So_TC_Tichluy")
                dtSort.Columns.Add("TBC_RL")
                dtSort.Columns.Add("Xep_loai_RL")
                dtSort.Columns.Add("Hoc_ky_show")
                dtSort.Columns.Add("Nam_hoc_show")

                Dim iTong_diem_ren_luyen As Integer = 0
                Dim cXep_loai_ren_luyen As String = ""

                ' If several rows match, the last one wins. If none match, TBC_RL stays 0 and
                ' Xep_loai_RL stays empty. Assigning Tong_diem to an Integer converts it, so a
                ' DBNull value throws and ends in the catch message.
                If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                    For i As Integer = 0 To dt_Diem.Rows.Count - 1
                        If dt_Diem.Rows(i)("ID_SV") = ID_sv Then
                            iTong_diem_ren_luyen = dt_Diem.Rows(i)("Tong_diem")
                            cXep_loai_ren_luyen = dt_Diem.Rows(i)("Xep_loai")
                        End If
                    Next
                End If


                ' Uses dt's row count to index dtSort, which holds the same rows reordered. With
                ' three rows, TT becomes 1, 2, 3 in sorted order, and every row repeats the same
                ' student header values.
                For j As Integer = 0 To dt.Rows.Count - 1
                    dtSort.Rows(j)("TT") = j + 1
                    If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                        dtSort.Rows(j)("Ma_sv") = objSV.Ma_sv
                        dtSort.Rows(j)("Ho_ten") = objSV.Ho_ten
                        dtSort.Rows(j)("Ngay_sinh") = objSV.Ngay_sinh
                        dtSort.Rows(j)("Ten_he") = objSV.Ten_he
                        dtSort.Rows(j)("Ten_khoa") = objSV.Ten_khoa
                        dtSort.Rows(j)("Khoa_hoc") = objSV.Khoa_hoc
                        Dim bDay_Ok As Boolean = True
                        dtSort.Rows(j)("Ten_nganh") = objSV.Ten_nganh
                        dtSort.Rows(j)("Chuyen_nganh") = objSV.Chuyen_nganh
                        dtSort.Rows(j)("Ten_tinh") = objSV.Noi_sinh
                        dtSort.Rows(j)("Ten_lop") = objSV.Ten_lop
                        dtSort.Rows(j)("Nien_khoa") = objSV.Nien_khoa
                        dtSort.Rows(j)("TBC_RL") = iTong_diem_ren_luyen
                        dtSort.Rows(j)("Xep_loai_RL") = cXep_loai_ren_luyen
                    End If
                Next
                ' The report name selects the layout, and ssty is the title passed to it. Using
                ' disposes the viewer after the modal dialog closes.
                Using Rptsp As New TorvoLor.lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien", dtSort.DefaultView, ssty, "", "", "", "", "", "", False)
                    Rptsp.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub txtMa_sv_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMa_sv.KeyDown
        Try
            ' Only Enter triggers the lookup. Exceptions from Load_BangDiem surface here as a
            ' message.
            If e.KeyCode = Keys.Return Then
                Load_BangDiem()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Main lookup path. An empty code does nothing, leaving the previous IDs, objSV and grids as
    ''' they were.
    ''' </summary>
    Private Sub Load_BangDiem()
        If txtMa_sv.Text <> "" Then
            Dim objSinhVien As New ESS.Bussines.HoSo_Bussines
            ID_sv = objSinhVien.GetID_SV(txtMa_sv.Text)
            If ID_sv > 0 Then
                objSV = New ESS.Bussines.ThongTinSinhVien_Bussines(ID_sv).ESSThongTinSinhVien

                Dim Str_ID_Lop = "," & gobjUser.dsID_lop & ","
                ' The surrounding commas let the first and last entries match too. With "3,7" the text becomes
                ' ",3,7,", and class 7 is searched as ",7," and found at index 2.
                Dim ss = Str_ID_Lop.IndexOf("," & objSV.ID_lop.ToString & ",")

                ' When the class is outside the user's list, the grade grid is cleared and ID_sv
                ' is reset to 0. The print handlers then find neither a resolved student nor grid
                ' rows.
                If ss < 0 Then
                    Thongbao("Bạn không có quyền xem điểm của sinh viên.", MsgBoxStyle.Critical, "Thông báo")
                    grcDiem.DataSource = Nothing
                    ID_sv = 0
                    Exit Sub
                End If

                ' Replaces the cached training-point object so the print handlers use the class of
                ' the student just loaded.
                obj_Bussines = New ESS.Bussines.DiemRenLuyen_Bussines(objSV.ID_lop.ToString)

                Dim bDay_Ok As Boolean = True
                ' ID_dt must be set before both grid loads and the training-program object, since
                ' all of them take it.
                ID_dt = objSV.ID_dt
                LoadBangDiem(ID_sv, ID_dt)
                LoadBangDiem_ChuyenNganh(ID_sv, ID_dt)

                ' Rebuilt for each student from the new ID_dt and the user's Bomon before
                ' Add_MonHoc runs.
                clsCTDT = New ESS.Bussines.ChuongTrinhDaoTao_Bussines(ID_dt, gobjUser.ID_Bomon)
                Add_MonHoc()
            Else
                grcDiem.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds grcDiem, which the export and the print guards read, to the student's personal grade
    ''' table. The two locals are reassigned to the same values before being passed.
    ''' </summary>
    Private Sub LoadBangDiem_ChuyenNganh(ID_sv As Integer, ID_dt As Integer)
        Dim iHien_thi_diem_ren_luyen As Integer = 0
        Dim dsID_lop As String = ""

        iHien_thi_diem_ren_luyen = 0
        dsID_lop = ""

        Dim bangdiemcanhan_BUS As New ESS.Bussines.BangDiemCaNhan_Bussines(gobjUser.ID_dv, ID_sv, ID_dt, iHien_thi_diem_ren_luyen, dsID_lop, False)
        Dim dt As DataTable = bangdiemcanhan_BUS.BangDiem()
        grcDiem.DataSource = dt.DefaultView
    End Sub

    ''' <summary>
    ''' Builds the same table as cmdPrint1_ItemClick, but titles it as the whole-course result and
    ''' shows it with a different report layout. Changes to the added columns or to how they are
    ''' filled need to be made in both handlers.
    ''' </summary>
    Private Sub cmdPrint_BD_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BD.ItemClick
        Try
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim iHien_thi_diem_ren_luyen As Integer = 0
                Dim dsID_lop As String = ""
                Dim dt_Diem As New DataTable

                Dim ssty As String = ""
                ssty = "KẾT QUẢ HỌC TẬP TOÀN KHÓA"

                If Not IsNothing(obj_Bussines) Then
                Else
                    obj_Bussines = New ESS.Bussines.DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                End If

                dt_Diem = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                Dim objbang_diem As New ESS.Bussines.Diem_Bussines(gobjUser.ID_dv, ID_sv, ID_dt)
                Dim dt As DataTable = objbang_diem.BangDiemSinhVienToanKhoa(ID_sv, iHien_thi_diem_ren_luyen, dsID_lop)

                Dim dataView As DataView = dt.DefaultView
                dataView.Sort = "Nam_hoc,Hoc_ky"
                Dim dtSort As DataTable = dataView.ToTable()

                dtSort.Columns.Add("TT", GetType(Integer))
                dtSort.Columns.Add("Ma_sv")
                dtSort.Columns.Add("Ho_ten")
                dtSort.Columns.Add("Ngay_sinh", GetType(Date))
                dtSort.Columns.Add("Ten_he")
                dtSort.Columns.Add("Ten_khoa")
                dtSort.Columns.Add("Khoa_hoc")
                dtSort.Columns.Add("Ten_nganh")
                dtSort.Columns.Add("Chuyen_nganh")
                dtSort.Columns.Add("Ten_tinh")
                dtSort.Columns.Add("Ten_lop")
                dtSort.Columns.Add("Nien_khoa")
                dtSort.Columns.Add("TBCHT10")
                dtSort.Columns.Add("TBCHT4")
                dtSort.Columns.Add("TBCHT")
                dtSort.Columns.Add("XEP_LOAI")
                dtSort.Columns.Add("XEP_LOAI_TN")

                dtSort.Columns.Add("Nam_daotao")
                dtSort.Columns.Add("So_TC_Tichluy")
                dtSort.Columns.Add("TBC_RL")
                dtSort.Columns.Add("Xep_loai_RL")
                dtSort.Columns.Add("Hoc_ky_show")
                dtSort.Columns.Add("Nam_hoc_show")

                Dim iTong_diem_ren_luyen As Integer = 0
                Dim cXep_loai_ren_luyen As String = ""

                If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                    For i As Integer = 0 To dt_Diem.Rows.Count - 1
                        If dt_Diem.Rows(i)("ID_SV") = ID_sv Then
                            iTong_diem_ren_luyen = dt_Diem.Rows(i)("Tong_diem")
                            cXep_loai_ren_luyen = dt_Diem.Rows(i)("Xep_loai")
                        End If
                    Next
                End If

                For j As Integer = 0 To dt.Rows.Count - 1
                    dtSort.Rows(j)("TT") = j + 1
                    If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                        dtSort.Rows(j)("Ma_sv") = objSV.Ma_sv
                        dtSort.Rows(j)("Ho_ten") = objSV.Ho_ten
                        dtSort.Rows(j)("Ngay_sinh") = objSV.Ngay_sinh
                        dtSort.Rows(j)("Ten_he") = objSV.Ten_he
                        dtSort.Rows(j)("Ten_khoa") = objSV.Ten_khoa
                        dtSort.Rows(j)("Khoa_hoc") = objSV.Khoa_hoc
                        Dim bDay_Ok As Boolean = True
                        dtSort.Rows(j)("Ten_nganh") = objSV.Ten_nganh
                        dtSort.Rows(j)("Chuyen_nganh") = objSV.Chuyen_nganh
                        dtSort.Rows(j)("Ten_tinh") = objSV.Noi_sinh
                        dtSort.Rows(j)("Ten_lop") = objSV.Ten_lop
                        dtSort.Rows(j)("Nien_khoa") = objSV.Nien_khoa
                        dtSort.Rows(j)("TBC_RL") = iTong_diem_ren_luyen
                        dtSort.Rows(j)("Xep_loai_RL") = cXep_loai_ren_luyen
                    End If
                Next
                Using Rptsp As New TorvoLor.lorlaVia_ReportView(gobjUser, "rptMARK_BangDiemSinhVien", dtSort.DefaultView, ssty, "", "", "", "", "", "", False)
                    Rptsp.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
