' Lets a user tick credit subjects in a grid and create credit classes for all of them in one
' step. ShowDialog stores the context values (ID_he, Khoa_hoc, ID_khoa, ID_chuyen_nganh, Ky_thu,
' Kien_thuc) before the form opens, Load uses them to fill the grid, and cmdAdd passes the ticked
' rows to TaoLopTinChi. For each row, ThemMoi_ESSmon_tin_chi finds or inserts the credit subject
' and returns its index in mclsMonTC. ThemMoi_ESSlop_tin_chi then uses that index to insert
' lecture sections, their practice groups and placeholder schedule events through mus4. The form's
' Tag tells the caller whether creation ran (1) or the dialog was closed (0).
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.EnumNConst

Public Class lorlaVia_LopHocPhanTinChi_TaoNhieuLop

    ''' <summary>
    ''' Holds the credit-subject collection. Indices from Tim_idx and from Count - 1 point into it,
    ''' and its Ky_dang_ky, Tu_ngay and Den_ngay supply the term and dates for new classes.
    ''' </summary>
    Private mclsMonTC As MonTinChi_Bussines
    ''' <summary>
    ''' Receives the plan passed to ShowDialog and is used only to insert schedule events for new
    ''' sections.
    ''' </summary>
    Private mus4 As Scheduling_Bussines
    Private Loader As Boolean = False
    Private mID_he As Integer
    Private mKhoa_hoc As Integer
    Private mID_khoa As Integer
    Private mID_chuyen_nganh As Integer
    Private mKy_thu As Integer
    Private mKien_thuc As Integer

    ''' <summary>
    ''' Hides the base ShowDialog so the context fields are filled before the form loads. The Load
    ''' handler reads them, so they must be set before MyBase.ShowDialog runs.
    ''' </summary>
    Public Shadows Sub ShowDialog(ByVal plan As Scheduling_Bussines, ByVal clsMonTC As MonTinChi_Bussines, ByVal ID_he As Integer, ByVal Khoa_hoc As Integer, ByVal ID_khoa As Integer, ByVal ID_chuyen_nganh As Integer, ByVal Ky_thu As Integer, ByVal Kien_thuc As Integer)
        mclsMonTC = clsMonTC
        mus4 = plan
        mID_he = ID_he
        mKhoa_hoc = Khoa_hoc
        mID_khoa = ID_khoa
        mID_chuyen_nganh = ID_chuyen_nganh
        mKy_thu = Ky_thu
        mKien_thuc = Kien_thuc

        MyBase.ShowDialog()
    End Sub

    Private Sub lorlaVia_LopTinChiCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetUpDataGridView(grdViewHocPhanTinChi)
        ' The argument order differs from the field order: Kien_thuc and Ky_thu come first, and
        ' three filters are passed as 0. Binding the DefaultView makes the grid's DataSource a
        ' DataView, which cmdAdd relies on.
        Dim dt As DataTable = mclsMonTC.HienThi_ESSDanhSachMonTinChi(mKien_thuc, mKy_thu, 0, 0, mID_he, mID_khoa, 0, mID_chuyen_nganh, mKhoa_hoc)
        grdViewHocPhanTinChi.DataSource = dt.DefaultView
    End Sub

    Private Sub lorlaVia_LopTinChiCreate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' An angle of 90 runs the gradient top to bottom over the whole form. The brush is
        ' disposed after the fill because a new one is created on every repaint.
        Dim gbrush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), mdlCommon.gBgColor1, mdlCommon.gBgColor2, 90)
        e.Graphics.FillRectangle(gbrush, 0, 0, Me.Width, Me.Height)
        gbrush.Dispose()
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' Commits the cell being edited, such as a just-ticked Chon box, to its row. Without
            ' this, the last edit would be missing when the table is read.
            grdViewHocPhanTinChi.EndEdit()
            ' DataSource is the DataView set in Load, so the late-bound .Table reaches the
            ' DataTable behind it.
            Dim dtMonTinChi As DataTable = grdViewHocPhanTinChi.DataSource.Table
            Call TaoLopTinChi(mclsMonTC.Ky_dang_ky, mclsMonTC.Tu_ngay, mclsMonTC.Den_ngay, mID_he, mKhoa_hoc, mID_khoa, mID_chuyen_nganh, dtMonTinChi)

            Call Thongbao("Đã cập nhật lớp tín chỉ thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' A Tag of 1 tells the caller that creation ran; cmdClose sets 0 instead.
            Me.Tag = 1
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Tag = 0
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rows are processed in table order, and only rows with Chon equal to "1" and a non-empty
    ''' Ky_hieu go on. A negative index from ThemMoi_ESSmon_tin_chi skips the row, while a
    ''' non-negative one may point to a new or an existing subject. An exception stops the remaining
    ''' rows and is shown in a message instead of reaching cmdAdd.
    ''' </summary>
    Private Sub TaoLopTinChi(ByVal Ky_dang_ky As Integer, ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal ID_he As Integer, ByVal khoa_hoc As Integer, ByVal ID_khoa As Integer, ByVal ID_chuyen_nganh As Integer, ByVal dtMonTinChi As DataTable)
        Try
            Dim IDX_Mon_tin_chi As Integer
            For iRow As Integer = 0 To dtMonTinChi.Rows.Count - 1
                If dtMonTinChi.Rows(iRow).Item("Chon").ToString = "1" Then
                    If dtMonTinChi.Rows(iRow).Item("Ky_hieu").ToString <> "" Then
                        IDX_Mon_tin_chi = ThemMoi_ESSmon_tin_chi(Ky_dang_ky, dtMonTinChi.Rows(iRow), ID_he, khoa_hoc, ID_khoa, ID_chuyen_nganh)
                        If IDX_Mon_tin_chi >= 0 Then
                            Call ThemMoi_ESSlop_tin_chi(dtMonTinChi.Rows(iRow), IDX_Mon_tin_chi, Tu_ngay, Den_ngay)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the index in mclsMonTC of the subject to attach classes to, or -1 to skip the row.
    ''' Ky_hieu, Ky_hieu_lop and So_hoc_trinh must all be non-empty. Tim_idx matches on those three,
    ''' with So_hoc_trinh converted to Integer for the lookup.
    ''' </summary>
    Private Function ThemMoi_ESSmon_tin_chi(ByVal Ky_dang_ky As Integer, ByVal dtMonTinChi As DataRow, ByVal ID_he As Integer, ByVal khoa_hoc As Integer, ByVal ID_khoa As Integer, ByVal ID_chuyen_nganh As Integer) As Integer
        Dim objMonTC As ESSMonTinChi
        Dim phamvi_dkMonTC As ESSPhamViDangKy
        Dim ID_mon As Integer = 0
        Dim IDX_Mon_tin_chi As Integer = -1
        Dim ID_mon_tin_chi As Integer
        If dtMonTinChi.Item("Ky_hieu").ToString <> "" And dtMonTinChi.Item("Ky_hieu_lop").ToString <> "" And dtMonTinChi.Item("So_hoc_trinh").ToString <> "" Then
            IDX_Mon_tin_chi = mclsMonTC.Tim_idx(dtMonTinChi.Item("Ky_hieu").ToString, dtMonTinChi.Item("Ky_hieu_lop").ToString, CType(dtMonTinChi.Item("So_hoc_trinh").ToString, Integer))
            ' On an existing match, Yes returns -1 so the row is skipped and the class code can be
            ' changed. No returns the existing index, so new sections are added to that subject.
            If IDX_Mon_tin_chi >= 0 Then
                'Thông báo môn đã tồn tại có muốn cập nhật vào danh sách lớp tín chỉ hay ko ?
                If Thongbao("Ký hiệu lớp tín chỉ của Học phần có mã :" & dtMonTinChi.Item("Ky_hieu").ToString & _
                            " đã tồn tại trong danh sách" & vbNewLine & _
                            "Bạn hãy nhập ký hiệu lớp tín chỉ khác." & vbNewLine & _
                            "Nếu không chương trình tự động cập nhật danh sách lớp của học phần tí chỉ đã tồn tại", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = vbYes Then
                    Return -1
                Else
                    Return IDX_Mon_tin_chi
                End If

            Else
                objMonTC = New ESSMonTinChi
                objMonTC.Ky_dang_ky = Ky_dang_ky
                objMonTC.Ky_hieu = dtMonTinChi.Item("Ky_hieu").ToString
                objMonTC.Ky_hieu_lop_tc = dtMonTinChi.Item("Ky_hieu_lop").ToString
                ' ID_mon must convert to Integer; non-numeric text throws, and TaoLopTinChi
                ' reports the error.
                ID_mon = CType(dtMonTinChi.Item("ID_mon").ToString, Integer)
                objMonTC.ID_mon = ID_mon
                If dtMonTinChi.Item("So_hoc_trinh").ToString <> "" Then objMonTC.So_hoc_trinh = CType(dtMonTinChi.Item("So_hoc_trinh").ToString, Double)
                objMonTC.He_so = 1
                objMonTC.Ly_thuyet = CType(dtMonTinChi.Item("Ly_thuyet").ToString, Integer)
                objMonTC.Thuc_hanh = CType(dtMonTinChi.Item("Thuc_hanh").ToString, Integer)
                objMonTC.Bai_tap = CType(dtMonTinChi.Item("Bai_tap").ToString, Integer)
                objMonTC.Bai_tap_lon = CType(dtMonTinChi.Item("Bai_tap_lon").ToString, Integer)
                ' Nothing is inserted when ID_mon is 0 or less; the function then falls through to
                ' -1.
                If ID_mon > 0 Then
                    'Thêm mới vào bảng môn học tín chỉ, trả về ID của môn tín chỉ
                    ID_mon_tin_chi = mclsMonTC.ThemMoi_ESSMonTinChi(objMonTC)
                    objMonTC.ID_mon_tc = ID_mon_tin_chi
                    ' The registration scope ties the new subject ID to the context values passed
                    ' to ShowDialog.
                    phamvi_dkMonTC = New ESSPhamViDangKy
                    phamvi_dkMonTC.ID_mon_tc = ID_mon_tin_chi
                    phamvi_dkMonTC.ID_he = ID_he
                    phamvi_dkMonTC.Khoa_hoc = khoa_hoc
                    phamvi_dkMonTC.ID_khoa = ID_khoa
                    phamvi_dkMonTC.ID_chuyen_nganh = ID_chuyen_nganh
                    'Thêm môn tin chỉ vào bảng phạm vi đăng ký
                    mclsMonTC.ThemMoi_ESSPhamViDangKy(phamvi_dkMonTC)
                    'Add vào danh sách môn tín chỉ
                    mclsMonTC.Add(objMonTC)
                    ' The index is taken as Count - 1 right after Add, which is the last position
                    ' in the collection.
                    IDX_Mon_tin_chi = mclsMonTC.Count - 1
                    Return IDX_Mon_tin_chi
                End If
            End If
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Creates So_lop lecture sections for the subject at idx_mon_tc. Under each lecture section it
    ''' adds So_top practice groups, and it inserts one placeholder event per lecture or practice
    ''' period pair.
    ''' </summary>
    Private Function ThemMoi_ESSlop_tin_chi(ByVal drSrc As DataRow, ByVal idx_mon_tc As Integer, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As Integer
        Dim ID_lop_tin_chi As Integer
        Dim IDX_Lop_tin_chi As Integer

        'Lưu lớp tín chỉ
        Dim objLopTC As ESSLopTinChi = New ESSLopTinChi
        Dim objSuKienDT As ESSSu_kien = New ESSSu_kien
        Dim So_lop As Integer
        Dim So_cap_tiet_lt, So_cap_tiet_th As Integer
        ' So_lop must be convertible to Integer; a value of 0 skips the loop and creates no
        ' sections.
        So_lop = CType(drSrc.Item("So_lop"), Integer)
        ' Lecture sections are numbered 1 to So_lop through STT_lop, with ID_lop_lt set to 0.
        ' Tim_lop_tc_idx matches on that pair plus the subject index, so a rerun for an existing
        ' subject reuses sections with the same number.
        For lop As Integer = 1 To So_lop
            objLopTC = New ESSLopTinChi
            objLopTC.ID_lop_lt = 0
            objLopTC.ID_mon_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc).ID_mon_tc
            objLopTC.STT_lop = lop
            If IsNumeric(drSrc.Item("So_sv_min").ToString) Then objLopTC.So_sv_min = CType(drSrc.Item("So_sv_min"), Integer)
            If IsNumeric(drSrc.Item("So_sv_max").ToString) Then objLopTC.So_sv_max = CType(drSrc.Item("So_sv_max"), Integer)
            ' So_cap_tiet_lt and So_cap_tiet_th are declared outside the loop. A non-numeric cell
            ' therefore keeps the previous row's count, which is 0 at first.
            If IsNumeric(drSrc.Item("Cap_tiet_LT").ToString) Then So_cap_tiet_lt = CType(drSrc.Item("Cap_tiet_LT"), Integer)
            If IsNumeric(drSrc.Item("Cap_tiet_TH").ToString) Then So_cap_tiet_th = CType(drSrc.Item("Cap_tiet_TH"), Integer)
            objLopTC.Tu_ngay = Tu_ngay
            objLopTC.Den_ngay = Den_ngay

            ' A Ca_hoc of -1 and a room and staff of 0 leave the section unscheduled and
            ' unassigned.
            objLopTC.Ca_hoc = -1
            objLopTC.So_tiet_tuan = CType(drSrc.Item("So_tiet_tuan"), Integer)
            objLopTC.ID_phong = 0
            objLopTC.ID_cb = 0
            IDX_Lop_tin_chi = mclsMonTC.Tim_lop_tc_idx(idx_mon_tc, objLopTC.STT_lop, objLopTC.ID_lop_lt)
            If IDX_Lop_tin_chi < 0 Then
                ID_lop_tin_chi = mclsMonTC.ThemMoi_ESSLopTinChi(objLopTC)
                objLopTC.ID_lop_tc = ID_lop_tin_chi
                mclsMonTC.ESSMonTinChi(idx_mon_tc).dsLopTinChi.Add(objLopTC)
                ' Each event is a placeholder with Da_xep_lich True, day and period set to -1, and
                ' a length of 0. One objSuKienDT is reused for every insert, and its fields are
                ' changed in place.
                For sotiet_LT As Integer = 1 To So_cap_tiet_lt
                    With objSuKienDT
                        .ID_lop_tc = ID_lop_tin_chi
                        .ID_phong = 0
                        .ID_cb = 0
                        .Ca_hoc = CType(-1, eCA_HOC)
                        .Thu = CType(-1, eTHU)
                        .Tiet = -1
                        .So_tiet = 0
                        .Loai_tiet = CType(0, eLOAI_TIET)
                        .Da_xep_lich = True
                    End With
                    mus4.SuKiensTinChi_InsertDB(objSuKienDT)
                Next
            Else
                ' For an existing section only its ID is taken, to act as the parent for practice
                ' groups; no lecture events are inserted.
                ID_lop_tin_chi = mclsMonTC.ESSMonTinChi(idx_mon_tc).dsLopTinChi.ESSLopTinChi(IDX_Lop_tin_chi).ID_lop_tc
            End If
            'Tạo lớp thực hành
            IDX_Lop_tin_chi = ID_lop_tin_chi
            ' IDX_Lop_tin_chi now holds the lecture section's database ID, not a list index. It
            ' becomes the ID_lop_lt of every practice group below.
            If IsNumeric(drSrc.Item("So_top").ToString) = True Then
                If CType(drSrc.Item("So_top").ToString, Integer) > 0 Then

                    ' objLopLT keeps the lecture section's values while objLopTC is replaced for
                    ' each group.
                    Dim objLopLT As ESSLopTinChi = objLopTC
                    For lop_lt As Integer = 1 To CType(drSrc.Item("So_top").ToString, Integer)
                        ' Each practice section is a new object; dates, Ca_hoc, So_tiet_tuan,
                        ' room and staff are copied from the lecture section.
                        objLopTC = New ESSLopTinChi
                        objLopTC.ID_mon_tc = objLopLT.ID_mon_tc
                        objLopTC.Tu_ngay = objLopLT.Tu_ngay
                        objLopTC.Den_ngay = objLopLT.Den_ngay
                        objLopTC.Ca_hoc = objLopLT.Ca_hoc
                        objLopTC.So_tiet_tuan = objLopLT.So_tiet_tuan
                        objLopTC.ID_phong = objLopLT.ID_phong
                        objLopTC.ID_cb = objLopLT.ID_cb
                        objLopTC.ID_lop_lt = IDX_Lop_tin_chi
                        objLopTC.STT_lop = lop_lt
                        ' Sizes are split across So_top groups. The "/" gives a Double, and CType
                        ' rounds it to the nearest integer with ties to even. For example, a min
                        ' of 50 with So_top 3 gives 16.67, which becomes 17. A max of 50 with
                        ' So_top 4 gives 12.5, which becomes 12, plus 1 for 13.
                        If IsNumeric(drSrc.Item("So_sv_min").ToString) Then objLopTC.So_sv_min = CType(drSrc.Item("So_sv_min") / drSrc.Item("So_top"), Integer)
                        If IsNumeric(drSrc.Item("So_sv_max").ToString) Then objLopTC.So_sv_max = CType(drSrc.Item("So_sv_max") / drSrc.Item("So_top"), Integer) + 1
                        ID_lop_tin_chi = mclsMonTC.ThemMoi_ESSLopTinChi(objLopTC)
                        objLopTC.ID_lop_tc = ID_lop_tin_chi
                        mclsMonTC.ESSMonTinChi(idx_mon_tc).dsLopTinChi.Add(objLopTC)
                        ' Practice events change only ID_lop_tc and set Loai_tiet to 1 on the
                        ' shared object. Its other fields keep their last values: those set in the
                        ' lecture loop if it ran in this call, otherwise the defaults of the new
                        ' ESSSu_kien.
                        For sotiet_TH As Integer = 1 To So_cap_tiet_th
                            objSuKienDT.ID_lop_tc = ID_lop_tin_chi
                            objSuKienDT.Loai_tiet = CType(1, eLOAI_TIET)
                            mus4.SuKiensTinChi_InsertDB(objSuKienDT)
                        Next

                    Next
                End If

            End If
        Next

    End Function
End Class
