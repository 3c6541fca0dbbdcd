' Windows form for registering students into credit class sections. The sections come from the
' mdvLop view supplied to the constructor and are bound to grcHocPhanTC. cmdDangKy registers every
' student in the other supplied view into each checked section, and cmdDangKy_SV registers one
' student found through btnSearch or txtMa_sv. Focusing a section reloads its registered students
' into grcDanhSach, where checked rows can be deleted. The Loader flag, the clsLopTC instance
' replaced on each selection, and ID_sv are shared state that ties these handlers together.
Imports ESS

Public Class lorlaVia_DangKyLopHocPhanTinChi_LuanVanTotNghiep
    ''' <summary>
    ''' Stays False until Load has bound the section grid, so SelectionChanged ignores events raised
    ''' during binding.
    ''' </summary>
    Dim Loader As Boolean = False
    Dim midx_mon As Integer = -1
    Dim mKy_dang_ky As Integer = 0
    Dim plan As Bussines.Scheduling_Bussines
    Dim mHoc_ky As Integer = 0
    Dim mNam_hoc As String = ""
    Dim mID_he As Integer = 0
    Dim mEmpty_cb As Boolean = False
    Dim mEmpty_ph As Boolean = False
    Dim misReadOnly As Boolean = False


    Dim dtPhongHoc As New DataTable
    Dim dtCaHoc As New DataTable
    Dim dtGiangVien As New DataTable

    Dim clsPhongHoc As New Bussines.PhongHoc_Bussines
    Dim clsGangVien As New Bussines.GiangVien_Bussines(0, 0)
    Dim clsDM As New Bussines.DanhMuc_Bussines

    Dim sTen_mon As String = ""
    ''' <summary>
    ''' Students registered in bulk by cmdDangKy, one registration per student for each checked
    ''' section.
    ''' </summary>
    Dim mdsSVLuanVan As DataView
    ''' <summary>
    ''' Section rows. The register handlers read ID_lop_tc from this view at the same index as the
    ''' checked row of the grid's view.
    ''' </summary>
    Dim mdvLop As DataView
    Dim mclsMonTC As Bussines.MonTinChi_Bussines
    ''' <summary>
    ''' Starts unbound for the existence, insert and update calls. SelectionChanged replaces it with
    ''' an instance bound to the focused section, and cmdDelete then deletes through that instance.
    ''' </summary>
    Dim clsLopTC As New Bussines.DanhSachLopTinChi_Bussines
    Dim mID_mon_tc As Integer = 0
    Dim mID_lop_tc As Integer = 0
    Dim mID_mon As Integer = 0
    ''' <summary>
    ''' A value of 0 means no single student is chosen. It is set by btnSearch or by Enter in
    ''' txtMa_sv, and cleared after cmdDangKy_SV registers.
    ''' </summary>
    Dim ID_sv As Integer = 0
    Dim ID_dt As Integer = 0
    Dim objSV As ESS.Objects.ESSThongTinSinhVien
    ''' <summary>
    ''' Load later binds the stored section view; the student view is only read when registering.
    ''' </summary>
    Public Sub New(ByVal _dv_SVLuanVan As DataView, ByVal _dvLop As DataView)
        InitializeComponent()
        mdsSVLuanVan = _dv_SVLuanVan
        mdvLop = _dvLop
    End Sub


    Private Sub lorlaVia_LopTinChiList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key code 46 is Keys.Delete, handled for the whole form by the shared helper.
        If e.KeyCode = 46 Then mdlCommon.HandleCombo_Delkey(Me)
    End Sub

    Private Sub lorlaVia_LopTinChiList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An empty view binds Nothing, so both register handlers exit at their first check.
        If mdvLop.Count > 0 Then
            grcHocPhanTC.DataSource = mdvLop
        Else
            grcHocPhanTC.DataSource = Nothing
        End If
        Loader = True
    End Sub

    Private Sub lorlaVia_LopTinChiList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim mybrush As Brush
        ' Vertical gradient at 90 degrees between the global colours; the brush is disposed right
        ' after the fill.
        mybrush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(mybrush, 0, 0, Me.Width, Me.Height)
        mybrush.Dispose()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdDangKy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDangKy.Click
        If grvHocPhanTC.DataSource Is Nothing Then Exit Sub
        Dim myview As DataView = CType(grvHocPhanTC.DataSource, DataView)
        Dim kq As Boolean = False
        For _idx As Integer = 0 To myview.Count - 1
            ' A null "Chon" gives "" from ToString, so the row is skipped before CBool could fail
            ' on it.
            If myview(_idx).Item("Chon").ToString <> "" AndAlso CBool(myview(_idx).Item("Chon")) Then
                ' Checked sections are crossed with every student, so 2 checked sections and 3
                ' students give 6 existence checks.
                For i As Integer = 0 To mdsSVLuanVan.Count - 1
                    Dim objLopTC As New ESS.Objects.ESSDanhSachLopTinChi
                    objLopTC.ID_sv = CInt(mdsSVLuanVan(i).Item("ID_sv"))
                    objLopTC.ID_lop_tc = CInt(mdvLop(_idx).Item("ID_lop_tc"))
                    objLopTC.Hoc_lai = 1
                    objLopTC.Huy_dang_ky = False
                    objLopTC.Ly_do = ""
                    objLopTC.Rut_bot_hoc_phan = False
                    objLopTC.Chuyen_nganh2 = False
                    ' No existing row means the student is inserted with Hoc_lai 1 and every flag
                    ' cleared; otherwise the update call runs for that student and section.
                    If clsLopTC.DanhSachLopTinChi_TonTai((CInt(CInt(mdvLop(_idx).Item("ID_lop_tc")))), CInt(mdsSVLuanVan(i).Item("ID_sv"))).Rows.Count <= 0 Then
                        clsLopTC.ThemMoi_ESSDanhSachLopTinChi(objLopTC)
                        kq = True
                    Else
                        clsLopTC.CapNhat_ESSLopTinChi_TheoSinhVien((CInt(mdsSVLuanVan(i).Item("ID_sv"))), CInt(mdvLop(_idx).Item("ID_lop_tc")))
                        kq = True
                    End If
                Next
            End If
        Next
        If kq Then
            ' Any insert or update sets kq. The selection handler is reused to reload the student
            ' list because it never reads its arguments.
            Me.grvHocPhanTC_SelectionChanged(Nothing, Nothing)
        Else
            mdlMsg.Thongbao("Bạn hãy chọn nhóm học phần đăng ký", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    Private Sub grvHocPhanTC_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grvHocPhanTC.SelectionChanged
        ' Needs the Load flag and at least one section, since GetFocusedDataRow is read right
        ' after.
        If Loader And grvHocPhanTC.RowCount > 0 Then
            mID_mon_tc = CInt(grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc"))
            mID_lop_tc = CInt(grvHocPhanTC.GetFocusedDataRow.Item("ID_lop_tc"))
            ' A non-positive id on either column clears the list instead of querying it.
            If mID_mon_tc > 0 AndAlso mID_lop_tc > 0 Then
                Dim mKhoa As String = gobjUser.ID_dv
                Dim mChuyen_nganh As String = ""
                ' The new instance is bound to the focused section and the current user's name and
                ' department, and Danh_sach_sinh_vien reads that section's students.
                clsLopTC = New Bussines.DanhSachLopTinChi_Bussines(mID_mon_tc, mID_lop_tc, gobjUser.UserName, gobjUser.ID_phong)
                Dim dt As DataTable = clsLopTC.Danh_sach_sinh_vien()
                grcDanhSach.DataSource = dt.DefaultView
                ' RowCount is read after the new source is bound, so the caption shows the count
                ' just loaded.
                grvDanhSach.ViewCaption = "DANH SÁCH SINH VIÊN ĐĂNG KÝ HỌC PHẦN: " & grvHocPhanTC.GetFocusedDataRow.Item("Ten_mon").ToString.ToUpper & " - NHÓM: " & grvHocPhanTC.GetFocusedDataRow.Item("Ten_lop_tc") & " - CÓ " & grvDanhSach.RowCount.ToString & " SINH VIÊN"
            Else
                grcDanhSach.DataSource = Nothing
                grvDanhSach.ViewCaption = "DANH SÁCH SINH VIÊN ĐĂNG KÝ HỌC PHẦN: " & grvHocPhanTC.GetFocusedDataRow.Item("Ten_mon").ToString.ToUpper & " - NHÓM: " & grvHocPhanTC.GetFocusedDataRow.Item("Ten_lop_tc") & " - CÓ " & grvDanhSach.RowCount.ToString & " SINH VIÊN"
            End If
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Stays Nothing until a section has been focused, so nothing can be deleted before that.
        Dim myview As DataView = CType(grvDanhSach.DataSource, DataView)
        If myview Is Nothing Then Exit Sub
        Dim kq As Boolean = False
        mID_mon_tc = CInt(grvHocPhanTC.GetFocusedDataRow.Item("ID_mon_tc"))
        mID_lop_tc = CInt(grvHocPhanTC.GetFocusedDataRow.Item("ID_lop_tc"))
        ' Or evaluates both sides; an empty list or a section id of 0 ends the handler.
        If myview.Count = 0 Or mID_lop_tc = 0 Then Exit Sub
        For _idx As Integer = 0 To myview.Count - 1
            ' Each checked student row leads to a delete by that student's ID_sv and the focused
            ' section id.
            If myview(_idx).Item("Chon").ToString <> "" AndAlso CBool(myview(_idx).Item("Chon")) Then
                For i As Integer = 0 To myview.Count - 1
                    Me.clsLopTC.Xoa_ESSDanhSachLopTinChi_Mon(CInt(myview(_idx).Item("ID_sv")), mID_lop_tc)
                    kq = True
                Next
            End If
        Next
        If kq Then
            ' Reloads the list first so the deleted rows disappear before the success message.
            Me.grvHocPhanTC_SelectionChanged(Nothing, Nothing)
            mdlMsg.Thongbao("Xóa đăng ký học phần của sinh viên thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Else
            mdlMsg.Thongbao("Bạn hãy chọn nhóm học phần và sinh viên cần xóa.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    Private Sub cmdDangKy_SV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDangKy_SV.Click
        If grvHocPhanTC.DataSource Is Nothing Then Exit Sub
        ' Requires a student chosen by search or by code; the section check in the loop matches
        ' cmdDangKy.
        If ID_sv > 0 Then
            Dim myview As DataView = CType(grvHocPhanTC.DataSource, DataView)
            Dim kq As Boolean = False
            For _idx As Integer = 0 To myview.Count - 1
                If myview(_idx).Item("Chon").ToString <> "" AndAlso CBool(myview(_idx).Item("Chon")) Then
                    Dim objLopTC As New ESS.Objects.ESSDanhSachLopTinChi
                    objLopTC.ID_sv = ID_sv
                    objLopTC.ID_lop_tc = CInt(mdvLop(_idx).Item("ID_lop_tc"))
                    objLopTC.Hoc_lai = 1
                    objLopTC.Huy_dang_ky = False
                    objLopTC.Ly_do = ""
                    objLopTC.Rut_bot_hoc_phan = False
                    objLopTC.Chuyen_nganh2 = False
                    ' The same insert-or-update choice as bulk registration, but only for ID_sv.
                    If clsLopTC.DanhSachLopTinChi_TonTai((CInt(mdvLop(_idx).Item("ID_lop_tc"))), ID_sv).Rows.Count <= 0 Then
                        clsLopTC.ThemMoi_ESSDanhSachLopTinChi(objLopTC)
                        kq = True
                    Else
                        clsLopTC.CapNhat_ESSLopTinChi_TheoSinhVien(ID_sv, CInt(mdvLop(_idx).Item("ID_lop_tc")))
                        kq = True
                    End If
                End If
            Next
            If kq Then
                ' Clears the chosen student and name label so the next registration needs a new
                ' lookup; txtMa_sv keeps its text.
                ID_sv = 0
                objSV = Nothing
                lblHo_ten.Text = ""
                Me.grvHocPhanTC_SelectionChanged(Nothing, Nothing)
            Else
                mdlMsg.Thongbao("Bạn hãy chọn nhóm học phần đăng ký", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            mdlMsg.Thongbao("Bạn hãy chọn sinh viên để đăng ký", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub


    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Using disposes the search dialog after it closes. A Tag of 1 marks that a student
            ' was picked, and mID_sv is read only then.
            Using frm As lorlaVia_TimKiemSinhVien = New lorlaVia_TimKiemSinhVien
                frm.ShowDialog()
                If frm.Tag = 1 Then
                    ID_sv = frm.mID_sv
                    If ID_sv > 0 Then
                        ' Loads the student record to fill both the code box and the name label.
                        objSV = New Bussines.ThongTinSinhVien_Bussines(ID_sv, False).ESSThongTinSinhVien
                        txtMa_sv.Text = objSV.Ma_sv
                        lblHo_ten.Text = objSV.Ho_ten
                    Else
                        mdlMsg.Thongbao("Không tìm thấy sinh viên này, nhập lại mã khác", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                End If
            End Using
        Catch ex As Exception
            ' Any failure in the search or the load is shown as a message instead of propagating.
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub txtMa_sv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa_sv.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Only Enter with a non-empty code resolves the student. A non-positive id leaves
                ' the label unchanged and shows no message, unlike the search path.
                If txtMa_sv.Text <> "" Then
                    Dim clsHS As New Bussines.HoSo_Bussines
                    ID_sv = clsHS.GetID_SV(txtMa_sv.Text)
                    If ID_sv > 0 Then
                        objSV = New Bussines.ThongTinSinhVien_Bussines(ID_sv, False).ESSThongTinSinhVien
                        lblHo_ten.Text = objSV.Ho_ten
                        ' ID_dt is stored only on this path, not by the search button.
                        ID_dt = objSV.ID_dt
                    End If
                End If
            End If
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
