' Attaches whole administrative classes to one credit class and detaches them again, enrolling or
' unenrolling each of their students. The DataRow given to the constructor supplies the subject
' and credit-class IDs. On load the form binds that credit class's current list of classes to the
' grid and fills the class picker. Choosing from the picker copies the name into the text box, and
' Enter there validates the class and enrolls its students; Remove deletes the enrollments of the
' focused class. ID_lops_ok, a comma-terminated list of class IDs, grows on each successful Enter
' and shrinks on each Remove.
Imports ESS.Bussines
Imports ESS.Objects
Imports CalviNo.mdlCommon

Public Class frmEDU_DangKyTinChiChoLop
    ''' <summary>
    ''' Stays False until Load reaches its last step, so selection changes raised while the picker
    ''' is being filled are ignored. If Load throws, it stays False for the life of the form.
    ''' </summary>
    Dim Loader = False
    Dim Hoc_ky As Integer = 0
    Dim Nam_hoc As String = ""
    ''' <summary>
    ''' Row describing the credit class; Load reads Ten_mon, Ky_hieu, So_tin_chi, Ten_lop_tc,
    ''' ID_lop_tc, ID_mon and ID_mon_tc from it.
    ''' </summary>
    Dim mdr As DataRow = Nothing
    Dim mdtLop As DataTable
    Dim ID_mon As Integer = 0
    Dim ID_mon_tc As Integer = 0
    Dim ID_lop_tc As Integer = 0
    ''' <summary>
    ''' Comma-terminated class ID list such as "5,12,"; each ID is followed by a comma so entries
    ''' can be matched and cut out with delimiters.
    ''' </summary>
    Dim ID_lops_ok As String = ""
    Dim clsDM As New DanhMuc_Bussines
    Dim clsLop As New Lop_Bussines(gobjUser.dsID_lop, -1, -1, -1)
    Public Sub New(ByVal _dr As DataRow)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mdr = _dr
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub lorlaVia_DangKyLopTinChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetQuyenTruyCap(Nothing, cmdRemove, Nothing, Nothing)
            FillComBoBox()
            lblHocPhan.Text = mdr("Ten_mon").ToString() + "- Mã môn: " + mdr("Ky_hieu").ToString()
            lblSo_tin_chi.Text = mdr("So_tin_chi").ToString()
            lblTen_lop_tc.Text = mdr("Ten_lop_tc").ToString()
            '-----------------------------------------
            ID_lop_tc = mdr("ID_lop_tc")
            ' Like ID_lop_tc above, these implicit conversions throw on DBNull, which sends
            ' control to the Catch with Loader still False.
            ID_mon = mdr("ID_mon")
            ID_mon_tc = mdr("ID_mon_tc")
            ' The three IDs must be set before this point because this query and both enrollment
            ' paths depend on them.
            mdtLop = clsLop.Danh_sach_lop_dang_ky_tin_chi(ID_lop_tc, ID_lops_ok)
            ' The grid is bound to a DataView, and the other handlers read DataSource back as a
            ' DataView, so every rebind keeps using DefaultView.
            grcDanhSach.DataSource = mdtLop.DefaultView
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub FillComBoBox()
        Dim sSQL As String = ""
        ' HAVING compares against the largest Khoa_hoc in the whole table, so only classes of the
        ' newest intake are listed; grouping on all three columns folds identical rows into one.
        sSQL = "SELECT ID_lop,Ten_lop FROM STU_Lop " & _
               " GROUP BY Khoa_hoc,ID_lop,Ten_lop " & _
               " HAVING  Khoa_hoc= (SELECT Max(Khoa_hoc) FROM STU_Lop) " & _
               " ORDER BY Ten_lop"
        Dim dt As DataTable = clsDM.DanhMuc_Load(sSQL)
        FillCombo(cmbLop, dt)
    End Sub
    Private Sub lorlaVia_DangKyLopTinChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' An angle of 90 gives a top-to-bottom blend from gBgColor1 to gBgColor2 across the form's
        ' full size; the brush is disposed after each paint.
        Dim brush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Width, Height)
        brush.Dispose()
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub lorlaVia_DangKyLopTinChiChoNhieu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub
    ''' <summary>
    ''' Does the same work as the Enter handler but in a different order: the class is appended to
    ''' ID_lops_ok before the student checks, and each student is checked and then inserted in turn.
    ''' Students ahead of the first one already registered are therefore inserted before the handler
    ''' exits.
    ''' </summary>
    Private Sub txtTen_lop_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim dv As DataView = grvDanhSach.DataSource
            Dim dt As New DataTable
            dt = dv.ToTable.Copy

            Dim ID_lop = ""
            If txtTen_lop.Text.Trim.Length = 0 Then Exit Sub
            Dim dtLop As DataTable = clsLop.Get_Lop(txtTen_lop.Text.Trim)
            If dtLop.Rows.Count > 0 Then
                If ID_lops_ok.IndexOf(dtLop.Rows(0)("ID_lop").ToString) >= 0 Then
                    txtTen_lop.Clear()
                    Exit Sub
                End If

                Dim dtCTDT As New DataTable
                'kiểm tra lớp hành chính được đăng ký có được đăng kỹ theo chương trình đào tạo của học phần này ko?
                Dim sSQL As String = ""
                sSQL = "SELECT id_mon FROM PLAN_ChuongTrinhDaoTaoChiTiet " & _
                "WHERE ID_mon=" & ID_mon & _
                " AND ID_dt=" & dtLop.Rows(0)("ID_dt").ToString
                dtCTDT = clsDM.DanhMuc_Load(sSQL)
                If dtCTDT.Rows.Count = 0 Then
                    Thongbao("Lớp bạn chọn không đăng ký học được theo học phần này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    txtTen_lop.Clear()
                    Exit Sub
                End If

                ID_lops_ok &= dtLop.Rows(0)("ID_lop").ToString & ","
                ID_lop = dtLop.Rows(0)("ID_lop").ToString
                Dim dr As DataRow = dt.NewRow
                dr.ItemArray = dtLop.Rows(0).ItemArray
                dt.Rows.Add(dr)
                grcDanhSach.DataSource = dt.DefaultView

                Dim clsDSSV As New DanhSachSinhVien_Bussines(ID_lop, False)
                Dim dvDSSV As DataView = clsDSSV.Danh_sach_sinh_vien().DefaultView()
                Dim ID_SV As Integer = 0
                Dim ID_DT As Integer = 0
                Dim clsDKHP As New DanhSachLopTinChi_Bussines
                Dim sSQLCheck As String = "SELECT distinct ID_sv FROM STU_DANHSACHLOPTINCHI " & _
                "WHERE ID_lop_tc IN (SELECT ID_lop_tc FROM PLAN_MonTinChi_TC mtc INNER JOIN PLAN_LOPTINCHI_TC ltc ON mtc.ID_mon_tc=ltc.ID_mon_tc WHERE mtc.id_mon_tc =" & ID_mon_tc & ")"
                For i As Integer = 0 To dvDSSV.Count - 1
                    ID_SV = dvDSSV(i)("ID_sv")
                    ID_DT = dvDSSV(i)("ID_dt")
                    'lưu thông tin vào bảng đăng ký học phần
                    If ID_SV > 0 And ID_DT > 0 Then

                        Dim dt_CK As DataTable = clsDM.DanhMuc_Load(sSQLCheck & " AND ID_sv= " & ID_SV)
                        If dt_CK.Rows.Count > 0 Then
                            Thongbao("Lớp bạn chọn đã được đăng ký theo học phần này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            txtTen_lop.Clear()
                            Exit Sub
                        End If
                        Dim objDKHP As New ESSDanhSachLopTinChi
                        objDKHP.ID_sv = ID_SV
                        objDKHP.ID_lop_tc = ID_lop_tc
                        objDKHP.Hoc_lai = 0
                        objDKHP.Huy_dang_ky = False
                        objDKHP.Ly_do = ""
                        clsDKHP.ThemMoi_ESSDanhSachLopTinChi(objDKHP)
                    End If
                Next

            Else
                Thongbao("Lớp bạn nhập không tồn tại, Bạn hãy nhập lại", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao("Thông tin lỗi: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

   
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            ' ToTable yields a separate table, so removing a row from dt does not touch the grid's
            ' bound data. The focused row stays readable for the later GetFocusedDataRow calls
            ' until the grid is rebound at the end.
            Dim dv As DataView = grvDanhSach.DataSource
            Dim dt As DataTable = dv.ToTable

            '-----xóa dữ liệu trên grid------------
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Only the first row whose ID_lop matches the focused row is removed.
                If dt.Rows(i)("ID_lop") = grvDanhSach.GetFocusedDataRow()("ID_lop") Then
                    dt.Rows.RemoveAt(i)
                    Exit For
                End If
            Next

            Dim clsDSSV As New DanhSachSinhVien_Bussines(grvDanhSach.GetFocusedDataRow()("ID_lop").ToString, False)
            Dim dvDSSV As DataView = clsDSSV.Danh_sach_sinh_vien().DefaultView()
            Dim ID_SV As Integer = 0
            Dim ID_DT As Integer = 0
            Dim clsDKHP As New DanhSachLopTinChi_Bussines
            ' Students whose ID_sv or ID_dt is not positive are skipped, matching the filter used
            ' when they were enrolled.
            For i As Integer = 0 To dvDSSV.Count - 1
                ID_SV = dvDSSV(i)("ID_sv")
                ID_DT = dvDSSV(i)("ID_dt")
                'xóa
                If ID_SV > 0 And ID_DT > 0 Then
                    ' Each qualifying student is unenrolled from this form's ID_lop_tc, not from
                    ' other credit classes of the same subject.
                    clsDKHP.Xoa_ESSDanhSachLopTinChi_Mon(ID_SV, ID_lop_tc)
                End If
            Next
            ' Wrapping in commas lets the first entry match too. For "5,12," with 12 focused:
            ' ",5,12," becomes ",5,", and Substring(1) leaves "5,". With 5 focused, the result is
            ' "12,".
            ID_lops_ok = ("," & ID_lops_ok).Replace("," & grvDanhSach.GetFocusedDataRow()("ID_lop").ToString & ",", ",").Substring(1)
            grcDanhSach.DataSource = dt.DefaultView
            grcDanhSach.RefreshDataSource()
        Catch ex As Exception
            Thongbao("Lỗi xóa đăng ký lớp: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbLop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLop.SelectedIndexChanged
        ' Guards against the selection events that FillCombo raises during Load.
        If Not Loader Then Exit Sub
        If cmbLop.Text <> "" Then
            txtTen_lop.Text = cmbLop.Text
            txtTen_lop.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter runs these steps in order: the class must exist, must not already be in ID_lops_ok,
    ''' and its ID_dt curriculum must contain ID_mon. All students are checked before any is inserted.
    ''' </summary>
    Private Sub txtTen_lop_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTen_lop.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ' The grid's rows are copied so the new class can be appended to a fresh table
                ' before the grid is rebound.
                Dim dv As DataView = grvDanhSach.DataSource
                Dim dt As New DataTable
                dt = dv.ToTable.Copy

                Dim ID_lop = ""
                If txtTen_lop.Text.Trim.Length = 0 Then Exit Sub
                Dim dtLop As DataTable = clsLop.Get_Lop(txtTen_lop.Text.Trim)
                If dtLop.Rows.Count > 0 Then
                    ' Both sides are wrapped in commas, so only whole IDs match. With ID_lops_ok
                    ' "12,5,", ID 2 searches for ",2," in ",12,5," and is not found, while ID 5
                    ' finds ",5,".
                    If ("," & ID_lops_ok).IndexOf("," & dtLop.Rows(0)("ID_lop").ToString & ",") >= 0 Then
                        txtTen_lop.Clear()
                        Exit Sub
                    End If

                    Dim dtCTDT As New DataTable
                    'kiểm tra lớp hành chính được đăng ký có được đăng kỹ theo chương trình đào tạo của học phần này ko?
                    Dim sSQL As String = ""
                    ' The class passes only when the curriculum row for its ID_dt contains this
                    ' subject's ID_mon.
                    sSQL = "SELECT id_mon FROM PLAN_ChuongTrinhDaoTaoChiTiet " & _
                    "WHERE ID_mon=" & ID_mon & _
                    " AND ID_dt=" & dtLop.Rows(0)("ID_dt").ToString
                    dtCTDT = clsDM.DanhMuc_Load(sSQL)
                    If dtCTDT.Rows.Count = 0 Then
                        Thongbao("Lớp bạn chọn không đăng ký học theo học phần này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        txtTen_lop.Clear()
                        Exit Sub
                    End If

                    ID_lop = dtLop.Rows(0)("ID_lop").ToString


                    Dim clsDSSV As New DanhSachSinhVien_Bussines(ID_lop, False)
                    Dim dvDSSV As DataView = clsDSSV.Danh_sach_sinh_vien().DefaultView()
                    Dim ID_SV As Integer = 0
                    Dim ID_DT As Integer = 0
                    Dim clsDKHP As New DanhSachLopTinChi_Bussines
                    ' Matches a student enrolled in any credit class under ID_mon_tc, not only
                    ' ID_lop_tc. A student already in a sibling credit class of the same offering
                    ' therefore blocks the whole administrative class.
                    Dim sSQLCheck As String = "SELECT distinct ID_sv FROM STU_DANHSACHLOPTINCHI " & _
                    "WHERE ID_lop_tc IN (SELECT ID_lop_tc FROM PLAN_MonTinChi_TC mtc INNER JOIN PLAN_LOPTINCHI_TC ltc ON mtc.ID_mon_tc=ltc.ID_mon_tc WHERE mtc.id_mon_tc =" & ID_mon_tc & ")"

                    ' The first pass only checks. One already-registered student rejects the class
                    ' before any student is inserted.
                    For i As Integer = 0 To dvDSSV.Count - 1
                        ID_SV = dvDSSV(i)("ID_sv")
                        ID_DT = dvDSSV(i)("ID_dt")
                        If ID_SV > 0 And ID_DT > 0 Then
                            If clsDM.DanhMuc_Load(sSQLCheck & " AND ID_sv= " & ID_SV).Rows.Count > 0 Then
                                Thongbao("Lớp bạn chọn đã được đăng ký theo học phần này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                txtTen_lop.Clear()
                                Exit Sub
                            End If
                        End If
                    Next

                    For i As Integer = 0 To dvDSSV.Count - 1
                        ID_SV = dvDSSV(i)("ID_sv")
                        ID_DT = dvDSSV(i)("ID_dt")
                        'lưu thông tin vào bảng đăng ký học phần
                        If ID_SV > 0 And ID_DT > 0 Then
                            ' Each student is checked again just before insertion, using the same
                            ' query as the first pass.
                            Dim dt_CK As DataTable = clsDM.DanhMuc_Load(sSQLCheck & " AND ID_sv= " & ID_SV)
                            If dt_CK.Rows.Count > 0 Then
                                Thongbao("Lớp bạn chọn đã được đăng ký theo học phần này!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                txtTen_lop.Clear()
                                Exit Sub
                            End If
                            ' New enrollments are written as first attempts, not cancelled, with
                            ' an empty reason.
                            Dim objDKHP As New ESSDanhSachLopTinChi
                            objDKHP.ID_sv = ID_SV
                            objDKHP.ID_lop_tc = ID_lop_tc
                            objDKHP.Hoc_lai = 0
                            objDKHP.Huy_dang_ky = False
                            objDKHP.Ly_do = ""
                            clsDKHP.ThemMoi_ESSDanhSachLopTinChi(objDKHP)
                        End If
                    Next

                    ' From here on the class counts as added on this form. Entering it again only
                    ' clears the box.
                    ID_lops_ok &= dtLop.Rows(0)("ID_lop").ToString & ","

                    Dim dr As DataRow = dt.NewRow
                    ' ItemArray is assigned by position, so the columns returned by Get_Lop must
                    ' line up with the grid table's columns.
                    dr.ItemArray = dtLop.Rows(0).ItemArray
                    dt.Rows.Add(dr)
                    grcDanhSach.DataSource = dt.DefaultView
                Else
                    ' Reached when Get_Lop returns no row for the typed name; the text is left in
                    ' the box so it can be corrected.
                    Thongbao("Lớp bạn nhập không tồn tại, Bạn hãy nhập lại", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Catch ex As Exception
                Thongbao("Thông tin lỗi: " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
    End Sub


End Class
