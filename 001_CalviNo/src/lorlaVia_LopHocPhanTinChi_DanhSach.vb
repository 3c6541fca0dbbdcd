' Lists the credit-course sections of one registration term in a DevExpress grid, and lets the
' user filter, create, edit, delete, lock, save and print them or open timetable views. Load fills
' the training-system combo and lookup tables, then sets Loader. The filter combos cascade from
' system to intake year to faculty to specialization. Opening a term through cmdOpen_ky sets
' mKy_dang_ky, binds a fresh term list with Load_TKB, and narrows it with HienThi_ESSMon_Tin_chi.
' clsMonTC and plan are rebuilt per term and handed to the child dialogs. When a dialog reports
' success through Tag "1", the grid is reloaded before the filter is reapplied.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

Imports ESS.Bussines
Imports ESS.Objects

Imports ESSUtility

Public Class lorlaVia_LopHocPhanTinChi_DanhSach

    ''' <summary>
    ''' This stays False until the very end of Load. While LoadComboBox fills the combos, the
    ''' handlers that check it do no cascading or filtering. cmbID_he's handler does not check it,
    ''' so during load the intake-year combo is still filled, but the faculty step stops there.
    ''' </summary>
    Private Loader As Boolean = False 'Nạp dữ liệu

    ''' <summary>
    ''' Recreated on every Load_TKB. Its term list is what the grid shows.
    ''' </summary>
    Private clsLopTC As LopTinChi_Bussines
    ''' <summary>
    ''' Nothing until a term is opened in cmdOpen_ky_Click, and rebuilt after a multi-section
    ''' create. Lock, unlock, save, print and delete all call it, and they sit behind the
    ''' mKy_dang_ky &gt; 0 check that is set in the same branch.
    ''' </summary>
    Private clsMonTC As MonTinChi_Bussines
    Private midx_mon As Integer = -1

    ''' <summary>
    ''' Zero means no term is open. Nearly every command checks for a value above zero before it
    ''' acts.
    ''' </summary>
    Private mKy_dang_ky As Integer = 0
    ''' <summary>
    ''' Scheduling object for the open term. It is passed by reference to the create and timetable
    ''' dialogs. It is replaced on term open, after a multi-section create, and in
    ''' HienThi_ESSData_MonTinChi.
    ''' </summary>
    Private plan As Scheduling_Bussines

    ''' <summary>
    ''' Semester number taken from the term dialog's combo index plus one. Together with mNam_hoc it
    ''' feeds Ky2to10 when a semester index is needed for section creation.
    ''' </summary>
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mID_he As Integer = 0

    Private mEmpty_cb As Boolean = False
    Private mEmpty_ph As Boolean = False

    ''' <summary>
    ''' Set to True in Load when the signed-in user has an ID_khoa above zero.
    ''' </summary>
    Private misReadOnly As Boolean = False

    ''' <summary>
    ''' Room list, loaded once in Load and later passed to the assign-to-class dialog.
    ''' </summary>
    Private dtPhongHoc As DataTable = New DataTable
    Private dtCaHoc As DataTable = New DataTable
    ''' <summary>
    ''' Lecturer list. It is reloaded before each use, filtered either by the focused course's
    ''' bo_mon or not filtered at all.
    ''' </summary>
    Private dtGiangVien As DataTable = New DataTable

    Private clsPhongHoc As PhongHoc_Bussines = New PhongHoc_Bussines
    Private clsGangVien As GiangVien_Bussines = New GiangVien_Bussines(0, 0)
    Private clsDM As DanhMuc_Bussines = New DanhMuc_Bussines
    ''' <summary>
    ''' Holds the Ten_mon of the last row read by HienThi_ESSData_MonTinChi.
    ''' </summary>
    Dim sTen_mon As String = ""

    Public Sub New()
        InitializeComponent()
        ' The edit command is wired here rather than through a Handles clause. That is why
        ' cmdEdit_HPTC_ItemClick has none.
        AddHandler cmdEdit_HPTC.ItemClick, AddressOf cmdEdit_HPTC_ItemClick
        ' PopupMenu2 receives PopupMenu3's links followed by PopupMenu1's, so the combined menu
        ' shows both sets in that order. ToList materialises the concatenation before AddRange
        ' runs.
        PopupMenu2.LinksPersistInfo.AddRange(PopupMenu3.LinksPersistInfo.Concat(PopupMenu1.LinksPersistInfo).ToList)
    End Sub

    Private Sub LoadComboBox()
        Try
            ' Builds the class business object scoped to the user's class list. Only its
            ' He_dao_tao list is used here.
            Dim clsLop As Lop_Bussines = New Lop_Bussines(gobjUser.dsID_lop, 0, 1, -1)
            Dim objDM As DanhMuc_Bussines = New DanhMuc_Bussines()
            Dim dt As New DataTable
            'Hệ đào tạo
            dt = clsLop.He_dao_tao()
            FillCombo(cmbID_he, dt)
            If cmbID_he IsNot Nothing Then
                ' Selecting the first entry raises cmbID_he_SelectedIndexChanged. That handler
                ' fills the intake-year combo, which starts the cascade.
                cmbID_he.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Any failure while loading the combo is shown to the user, and Load goes on to load
            ' the lookup tables.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub lorlaVia_LopTinChiList_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key pressed on the form is passed to HandleCombo_Delkey together with the
            ' form itself.
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub lorlaVia_LopTinChiList_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The order matters. The combos fill while Loader is still False, so no grid filtering
        ' happens before a term is open. The lookup tables load next, and Loader is switched on
        ' last.
        LoadComboBox()
        'load phong hoc
        dtPhongHoc = clsPhongHoc.DanhSachPhongHocList
        'load danh muc ca hoc
        dtCaHoc = clsDM.DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca")
        Doc_tham_so_he_thong()

        If gobjUser.ID_khoa > 0 Then
            misReadOnly = True
        End If
        ' Nothing is listed until a term is opened, so focus starts on the open-term button.
        cmdOpen_ky.Focus()
        Loader = True
    End Sub

    Private Sub lorlaVia_LopTinChiList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Paints a vertical gradient (the 90-degree angle is a Single literal) from gBgColor1 to
        ' gBgColor2 across the whole form. A new brush is created and disposed on every paint.
        Dim bgBrush As System.Drawing.Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New System.Drawing.Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0!)
        e.Graphics.FillRectangle(bgBrush, 0, 0, Me.Width, Me.Height)
        bgBrush.Dispose()
    End Sub

    ''' <summary>
    ''' This has no Handles clause. The edit handlers call it to reload the term's list after a
    ''' change. It reapplies the scope filter.
    ''' </summary>
    Private Sub cmbKy_dang_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Load_TKB must run first, because HienThi_ESSMon_Tin_chi sets RowFilter on the DataView
        ' it binds. And evaluates both operands, which is harmless for two Booleans.
        If mKy_dang_ky > 0 And Loader Then
            Load_TKB()
            HienThi_ESSMon_Tin_chi()
        End If
    End Sub

    ''' <summary>
    ''' For the focused row, reads ID_mon_tc, ID_mon and Ten_mon, looks up the subject's ID_bm, and
    ''' reloads dtGiangVien with that bo_mon's lecturers. It then replaces plan with a new
    ''' scheduling object for the term and fetches the section list of that course. A negative row
    ''' handle changes nothing, and neither does calling this before Load has finished.
    ''' </summary>
    Private Sub HienThi_ESSData_MonTinChi()
        Try
            If Loader = True Then
                Dim dView As DataView = grvHocPhanTC.DataSource
                If grvHocPhanTC.FocusedRowHandle >= 0 Then
                    Dim dt As DataTable
                    Dim idx_mon As Integer = 0
                    Dim id_mon As Integer = 0
                    Dim id_bo_mon As Integer = 0

                    idx_mon = dView(grvHocPhanTC.FocusedRowHandle)("ID_mon_tc")
                    id_mon = dView(grvHocPhanTC.FocusedRowHandle)("ID_mon")
                    sTen_mon = dView(grvHocPhanTC.FocusedRowHandle)("Ten_mon")
                    Dim clsMonHoc As MonHoc_Bussines = New MonHoc_Bussines()
                    id_bo_mon = clsMonHoc.GetMonHoc(id_mon).ID_bm
                    dtGiangVien = clsGangVien.HienThi_ESSGiangVien_list(0, id_bo_mon)

                    plan = New Scheduling_Bussines(mKy_dang_ky)
                    dt = plan.DanhSachLopTinChi(idx_mon)
                Else

                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the distinct intake years of classes with Tinh_chat=0, and of the chosen system when
    ''' its value is above zero. For system 2 the condition becomes "1=1 AND Tinh_chat=0  And
    ''' ID_he=2". Khoa_hoc is selected twice so the combo gets both its value and its display column
    ''' from the same field. Choosing the first year then raises the next handler in the cascade.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        Try
            Dim objDM As DanhMuc_Bussines = New DanhMuc_Bussines()
            Dim dt As DataTable

            Dim DKien As String = "1=1 AND Tinh_chat=0 "
            If (cmbID_he.SelectedValue > 0) Then
                DKien &= " And ID_he=" & CInt(cmbID_he.SelectedValue)
            End If

            dt = objDM.LoadDanhMuc("Select distinct Khoa_hoc,Khoa_hoc Khoa_hoc1 from  STU_Lop where " & DKien)
            FillCombo(cmbKhoa_hoc, dt)
            If cmbKhoa_hoc.Items.Count > 0 Then
                cmbKhoa_hoc.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the intake-year and major combos. It rebuilds the faculty list from the classes of
    ''' the chosen system and intake year. Each condition uses the l alias because the query joins
    ''' STU_Lop with STU_Khoa. It then refilters the grid. Before Load completes, it does nothing.
    ''' </summary>
    Private Sub cmbKhoa_hoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKhoa_hoc.SelectedIndexChanged, cmbID_nganh.SelectedIndexChanged
        Try
            If Loader Then
                Dim objDM As DanhMuc_Bussines = New DanhMuc_Bussines()
                Dim dt As DataTable
                Dim Dkien As String = "1=1"
                If (cmbID_he.SelectedValue > 0) Then
                    Dkien &= " And l.ID_he=" & CInt(cmbID_he.SelectedValue)
                End If

                If (cmbKhoa_hoc.SelectedValue > 0) Then
                    Dkien &= " And l.Khoa_hoc=" & CInt(cmbKhoa_hoc.SelectedValue)
                End If
                dt = objDM.LoadDanhMuc("Select distinct l.ID_khoa, Ten_khoa from  STU_Lop l inner join STU_Khoa k ON l.ID_khoa=k.ID_khoa where " & Dkien)
                FillCombo(cmbID_khoa, dt)

                ' A user tied to a faculty always has that faculty selected. Setting the value
                ' raises cmbID_khoa_SelectedIndexChanged, which refills the specialization list.
                If gobjUser.ID_khoa > 0 Then
                    cmbID_khoa.SelectedValue = gobjUser.ID_khoa
                End If

                HienThi_ESSMon_Tin_chi()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the specialization list from the classes matching system, faculty and intake year,
    ''' skipping any filter whose value is not above zero. For system 1, faculty 3 and intake 15 the
    ''' condition is "1=1 And l.ID_he=1 And l.ID_khoa=3 And l.Khoa_hoc=15". The grid itself is
    ''' refiltered only when the specialization selection changes.
    ''' </summary>
    Private Sub cmbID_khoa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_khoa.SelectedIndexChanged
        Try
            If Loader Then
                Dim objDM As DanhMuc_Bussines = New DanhMuc_Bussines()
                Dim dt As DataTable
                Dim Dkien As String = "1=1"
                If (cmbID_he.SelectedValue > 0) Then
                    Dkien &= " And l.ID_he=" & CInt(cmbID_he.SelectedValue)
                End If
                If (cmbID_khoa.SelectedValue > 0) Then
                    Dkien &= " And l.ID_khoa=" & CInt(cmbID_khoa.SelectedValue)
                End If
                If (cmbKhoa_hoc.SelectedValue > 0) Then
                    Dkien &= " And l.Khoa_hoc=" & CInt(cmbKhoa_hoc.SelectedValue)
                End If

                dt = objDM.LoadDanhMuc("Select distinct cn.ID_chuyen_nganh,cn.Chuyen_nganh from  STU_Lop l inner join STU_ChuyenNganh cn On l.ID_chuyen_nganh=cn.ID_chuyen_nganh where " & Dkien)
                FillCombo(cmbID_chuyen_nganh, dt)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_chuyen_nganh.SelectedIndexChanged
        ' Refilters the grid. HienThi_ESSMon_Tin_chi itself skips the work until a term is open
        ' and Load has finished.
        HienThi_ESSMon_Tin_chi()
    End Sub

    ''' <summary>
    ''' This runs on every change of the school-wide option, whether it is being checked or
    ''' unchecked. It blanks and disables the faculty and specialization combos and refilters the
    ''' grid. While the option is checked, the filter keeps only rows whose faculty, major and
    ''' specialization are all 0.
    ''' </summary>
    Private Sub optTruong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTruong.CheckedChanged
        cmbID_khoa.SelectedIndex = -1
        cmbID_chuyen_nganh.SelectedIndex = -1
        cmbID_khoa.Enabled = False
        cmbID_chuyen_nganh.Enabled = False
        HienThi_ESSMon_Tin_chi()
    End Sub

    ''' <summary>
    ''' Re-enables the two combos and reruns the intake-year handler to rebuild the faculty list
    ''' that the school-wide option blanked. A user tied to a faculty gets that faculty selected and
    ''' the combo locked.
    ''' </summary>
    Private Sub optKhoa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKhoa.CheckedChanged
        cmbID_khoa.Enabled = True
        cmbID_chuyen_nganh.Enabled = True
        Try
            If Loader Then
                cmbKhoa_hoc_SelectedIndexChanged(Nothing, Nothing)
                If gobjUser.ID_khoa > 0 Then
                    cmbID_khoa.Enabled = False
                    cmbID_khoa.SelectedValue = gobjUser.ID_khoa
                End If
                HienThi_ESSMon_Tin_chi()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Removing before adding keeps exactly one subscription, however often the grid is refiltered.
    ''' Removing a delegate that is not attached does nothing.
    ''' </summary>
    Private Sub KhoaDuLieu()
        Try
            RemoveHandler grvHocPhanTC.ShowingEditor, AddressOf grvHocPhanTC_KhoaDong_ShowingEditor
            AddHandler grvHocPhanTC.ShowingEditor, AddressOf grvHocPhanTC_KhoaDong_ShowingEditor
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A locked row opens no editor, except its "Chọn" box, which the lock and unlock commands read.
    ''' </summary>
    Private Sub grvHocPhanTC_KhoaDong_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim row As DataRow = grvHocPhanTC.GetFocusedDataRow()
        If row IsNot Nothing AndAlso Not IsDBNull(row("Locked")) AndAlso row("Locked") = True AndAlso grvHocPhanTC.FocusedColumn IsNot colChon1 Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Builds the grid's RowFilter from the current scope. The filter is reset to "1=1" before the
    ''' new string is built. For example, system 1, intake 15, the faculty option checked, a user
    ''' with no faculty, faculty combo 3, no major, and specialization 7 give "1=1 AND ID_he=1 AND
    ''' Khoa_hoc=15 AND ID_khoa=3 AND ID_chuyen_nganh=7". If no term is open or Load has not
    ''' finished, the grid is unbound instead.
    ''' </summary>
    Private Sub HienThi_ESSMon_Tin_chi()
        If mKy_dang_ky > 0 And Loader Then
            ' The grid source must be the DataView set by Load_TKB, so call it before this method.
            Dim dView As DataView = grvHocPhanTC.DataSource
            dView.RowFilter = "1=1"
            Dim st As String = "1=1"

            If Not cmbID_he.SelectedValue Is Nothing Then
                st &= " AND ID_he=" & cmbID_he.SelectedValue.ToString
            End If

            If Not cmbKhoa_hoc.SelectedValue Is Nothing Then
                st &= " AND Khoa_hoc=" & cmbKhoa_hoc.SelectedValue.ToString
            End If

            ' A user tied to a faculty cannot pick the school-wide scope. Changing these Checked
            ' values raises the option handlers, which call back into this method. Once the values
            ' already match, no further event fires, so the calls stop.
            If gobjUser.ID_khoa > 0 Then
                optTruong.Checked = False
                optKhoa.Checked = True
                optTruong.Enabled = False
            End If

            If optTruong.Checked Then
                st &= " AND ID_khoa=0"
                st &= " AND ID_nganh=0"
                st &= " AND ID_chuyen_nganh=0"
            Else
                ' For a user tied to a faculty, the user's own faculty replaces whatever the
                ' faculty combo shows.
                If gobjUser.ID_khoa > 0 Then
                    st &= " AND ID_khoa=" & gobjUser.ID_khoa.ToString
                    If Not Me.cmbID_nganh.SelectedValue Is Nothing Then
                        st &= " AND ID_nganh=" & cmbID_nganh.SelectedValue.ToString
                    End If
                    If Not Me.cmbID_chuyen_nganh.SelectedValue Is Nothing Then
                        st &= " AND ID_chuyen_nganh=" & cmbID_chuyen_nganh.SelectedValue.ToString
                    End If
                Else
                    If Not cmbID_khoa.SelectedValue Is Nothing Then
                        st &= " AND ID_khoa=" & cmbID_khoa.SelectedValue.ToString
                    End If

                    If Not Me.cmbID_nganh.SelectedValue Is Nothing Then
                        st &= " AND ID_nganh=" & cmbID_nganh.SelectedValue.ToString
                    End If
                    If Not Me.cmbID_chuyen_nganh.SelectedValue Is Nothing Then
                        st &= " AND ID_chuyen_nganh=" & cmbID_chuyen_nganh.SelectedValue.ToString
                    End If
                End If
            End If
            ' The same view is reassigned to the grid and refreshed, and the locked-row editor
            ' guard is then attached.
            dView.RowFilter = st
            grcHocPhanTC.DataSource = dView
            grvHocPhanTC.RefreshData()

            KhoaDuLieu()
        Else
            grcHocPhanTC.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' With a major above zero, loads only that major's specializations; otherwise it loads all of
    ''' them. The selected value is compared with zero through late binding.
    ''' </summary>
    Private Sub cmbID_nganh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim clsLop As Lop_Bussines = New Lop_Bussines(gobjUser.dsID_lop, 0, 1, -1)
            Dim dt As New DataTable
            If cmbID_nganh.SelectedValue > 0 Then
                dt = clsLop.Chuyen_nganh_dao_tao(CInt(cmbID_nganh.SelectedValue))
                FillCombo(cmbID_chuyen_nganh, dt)
            Else
                dt = clsLop.Chuyen_nganh_dao_tao()
                FillCombo(cmbID_chuyen_nganh, dt)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#Region "Others Methods--------------------------------------------------------"

    ''' <summary>
    ''' Prints the rows that pass the current filter. The view is copied to a table, and three
    ''' header columns are added and filled on row 0 only: two titles from the report-header
    ''' settings, and the semester and year taken from clsMonTC. An empty view prints nothing and
    ''' shows no message.
    ''' </summary>
    Private Sub cmdPrint_LopTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim dView As DataView = grvHocPhanTC.DataSource
                If dView.Count > 0 Then
                    Dim dt As DataTable = dView.ToTable
                    dt.Columns.Add("Tieu_de_ten_bo")
                    dt.Columns.Add("Tieu_de_Ten_truong")
                    dt.Columns.Add("Tieu_de")
                    Dim clsBaoCaoTD As BaoCaoTieuDe_Bussines = New BaoCaoTieuDe_Bussines(gobjUser.ID_dv, gobjUser.UserID)
                    dt.Rows(0).Item("Tieu_de_ten_bo") = clsBaoCaoTD.ESSBaoCaoTieuDe(0).Tieu_de_ten_bo
                    dt.Rows(0).Item("Tieu_de_Ten_truong") = clsBaoCaoTD.ESSBaoCaoTieuDe(0).Tieu_de_Ten_truong
                    dt.Rows(0).Item("Tieu_de") = "HỌC KỲ: " & clsMonTC.Hoc_ky & "  NĂM HỌC: " & clsMonTC.Nam_hoc
                    Dim f As lorlaVia_XemBaoCao = New lorlaVia_XemBaoCao
                    f.ShowDialog("DS hoc phan tin chi", dt, "", "", "", "")
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the section timetable modally for the currently filtered view and the term's plan.
    ''' </summary>
    Private Sub cmdViewTungKhoa_Click(sender As Object, e As EventArgs)
        If mKy_dang_ky > 0 Then
            Dim dView As DataView = grvHocPhanTC.DataSource
            Dim f As lorlaVia_XemThoiKhoaBieuLopTinChi = New lorlaVia_XemThoiKhoaBieuLopTinChi(plan, dView, "")
            f.StartPosition = FormStartPosition.CenterScreen
            f.WindowState = FormWindowState.Maximized
            f.ShowDialog()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    ''' <summary>
    ''' Opens the whole-term timetable modally, built from the term number alone.
    ''' </summary>
    Private Sub cmdTKBChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim f As lorlaVia_XemThoiKhoaBieu = New lorlaVia_XemThoiKhoaBieu(mKy_dang_ky)
                f.StartPosition = FormStartPosition.CenterScreen
                f.WindowState = FormWindowState.Maximized
                f.ShowDialog()
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Locks every checked row in the filtered view. Rows hidden by the filter are never visited,
    ''' even if they were checked earlier. Each match calls KhoaMo_MonTinChi with True and its
    ''' ID_mon_tc. When at least one row is locked, the term list is reloaded and the filter
    ''' reapplied.
    ''' </summary>
    Private Sub cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim dView As DataView = grvHocPhanTC.DataSource
                If dView.Count > 0 Then
                    Dim cnt As Integer = 0
                    For irow As Integer = 0 To dView.Count - 1
                        Dim idx_mon As Integer = dView(irow)("ID_mon_tc")
                        If dView(irow)("Chon") = True Then
                            clsMonTC.KhoaMo_MonTinChi(True, idx_mon)
                            cnt += 1
                        End If
                    Next
                    If cnt > 0 Then
                        Thongbao("Trạng thái học phần tín chỉ được đã được khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                    Else
                        Thongbao("Hãy chọn học phần tín chỉ để khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the lock command, passing False so each checked, visible row is unlocked, then
    ''' reloads if any were changed.
    ''' </summary>
    Private Sub cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim dView As DataView = grvHocPhanTC.DataSource
                If dView.Count > 0 Then
                    Dim cnt As Integer = 0
                    For irow As Integer = 0 To dView.Count - 1
                        Dim idx_mon As Integer = dView(irow)("ID_mon_tc")
                        If dView(irow)("Chon") = True Then
                            clsMonTC.KhoaMo_MonTinChi(False, idx_mon)
                            cnt += 1
                        End If
                    Next
                    If cnt > 0 Then
                        Thongbao("Trạng thái học phần tín chỉ được đã được mở khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                    Else
                        Thongbao("Hãy chọn học phần tín chỉ để mở khóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The term dialog is scoped to the chosen training system, or to 0 when the combo shows no
    ''' text. Only a Tag of "1" counts as a term being opened.
    ''' </summary>
    Private Sub cmdOpen_ky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_ky.Click
        Dim frm As lorlaVia_MoHocKyDangKy = New lorlaVia_MoHocKyDangKy
        If cmbID_he.Text = "" Then
            frm.ShowDialog(0)
        Else
            frm.ShowDialog(cmbID_he.SelectedValue)
        End If
        If frm.Tag = "1" Then
            mKy_dang_ky = frm.Ky_dang_ky
            ' The combo index is zero-based, so index 0 is semester 1.
            mHoc_ky = frm.cmbHoc_ky.SelectedIndex + 1
            mNam_hoc = frm.cmbNam_hoc.Text
            ' Binding comes before filtering, and the business objects are created afterwards. All
            ' of this runs only while Loader is True, which Load guarantees once the form is
            ' shown.
            Load_TKB()
            HienThi_ESSMon_Tin_chi()
            clsMonTC = New MonTinChi_Bussines(mKy_dang_ky)
            plan = New Scheduling_Bussines(mKy_dang_ky)
            Me.cmdDangKy.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the full, unfiltered term list from a new business object. Callers
    ''' follow it with HienThi_ESSMon_Tin_chi, which reads this DataSource as a DataView.
    ''' </summary>
    Private Sub Load_TKB()
        clsLopTC = New LopTinChi_Bussines
        grcHocPhanTC.DataSource = clsLopTC.DanhSachLopHocPhanTinChi(mKy_dang_ky)
        grvHocPhanTC.RefreshData()
    End Sub

    Private Sub cmdAdd_Multi_HPTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_Multi_HPTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim f As lorlaVia_LopHocPhanTinChi_TaoNhieuLop = New lorlaVia_LopHocPhanTinChi_TaoNhieuLop
                ''Khoa_hoc
                Dim Khoa_hoc As String = ""
                Dim obj As DanhMuc_Bussines = New DanhMuc_Bussines
                Dim clsLop As Lop_Bussines = New Lop_Bussines(0, 1, -1)
                ' The first class of the chosen system and intake year supplies Nien_khoa. Ky2to10
                ' combines it with the open semester and year into the semester index passed to
                ' the dialog. If no class matches, ky stays 0.
                Dim dtLop As DataTable = clsLop.Danh_sach_lop_he_khoa_hoc(cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue)
                Dim ky As Integer

                If dtLop.Rows.Count > 0 Then
                    Khoa_hoc = dtLop.Rows(0).Item("Nien_khoa")
                    ky = Ky2to10(Me.mHoc_ky, Me.mNam_hoc, Khoa_hoc)
                End If

                Dim lId_khoa_hoc As Integer

                ' 1 tells the dialog the sections are school-wide, and 0 means faculty scope.
                If optTruong.Checked Then
                    lId_khoa_hoc = 1
                Else
                    lId_khoa_hoc = 0
                End If

                f.ShowDialog(plan, clsMonTC, cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_khoa.SelectedValue, cmbID_chuyen_nganh.SelectedValue, ky, lId_khoa_hoc)
                ' After a successful create, both business objects are rebuilt and the grid is
                ' reloaded, so it shows the new sections before the filter is reapplied.
                If f.Tag = "1" Then
                    clsMonTC = New MonTinChi_Bussines(mKy_dang_ky)
                    plan = New Scheduling_Bussines(mKy_dang_ky)
                    Load_TKB()
                    HienThi_ESSMon_Tin_chi()
                End If
            Else
                Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the single-section dialog with the term's course object and the current system, intake
    ''' and specialization. The list is reloaded only if the dialog returns Tag "1".
    ''' </summary>
    Private Sub cmdAdd_One_HPTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd_One_HPTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim f As lorlaVia_LopHocPhanTinChi_TaoLop = New lorlaVia_LopHocPhanTinChi_TaoLop
                f.ShowDialog_HienThiHocPhan(clsMonTC, cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_chuyen_nganh.SelectedValue)
                If f.Tag = "1" Then
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The view is built on the underlying table, not on the filtered view. It therefore holds
    ''' every row of the focused course's ID_mon_tc, and the dialog receives two separate copies of
    ''' it. The list is reloaded whatever the dialog returns.
    ''' </summary>
    Private Sub cmdEdit_HPTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If mKy_dang_ky > 0 Then
                If grvHocPhanTC.FocusedRowHandle < 0 Then Exit Sub
                Dim dv As DataView = New DataView(CType(grvHocPhanTC.DataSource, DataView).Table, "ID_mon_tc=" & grvHocPhanTC.GetFocusedDataRow()("ID_mon_tc"), "", DataViewRowState.CurrentRows)
                Dim f As lorlaVia_LopHocPhanTinChi_TaoLop = New lorlaVia_LopHocPhanTinChi_TaoLop
                f.ShowDialog(dv.ToTable, True, clsMonTC, dv.ToTable)
                cmbKy_dang_ky_SelectedIndexChanged(sender, e)
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' After the user confirms, the focused row's idx_mon is used as an index into clsMonTC's
    ''' in-memory course list. Each section of that course is deleted first, then its registration
    ''' scope, then the course itself. The entry is then removed from the list and the grid is
    ''' reloaded. A negative index deletes nothing.
    ''' </summary>
    Private Sub cmdXoa_ESSHPTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdXoa_ESSHPTC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                If Thongbao("Chắc chắn muốn xoá học phần này không?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    If Me.grvHocPhanTC.FocusedRowHandle >= 0 Then
                        Dim dView As DataView = grvHocPhanTC.DataSource
                        If dView.Count > 0 Then
                            Dim idx As Integer
                            idx = grvHocPhanTC.GetFocusedDataRow()("idx_mon")
                            If idx >= 0 Then
                                Dim j As Integer = 0
                                'xoa du lieu bang' ESSLopTinChi và Phạm việ lớp hành chính
                                For j = 0 To clsMonTC.ESSMonTinChi(idx).dsLopTinChi.Count - 1
                                    clsMonTC.Xoa_ESSLopTinChi(clsMonTC.ESSMonTinChi(idx).dsLopTinChi.ESSLopTinChi(j).ID_lop_tc)
                                Next
                                clsMonTC.Xoa_ESSPhamViDangKy(clsMonTC.ESSMonTinChi(idx).ID_mon_tc)
                                clsMonTC.Xoa_ESSMonTinChi(clsMonTC.ESSMonTinChi(idx).ID_mon_tc)
                                clsMonTC.Remove(idx)
                                Load_TKB()
                                HienThi_ESSMon_Tin_chi()
                            End If
                        Else
                            Thongbao("Chưa có thông tin cần xoá !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                        End If
                    End If
                End If
            Else
                Thongbao("Hãy chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the section-scope dialog. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub cmdAsign_LTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAsign_LTC.ItemClick
        If mKy_dang_ky > 0 Then
            Dim frm As lorlaVia_PhamViDangKyLop = New lorlaVia_PhamViDangKyLop
            frm.ShowDialog()
        Else
            Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' Works out the semester index and school-wide flag the same way as the multi-section create,
    ''' and reloads the full lecturer list. It then hands rooms, lecturers and the filter selections
    ''' to the assign-to-class dialog. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub cmdAsign_LHC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAsign_LHC.ItemClick
        Try
            If mKy_dang_ky > 0 Then
                Dim f As lorlaVia_LopHocPhanTinChi_GanChoLop = New lorlaVia_LopHocPhanTinChi_GanChoLop
                ''Khoa_hoc
                Dim Khoa_hoc As String = ""
                Dim obj As DanhMuc_Bussines = New DanhMuc_Bussines
                Dim clsLop As Lop_Bussines = New Lop_Bussines(0, 1, -1)
                Dim dtLop As DataTable = clsLop.Danh_sach_lop_he_khoa_hoc(cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue)
                Dim ky As Integer
                If dtLop.Rows.Count > 0 Then
                    Khoa_hoc = dtLop.Rows(0).Item("Nien_khoa")
                    ky = Ky2to10(Me.mHoc_ky, Me.mNam_hoc, Khoa_hoc)
                End If
                Dim lId_khoa_hoc As Integer
                If optTruong.Checked Then
                    lId_khoa_hoc = 1
                Else
                    lId_khoa_hoc = 0
                End If
                dtGiangVien = clsGangVien.HienThi_ESSGiangVien_list(0, 0)
                ''Phan bo giang hoc phần Tin chi
                f.ShowDialog(plan, clsMonTC, cmbID_he.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_khoa.SelectedValue, cmbID_chuyen_nganh.SelectedValue, ky, lId_khoa_hoc, dtPhongHoc, dtGiangVien)
            Else
                Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' The room timetable opens as a modeless MDI child of lorlaVia_Main. It keeps the plan object
    ''' that was current when it opened, even if this form later replaces its field.
    ''' </summary>
    Private Sub cmdThongKe_PH_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKe_PH.ItemClick
        If mKy_dang_ky > 0 Then
            Dim f As lorlaVia_XemThoiKhoaBieuPhongHoc = New lorlaVia_XemThoiKhoaBieuPhongHoc(plan, mKy_dang_ky)
            f.MdiParent = lorlaVia_Main
            f.StartPosition = FormStartPosition.CenterScreen
            f.WindowState = FormWindowState.Maximized
            f.Show()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' Modeless lecturer timetable that receives the plan current at opening.
    ''' </summary>
    Private Sub cmdThongKe_GV_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKe_GV.ItemClick
        If mKy_dang_ky > 0 Then
            Dim f As lorlaVia_XemThoiKhoaBieuGiaoVien = New lorlaVia_XemThoiKhoaBieuGiaoVien(plan)
            f.MdiParent = lorlaVia_Main
            f.StartPosition = FormStartPosition.CenterScreen
            f.WindowState = FormWindowState.Maximized
            f.Show()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' Modeless section timetable that receives the plan and the view bound at opening. A later
    ''' Load_TKB binds a new view, which this window does not receive.
    ''' </summary>
    Private Sub cmdThongKe_LTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdThongKe_LTC.ItemClick
        If mKy_dang_ky > 0 Then
            Dim dView As DataView = grvHocPhanTC.DataSource
            Dim f As lorlaVia_XemThoiKhoaBieuLopTinChi = New lorlaVia_XemThoiKhoaBieuLopTinChi(plan, dView, "")
            f.MdiParent = lorlaVia_Main
            f.StartPosition = FormStartPosition.CenterScreen
            f.WindowState = FormWindowState.Maximized
            f.Show()
        Else
            Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' Same whole-term timetable as cmdTKBChiTiet_Click, but opened as a modeless MDI child.
    ''' </summary>
    Private Sub cmdViewAPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim f As lorlaVia_XemThoiKhoaBieu = New lorlaVia_XemThoiKhoaBieu(mKy_dang_ky)
                f.MdiParent = lorlaVia_Main
                f.StartPosition = FormStartPosition.CenterScreen
                f.WindowState = FormWindowState.Maximized
                f.Show()
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the course-scope dialog with no reload afterwards.
    ''' </summary>
    Private Sub cmdAsign_HPTC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAsign_HPTC.ItemClick
        If mKy_dang_ky > 0 Then
            Dim frm As lorlaVia_PhamViDangKyHocPhan = New lorlaVia_PhamViDangKyHocPhan
            frm.ShowDialog()
        Else
            Thongbao("Bạn phải mở kỳ đăng ký ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' For each visible row, the edited Ky_hieu_lop_tc and He_so are saved only when
    ''' KiemTra_MonTinChi_TenUpdate returns False for that code in the term. Rows it rejects are
    ''' collected as "-code" pieces, so two rejected codes A and B give "-A-B" in the notice. After
    ''' that notice, if any, the success notice is shown and the list is reloaded.
    ''' </summary>
    Private Sub cmdSave_HPTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mKy_dang_ky > 0 Then
                Dim dView As DataView = grvHocPhanTC.DataSource
                If dView.Count > 0 Then
                    Dim st As String = ""
                    For irow As Integer = 0 To dView.Count - 1
                        Dim idx_mon As Integer = dView(irow)("ID_mon_tc")
                        If clsMonTC.KiemTra_MonTinChi_TenUpdate(idx_mon, mKy_dang_ky, dView(irow)("Ky_hieu_lop_tc")) = False Then
                            Dim objMon As ESSMonTinChi = New ESSMonTinChi
                            objMon.Ky_hieu_lop_tc = dView(irow)("Ky_hieu_lop_tc")
                            objMon.He_so = dView(irow)("He_so")
                            clsMonTC.CapNhat_ESSMonTinChi(objMon, idx_mon)
                        Else
                            st += "-" & dView(irow)("Ky_hieu_lop_tc")
                        End If
                    Next
                    If st.Length > 0 Then
                        Thongbao("Trùng tên học phần tín chỉ của các lớp có tên : " & st & ", hãy nhập một Lớp sinh hoạt khác !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                    Thongbao("Cập nhật thành công thông tin học phần tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    cmbKy_dang_ky_SelectedIndexChanged(sender, e)
                End If
            Else
                Thongbao("Bạn chọn kỳ đăng ký !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 opens the class registration dialog for the focused row, if the grid has any rows. When a
    ''' term is open, the list is reloaded and refiltered afterwards.
    ''' </summary>
    Private Sub grvHocPhanTC_KeyDown(sender As Object, e As KeyEventArgs) Handles grvHocPhanTC.KeyDown
        If e.KeyCode = Keys.F2 Then
            If grvHocPhanTC.RowCount = 0 Then Exit Sub
            Dim row As DataRow = grvHocPhanTC.GetFocusedDataRow
            Dim frm As New frmEDU_DangKyTinChiChoLop(row)
            frm.ShowDialog()
            If mKy_dang_ky > 0 Then
                Load_TKB()
                HienThi_ESSMon_Tin_chi()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as F2 on the grid. It runs even with no term open, but then it skips the reload.
    ''' </summary>
    Private Sub cmdDangKy_Click(sender As Object, e As EventArgs) Handles cmdDangKy.Click
        If grvHocPhanTC.RowCount = 0 Then Exit Sub
        Dim row As DataRow = grvHocPhanTC.GetFocusedDataRow
        Dim frm As New frmEDU_DangKyTinChiChoLop(row)
        frm.ShowDialog()
        If mKy_dang_ky > 0 Then
            Load_TKB()
            HienThi_ESSMon_Tin_chi()
        End If
    End Sub
End Class
