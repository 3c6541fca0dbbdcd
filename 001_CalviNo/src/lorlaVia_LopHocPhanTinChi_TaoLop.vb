' A modal dialog that lists the course modules of a registration period and, for the one the user
' picks, creates a credit class record, its registration scope, and a set of classes with optional
' subgroups. In edit mode it instead renames an existing record, changes its He_so and rewrites
' its scope. Callers first use a ShowDialog overload or ShowDialog_HienThiHocPhan, which stores
' the context in fields. Load then fills the combos, bounds the date pickers by the period dates
' in mclsMonTC, reads the student-count parameters, and only then raises Loader. Every selection
' handler checks Loader, reloads the grid through HienThi_ESSDanhSachMonTinChi, and lowers Loader
' while it refills the next combo in the chain he, khoa, khoa_hoc, nganh, chuyen_nganh, so one
' refill never sets off the next.
Imports ESS
Imports ESS.Data
Imports ESSData.Mapping
Imports ESS.Data.Core
Imports ESS.Data.Objects

Imports ESSUtility

Imports System.Data.SqlClient
Imports ESS.Objects.Utility

Imports C1.Win.C1FlexGrid
Imports ESS.Bussines
Imports ESS.Objects
Imports System.Data
Imports Skybound.VisualStyles
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views

Partial Public Class lorlaVia_LopHocPhanTinChi_TaoLop
    ''' <summary>
    ''' True only when the first ShowDialog overload is called with Edit = True. It sends Load and
    ''' every handler down the edit branch, which shows mdtMonTCInfor instead of querying modules.
    ''' </summary>
    Private mEdit As Boolean = False
    ''' <summary>
    ''' Scope rows of the record being edited. Only row 0 is read, to seed the context fields and
    ''' the five scope combos. It is set whenever mEdit can be True, because only the first overload
    ''' sets both.
    ''' </summary>
    Private mdtPhamVi As DataTable
    ''' <summary>
    ''' Rows shown in the grid in edit mode. Row 0 supplies the class name and He_so text, and the
    ''' focused row supplies ID_mon_tc when saving.
    ''' </summary>
    Private mdtMonTCInfor As DataTable
    Private mclsMonTC As ESS.Bussines.MonTinChi_Bussines
    ''' <summary>
    ''' Set from the focused grid row by the selection handler. A value of 0 means no module is
    ''' selected, which CheckValidate rejects. The second ShowDialog overload presets it together
    ''' with mSo_hoc_trinh, which narrows the grid to that one module.
    ''' </summary>
    Private mID_mon As Integer = 0
    Private mSo_hoc_trinh As Integer = 0
    Private mLy_thuyet As Integer = 0
    Private mThuc_hanh As Integer = 0
    Private mHe_so As Integer = 0
    Private mSo_tien_tin_chi As Integer = 0
    ''' <summary>
    ''' Filled by DocThamSoHeThong and copied into txtSo_sv_min and txtSo_sv_max each time a module
    ''' row is focused.
    ''' </summary>
    Private mSo_sv_min As Integer = 0
    Private mSo_sv_max As Integer = 0
    Private mTen_lop_tc As String = ""
    ''' <summary>
    ''' Context passed by the caller; 0 means none was given, which leaves the grid query and the
    ''' Load preselection unrestricted.
    ''' </summary>
    Private mID_he As Integer = 0
    ''' <summary>
    ''' Gate for every selection handler. It is False until Load has finished, and handlers lower it
    ''' while they refill a combo so that combo's own SelectedIndexChanged returns at once. The
    ''' catch blocks raise it again so a failed refill does not mute later selections.
    ''' </summary>
    Private Loader As Boolean = False
    Private mKhoa_hoc As Integer = 0
    Private mID_chuyen_nganh As Integer = 0
    ''' <summary>
    ''' Built when the form is constructed, from gobjUser.dsID_lop, so gobjUser must be ready before
    ''' the form is created. It supplies the nganh list and the lists used to refill the khoa,
    ''' khoa_hoc, nganh and chuyen_nganh combos.
    ''' </summary>
    Private clsLop As New ESS.Bussines.Lop_Bussines(gobjUser.dsID_lop, 0, 1, -1)

    ''' <summary>
    ''' Stores only the context values and leaves mID_mon at 0 and mEdit False, so the grid lists
    ''' every module the combos allow.
    ''' </summary>
    Public Sub ShowDialog_HienThiHocPhan(ByVal clsMonTC As ESS.Bussines.MonTinChi_Bussines, ByVal ID_he As Integer, ByVal Khoa_hoc As Integer, ByVal ID_chuyen_nganh As Integer)
        mclsMonTC = clsMonTC
        mID_he = ID_he
        mKhoa_hoc = Khoa_hoc
        mID_chuyen_nganh = ID_chuyen_nganh

        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each query is restricted to one context value, so cmbID_he, cmbKhoa_hoc and
    ''' cmbID_chuyen_nganh offer just the values passed in, and cmbID_khoa offers just the user's
    ''' own khoa. Any exception skips the remaining combos and is only shown as a message.
    ''' </summary>
    Private Sub LoadComboBox()
        Try
            Dim clsDM As New DanhMuc_Bussines
            Dim dtDM As New DataTable


            dtDM = clsDM.LoadDanhMuc("SELECT ID_he,Ten_he FROM STU_HE WHERE ID_he=" & mID_he)
            FillCombo(cmbID_he, dtDM)

            ' The khoa comes from the logged-in user, not from the caller, in every mode.
            dtDM = clsDM.LoadDanhMuc("SELECT ID_khoa,Ten_khoa FROM STU_KHOA WHERE ID_khoa=" & gobjUser.ID_khoa)
            FillCombo(cmbID_khoa, dtDM)
            cmbID_khoa.SelectedValue = gobjUser.ID_khoa


            dtDM = clsDM.LoadDanhMuc("SELECT DISTINCT Khoa_hoc,Khoa_hoc Khoa_hoc1 FROM STU_LOP WHERE ID_he=" & mID_he & " AND Khoa_hoc=" & mKhoa_hoc)
            FillCombo(cmbKhoa_hoc, dtDM)
            cmbKhoa_hoc.SelectedValue = mKhoa_hoc

            dtDM = clsLop.Nganh_dao_tao()
            FillCombo(cmbID_nganh, dtDM)

            dtDM = clsDM.LoadDanhMuc("SELECT DISTINCT ID_chuyen_nganh,Chuyen_nganh FROM STU_CHUYENNGANH WHERE ID_chuyen_nganh=" & mID_chuyen_nganh)
            FillCombo(cmbID_chuyen_nganh, dtDM)
            cmbID_chuyen_nganh.SelectedValue = mID_chuyen_nganh

            ' Only rows with ID_kien_thuc 14 or 15 are offered. 14 is preselected, and that
            ' selected value is the iTuChon sent to the grid queries.
            dtDM = clsDM.DanhMuc_Load("SELECT * FROM PLAN_ChuongTrinhDaoTaoKienThuc WHERE ID_kien_thuc in (14,15)")
            FillCombo(cmbKien_thuc, dtDM)
            cmbKien_thuc.SelectedValue = 14

            dtDM = clsDM.DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca")
            FillCombo(cmbCa_hoc, dtDM)
            ' Index 1 is the second row. If PLAN_CaHoc has fewer than two rows this throws, the
            ' catch reports it, and cmbCa_hoc1 is left unfilled.
            cmbCa_hoc.SelectedIndex = 1

            ' Second session list, read by cmdAdd only for subgroup classes.
            dtDM = clsDM.DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca")
            FillCombo(cmbCa_hoc1, dtDM)
            cmbCa_hoc1.SelectedIndex = 1

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Reads three system parameters with CInt. A non-numeric value makes CInt throw, and Load
    ''' calls this outside any Try, so the exception leaves Load.
    ''' </summary>
    Private Sub DocThamSoHeThong()
        Dim clsTS As New ThamSoHeThong_Bussines
        Me.mSo_sv_min = CInt(clsTS.Doc_tham_so("So_sv_min"))
        Me.mSo_sv_max = CInt(clsTS.Doc_tham_so("So_sv_max"))
        Me.mSo_tien_tin_chi = CInt(clsTS.Doc_tham_so("So_tien_tin_chi"))

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a message and focuses
    ''' the offending control. It only tests text and dates; cmdAdd does the parsing afterwards.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        If mID_mon = 0 Then
            Thongbao("Bạn phải chọn học phần cần tạo lớp tín chỉ!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            grvHocPhanTC.Focus()
            Return False
        End If
        If txtTen_lop_tin_chi.Text = "" Then
            Thongbao("Bạn phải nhập Lớp sinh hoạt tín chỉ!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtTen_lop_tin_chi.Focus()
            Return False
        End If
        If txtSo_sv_min.Text = "" OrElse Not IsNumeric(txtSo_sv_min.Text) Then
            Thongbao("Bạn phải nhập số sinh viên tối thiểu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSo_sv_min.Focus()
            Return False
        End If
        If txtSo_sv_max.Text = "" OrElse Not IsNumeric(txtSo_sv_max.Text) Then
            Thongbao("Bạn phải nhập số sinh viên tối đa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSo_sv_max.Focus()
            Return False
        End If
        ' An empty He_so is filled with 1 but still fails, so the user sees the default and must
        ' press Add again.
        If txtHe_so.Text = "" Then
            Thongbao("Bạn phải nhập TCHP Học phần bằng 1!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtHe_so.Text = 1
            txtHe_so.Focus()
            Return False
        Else
            If Not IsNumeric(txtHe_so.Text) Then
                Thongbao("Bạn phải nhập TCHP Học phần phải là số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtHe_so.Focus()
                Return False
            Else
                ' "0.5" is rejected here. "1.5" passes, and cmdAdd's CInt then stores 2 in
                ' So_tien.
                If CDbl(txtHe_so.Text) < 1 Then
                    Thongbao("Bạn phải nhập TCHP Học phần phải lớn hơn hoặc bằng 1!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    txtHe_so.Focus()
                    Return False
                End If
            End If
        End If
        If txtSo_lop_tc.Text = "" OrElse Not IsNumeric(txtSo_lop_tc.Text) Then
            Thongbao("Bạn phải nhập số lớp học lý thuyết!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSo_lop_tc.Focus()
            Return False
        End If
        If txtSo_tiet_tuan.Text = "" OrElse Not IsNumeric(txtSo_tiet_tuan.Text) Then
            Thongbao("Bạn phải nhập số tiết học / tuần!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSo_tiet_tuan.Focus()
            Return False
        End If
        ' The subgroup periods-per-week box is required only when txtSo_nhom is numeric and above
        ' 0. An empty or zero subgroup count skips this check.
        If IsNumeric(txtSo_nhom.Text) AndAlso CDbl(txtSo_nhom.Text) > 0 AndAlso Not IsNumeric(txtSo_tiet_tuan1.Text) Then
            Thongbao("Bạn phải nhập số tiết học / tuần!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            txtSo_tiet_tuan1.Focus()
            Return False
        End If
        If cmbID_he.SelectedValue = 0 Then
            Thongbao("Bạn phải chọn hệ đào tạo", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbID_he.Focus()
            Return False
        End If

        ' Every picker must fall inside mclsMonTC.Tu_ngay..Den_ngay, with both ends allowed. The
        ' subgroup pickers (dtpTu_ngay1, dtpDen_ngay1) are checked even when no subgroups are
        ' requested.
        If dtpTu_ngay.Value < mclsMonTC.Tu_ngay Or dtpTu_ngay.Value > mclsMonTC.Den_ngay Then
            Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            dtpTu_ngay.Focus()
            Return False
        End If

        If dtpDen_ngay.Value < mclsMonTC.Tu_ngay Or dtpDen_ngay.Value > mclsMonTC.Den_ngay Then
            Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            dtpDen_ngay.Focus()
            Return False
        End If
        If dtpTu_ngay1.Value < mclsMonTC.Tu_ngay Or dtpTu_ngay1.Value > mclsMonTC.Den_ngay Then
            Thongbao("Bạn phải nhập ngày bắt đầu trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            dtpTu_ngay1.Focus()
            Return False
        End If

        If dtpDen_ngay1.Value < mclsMonTC.Tu_ngay Or dtpDen_ngay1.Value > mclsMonTC.Den_ngay Then
            Thongbao("Bạn phải nhập ngày kết thúc trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            dtpDen_ngay1.Focus()
            Return False
        End If


        Return True
    End Function
    ''' <summary>
    ''' Entry point that can switch to edit mode. dtPhamVi is dereferenced at once, so it must not
    ''' be Nothing. Its row 0 supplies ID_he, Khoa_hoc and ID_chuyen_nganh; an empty table leaves
    ''' them at 0.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal dtMonTCInfor As DataTable, ByVal Edit As Boolean, ByVal clsMonTC As ESS.Bussines.MonTinChi_Bussines, ByVal dtPhamVi As DataTable)
        mEdit = Edit
        mdtMonTCInfor = dtMonTCInfor
        mclsMonTC = clsMonTC
        mdtPhamVi = dtPhamVi
        If dtPhamVi.Rows.Count > 0 Then
            mID_he = dtPhamVi.Rows(0)("ID_he") : mKhoa_hoc = dtPhamVi.Rows(0)("Khoa_hoc") : mID_chuyen_nganh = dtPhamVi.Rows(0)("ID_chuyen_nganh")
        End If
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Presets one module. When mID_he, mID_mon and mSo_hoc_trinh are all nonzero, the combo-chain
    ''' handlers filter the grid down to that module's rows.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal clsMonTC As ESS.Bussines.MonTinChi_Bussines, ByVal ID_mon As Integer, ByVal So_hoc_trinh As Integer, Optional ByVal ID_he As Integer = 0, Optional ByVal ID_khoa As Integer = 0, Optional ByVal khoa_hoc As Integer = 0, Optional ByVal ID_nganh As Integer = 0, Optional ByVal id_chuyen_nganh As Integer = 0)
        mclsMonTC = clsMonTC
        mID_mon = ID_mon
        mSo_hoc_trinh = So_hoc_trinh
        mID_he = ID_he
        mKhoa_hoc = khoa_hoc
        mID_chuyen_nganh = id_chuyen_nganh
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds its own MonTinChi_Bussines from Ky_dang_ky. mEdit stays False, so this overload
    ''' always opens in create mode.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal dtMonTCInfor As DataTable, ByVal Id_he As Integer, ByVal Ky_dang_ky As Integer)
        mdtMonTCInfor = dtMonTCInfor
        mclsMonTC = New ESS.Bussines.MonTinChi_Bussines(Ky_dang_ky)
        mID_he = Id_he
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Order matters here. Combos are filled while Loader is still False, so the
    ''' SelectedIndexChanged events they raise do nothing. The pickers and parameters are prepared
    ''' next, and only then does Loader open the handlers.
    ''' </summary>
    Private Sub lorlaVia_LopTinChiNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadComboBox()
        If Not IsNothing(mclsMonTC) Then
            ' MinDate is set before Value so the assigned Value is already within range. The start
            ' pickers get the lower bound and the end pickers the upper bound.
            dtpTu_ngay.MinDate = mclsMonTC.Tu_ngay : dtpTu_ngay.Value = mclsMonTC.Tu_ngay
            dtpDen_ngay.MaxDate = mclsMonTC.Den_ngay : dtpDen_ngay.Value = mclsMonTC.Den_ngay
            dtpTu_ngay1.MinDate = mclsMonTC.Tu_ngay : dtpTu_ngay1.Value = mclsMonTC.Tu_ngay
            dtpDen_ngay1.MaxDate = mclsMonTC.Den_ngay : dtpDen_ngay1.Value = mclsMonTC.Den_ngay
            ' Loader is still False here, so selecting mID_he does not reload the grid. The combo
            ' is locked so the user cannot leave the given he.
            If mID_he <> 0 Then
                cmbID_he.SelectedValue = mID_he
                cmbID_he.Enabled = False
            End If
        End If
        DocThamSoHeThong()
        Loader = True
        ' With Loader now True, this direct call fills the grid once for the preset he. Without it
        ' the grid would stay empty until the user changed a filter.
        If mID_he <> 0 Then
            ComboBox_SelectedIndexChanged(sender, e)
        End If
        ' Edit mode preselects the scope combos from mdtPhamVi row 0, swaps the Add button for the
        ' save button, and unlocks the class fields. The student-count boxes are cleared, because
        ' no row selection fills them in this mode.
        If mEdit = True Then
            If mdtPhamVi.Rows.Count > 0 Then
                cmbID_he.SelectedValue = mdtPhamVi.Rows(0).Item("ID_he")
                cmbID_khoa.SelectedValue = mdtPhamVi.Rows(0).Item("ID_khoa")
                cmbKhoa_hoc.SelectedValue = mdtPhamVi.Rows(0).Item("Khoa_hoc")
                cmbID_nganh.SelectedValue = mdtPhamVi.Rows(0).Item("ID_nganh")
                cmbID_chuyen_nganh.SelectedValue = mdtPhamVi.Rows(0).Item("ID_chuyen_nganh")
            End If
            cmdAdd.Visible = False
            cmbKien_thuc.Enabled = False
            cmbKy_thu.Enabled = False
            txtSo_lop_tc.ReadOnly = False
            txtSo_nhom.ReadOnly = False
            txtSo_tiet_tuan.ReadOnly = False
            txtSo_tiet_tuan1.ReadOnly = False
            dtpDen_ngay.Enabled = True
            dtpDen_ngay1.Enabled = True
            dtpTu_ngay.Enabled = True
            dtpTu_ngay1.Enabled = True
            cmbCa_hoc.Enabled = True
            cmbCa_hoc1.Enabled = True
            cmdSaveUpdate.Visible = True
            txtSo_sv_max.ReadOnly = False
            txtSo_sv_min.ReadOnly = False
            txtSo_sv_max.Text = ""
            txtSo_sv_min.Text = ""
        Else
            cmdAdd.Visible = True
            cmdSaveUpdate.Visible = False
        End If
        SetQuyenTruyCap(cmdAdd, Nothing, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Repaints the whole form with a vertical 90-degree gradient from gBgColor1 at the top to
    ''' gBgColor2 at the bottom. A new brush is created on each paint and disposed right after.
    ''' </summary>
    Private Sub lorlaVia_LopTinChiNew_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim br As Brush = New Drawing2D.LinearGradientBrush( _
            New Rectangle(0, 0, Me.Width, Me.Height),
            gBgColor1, gBgColor2, 90S)

        'Use the Graphics object to fill the background
        'of the form.
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        br.Dispose()
    End Sub


    ''' <summary>
    ''' The Delete key is handed to HandleCombo_Delkey with the whole form.
    ''' </summary>
    Private Sub lorlaVia_LopTinChiNew_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the knowledge and term combos and the two check boxes. It only reloads
    ''' the grid and refills no combo. Unlike the combo-chain handlers it never narrows the grid to
    ''' a preset module.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKien_thuc.SelectedIndexChanged, cmbKy_thu.SelectedIndexChanged, chkBat_buoc.CheckedChanged, chkTu_chon.CheckedChanged

        Dim iTuChon As Integer
        Dim iKyThu As Integer
        Dim iBatBuoc As Integer
        Dim Tu_chon As Integer
        Try
            If Not mEdit Then
                If Loader = True Then
                    iTuChon = cmbKien_thuc.SelectedValue
                    ' A blank knowledge combo sends -1 instead of its selected value.
                    If cmbKien_thuc.Text.Trim = "" Then
                        iTuChon = -1
                    End If

                    ' SelectedIndex is 0-based, so the first term sends 1 and no selection (-1)
                    ' sends 0.
                    iKyThu = cmbKy_thu.SelectedIndex + 1

                    ' Both flags default to 0 and become 1 only when their box is checked.
                    If chkBat_buoc.Checked = True Then
                        iBatBuoc = 1
                    End If

                    If chkTu_chon.Checked = True Then
                        Tu_chon = 1
                    End If

                    Dim ID_he As Integer = CInt(cmbID_he.SelectedValue)
                    Dim ID_Khoa As Integer = CInt(cmbID_khoa.SelectedValue)
                    Dim ID_nganh As Integer = CInt(cmbID_nganh.SelectedValue)
                    Dim ID_chuyen_nganh As Integer = CInt(cmbID_chuyen_nganh.SelectedValue)
                    Dim Khoa_hoc As Integer = CInt(cmbKhoa_hoc.SelectedValue)

                    Dim dtReport As DataTable = mclsMonTC.HienThi_ESSDanhSachMonTinChi(iTuChon, iKyThu, iBatBuoc, Tu_chon, ID_he, ID_Khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc)
                    grcHocPhanTC.DataSource = dtReport.DefaultView
                End If
            Else
                ' Edit branch: shows the caller's table and refills the name and He_so boxes from
                ' its row 0. An empty table leaves the grid and boxes as they were.
                If mdtMonTCInfor.DefaultView.Count > 0 Then
                    grcHocPhanTC.DataSource = mdtMonTCInfor.DefaultView
                    txtTen_lop_tin_chi.Text = mdtMonTCInfor.DefaultView(0).Item("Ky_hieu_lop_tc").ToString
                    txtHe_so.Text = mdtMonTCInfor.DefaultView(0).Item("He_so").ToString
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Same steps as grvHocPhanTC_SelectionChanged, except that an end date not before MaxDate
    ''' leaves dtpDen_ngay unchanged instead of clamping it.
    ''' </summary>
    Private Sub grdViewHocPhan_CellClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not mEdit Then
                If Loader = True Then
                    Dim So_tuan As Integer = 0
                    If grvHocPhanTC.GetFocusedDataRow Is Nothing = False Then
                        mID_mon = grvHocPhanTC.GetFocusedDataRow.Item("ID_mon")
                        mLy_thuyet = grvHocPhanTC.GetFocusedDataRow.Item("Ly_thuyet")
                        mThuc_hanh = grvHocPhanTC.GetFocusedDataRow.Item("Thuc_hanh")
                        mSo_hoc_trinh = grvHocPhanTC.GetFocusedDataRow.Item("So_hoc_trinh")
                        mTen_lop_tc = grvHocPhanTC.GetFocusedDataRow.Item("Ky_hieu")
                        txtHe_so.Text = grvHocPhanTC.GetFocusedDataRow.Item("He_so")
                        txtSo_sv_min.Text = mSo_sv_min
                        txtSo_sv_max.Text = mSo_sv_max
                        txtTen_lop_tin_chi.Text = mTen_lop_tc
                        txtSo_tiet_tuan.Text = mSo_hoc_trinh
                        If (mSo_hoc_trinh <> 0) Then
                            ' The quotient is fractional and is rounded to even when stored in the
                            ' Integer. For example, Ly_thuyet 30 and So_hoc_trinh 2 give 15 weeks,
                            ' while 45 and 2 give 22.5, which is stored as 22.
                            So_tuan = mLy_thuyet / mSo_hoc_trinh
                        End If
                        If So_tuan > 0 Then
                            ' Weeks become days: 15 weeks move the end date 105 days past
                            ' dtpTu_ngay.
                            Dim newDate As Date = dtpTu_ngay.Value.AddDays(So_tuan * 7)

                            If newDate < Me.dtpDen_ngay.MaxDate Then
                                dtpDen_ngay.Value = newDate
                            End If

                        End If
                    Else
                        mID_mon = 0
                        mSo_hoc_trinh = 0
                        mLy_thuyet = 0
                        mThuc_hanh = 0
                        mTen_lop_tc = ""
                        txtTen_lop_tin_chi.Text = ""
                        txtSo_tiet_tuan.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Validates, rejects a module already created for the period, rejects a class name already
    ''' used in the period, then inserts in this order: the module record, its scope, then each
    ''' class and its subgroups. Every later insert uses the ID returned by ThemMoi_ESSMonTinChi.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Not CheckValidate() Then
            Exit Sub
        End If

        ' The add stops only when Thongbao returns a nonzero value after the duplicate message.
        If mclsMonTC.KiemTra_MonTinChi(mclsMonTC.Ky_dang_ky, mID_mon, mSo_hoc_trinh) = True Then
            If Thongbao("Học phần này đã tạo rồi !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) <> 0 Then
                Exit Sub
            End If
        End If

        ' False means the name is still free in this registration period; True leads to the rename
        ' message below.
        If mclsMonTC.KiemTra_MonTinChi_Ten(mclsMonTC.Ky_dang_ky, txtTen_lop_tin_chi.Text) = False Then

            Dim obj As New ESSMonTinChi
            Dim ID_mon_tc As Integer = 0
            obj.Ky_dang_ky = mclsMonTC.Ky_dang_ky
            obj.Ky_hieu_lop_tc = txtTen_lop_tin_chi.Text
            ' So_tien takes the He_so text through CInt, so "1.5" is stored as 2.
            obj.So_tien = CInt(txtHe_so.Text)
            obj.ID_mon = mID_mon
            obj.So_hoc_trinh = mSo_hoc_trinh
            obj.He_so = txtHe_so.Text
            obj.Ly_thuyet = mLy_thuyet
            obj.Thuc_hanh = mThuc_hanh
            ID_mon_tc = mclsMonTC.ThemMoi_ESSMonTinChi(obj)

            Dim objPhamVi As New ESSPhamViDangKy
            objPhamVi.ID_mon_tc = ID_mon_tc
            objPhamVi.ID_he = cmbID_he.SelectedValue
            objPhamVi.ID_khoa = cmbID_khoa.SelectedValue
            objPhamVi.ID_nganh = cmbID_nganh.SelectedValue
            objPhamVi.ID_chuyen_nganh = cmbID_chuyen_nganh.SelectedValue
            objPhamVi.Khoa_hoc = cmbKhoa_hoc.SelectedValue
            ' The scope record keeps Khoa_hoc, but the Nhom_dang_ky strings built below leave it
            ' out.
            mclsMonTC.ThemMoi_ESSPhamViDangKy(objPhamVi)
            obj.dsPhamViDangKy.Add(objPhamVi)

            Dim ID_lop_tinchi As Integer
            Dim objLopTinChi As ESSLopTinChi

            ' Number of top-level classes. For 0 the loop does nothing, but the module and scope
            ' records are already inserted. "2.5" is rounded to 2.
            Dim Num_LopTC As Integer = CInt(txtSo_lop_tc.Text)
            For it As Integer = 1 To Num_LopTC
                objLopTinChi = New ESSLopTinChi
                objLopTinChi.ID_mon_tc = ID_mon_tc
                ' ID_lop_lt 0 marks a top-level class; subgroup classes carry their parent's ID
                ' here instead.
                objLopTinChi.ID_lop_lt = 0
                objLopTinChi.STT_lop = it
                objLopTinChi.So_sv_min = CInt(txtSo_sv_min.Text)
                objLopTinChi.So_sv_max = CInt(txtSo_sv_max.Text)
                objLopTinChi.Tu_ngay = dtpTu_ngay.Value
                objLopTinChi.Den_ngay = dtpDen_ngay.Value
                objLopTinChi.Ca_hoc = CInt(cmbCa_hoc.SelectedValue)
                objLopTinChi.So_tiet_tuan = CInt(txtSo_tiet_tuan.Text)
                objLopTinChi.Nhom_dang_ky = objPhamVi.ID_he.ToString & "." & objPhamVi.ID_khoa.ToString & "." & objPhamVi.ID_nganh.ToString & "." & objPhamVi.ID_chuyen_nganh.ToString
                ' The returned ID becomes the parent of every subgroup created in this pass.
                ID_lop_tinchi = mclsMonTC.ThemMoi_ESSLopTinChi(objLopTinChi)
                obj.dsLopTinChi.Add(objLopTinChi)

                ' Each top-level class gets its own set of subgroups, numbered again from 1
                ' through STT_lop.
                If txtSo_nhom.Text <> "" AndAlso CDbl(txtSo_nhom.Text) > 0 Then
                    Dim Num_LopTH_BT As Integer = txtSo_nhom.Text
                    For ibt As Integer = 1 To Num_LopTH_BT
                        objLopTinChi = New ESSLopTinChi
                        objLopTinChi.ID_mon_tc = ID_mon_tc
                        objLopTinChi.ID_lop_lt = ID_lop_tinchi
                        objLopTinChi.STT_lop = ibt
                        ' Each subgroup gets an even share of the limits. Min 40 and 3 subgroups
                        ' give 13.33; max 50 and 3 give 50/3 + 0.99, about 17.66, before storage.
                        objLopTinChi.So_sv_min = CDbl(txtSo_sv_min.Text) / CDbl(txtSo_nhom.Text)
                        objLopTinChi.So_sv_max = (CDbl(txtSo_sv_max.Text) / CDbl(txtSo_nhom.Text)) + 0.99 ' cong , cho thang hoc tang nhom
                        objLopTinChi.Tu_ngay = dtpTu_ngay1.Value
                        objLopTinChi.Den_ngay = dtpDen_ngay1.Value
                        objLopTinChi.Ca_hoc = CInt(cmbCa_hoc1.SelectedValue)
                        objLopTinChi.So_tiet_tuan = CInt(txtSo_tiet_tuan1.Text)
                        objLopTinChi.Nhom_dang_ky = objPhamVi.ID_he.ToString & "." & objPhamVi.ID_khoa.ToString & "." & objPhamVi.ID_nganh.ToString & "." & objPhamVi.ID_chuyen_nganh.ToString
                        mclsMonTC.ThemMoi_ESSLopTinChi(objLopTinChi)
                        obj.dsLopTinChi.Add(objLopTinChi)

                    Next
                End If

            Next

            Thongbao("Đã tạo lớp thành công ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Tag is set to "1" only after a complete creation, so it stays unchanged when
            ' validation or a duplicate check stops the add.
            Me.Tag = "1"
        Else

            Thongbao("Lớp sinh hoạt này đã được đặt cho học kỳ này rồi, hãy đặt tên khác", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves edit mode. It writes only the class name and He_so to the module record and then
    ''' rewrites its scope from the five combos. The class-count, date and session fields unlocked
    ''' in edit mode are not read here.
    ''' </summary>
    Private Sub cmdSaveCapNhat_ESSClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveUpdate.Click

        Try
            Dim DV As DataView = grvHocPhanTC.DataSource
            If DV.Count > 0 Then
                ' The focused row handle is used directly as the index into the grid's DataView to
                ' find ID_mon_tc.
                Dim ID_mon_tc As Integer = CInt(DV.Item(grvHocPhanTC.FocusedRowHandle).Item("ID_mon_tc"))
                ' The name check excludes this ID_mon_tc, so keeping the record's own name is
                ' accepted.
                If mclsMonTC.KiemTra_MonTinChi_TenUpdate(ID_mon_tc, mclsMonTC.Ky_dang_ky, txtTen_lop_tin_chi.Text) = False Then
                    Dim obj As New ESSMonTinChi
                    obj.Ky_hieu_lop_tc = txtTen_lop_tin_chi.Text
                    obj.He_so = txtHe_so.Text

                    mclsMonTC.CapNhat_ESSMonTinChi(obj, ID_mon_tc)
                    Dim objPhamVi As New ESSPhamViDangKy
                    objPhamVi.ID_mon_tc = ID_mon_tc
                    objPhamVi.ID_he = cmbID_he.SelectedValue
                    objPhamVi.ID_khoa = cmbID_khoa.SelectedValue
                    objPhamVi.ID_nganh = cmbID_nganh.SelectedValue
                    objPhamVi.ID_chuyen_nganh = cmbID_chuyen_nganh.SelectedValue
                    objPhamVi.Khoa_hoc = cmbKhoa_hoc.SelectedValue
                    mclsMonTC.CapNhat_ESSPhamViDangKy(objPhamVi, ID_mon_tc)
                    Thongbao("Cập nhật thành công thông tin học phần tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Lớp sinh hoạt này đã được đặt cho học kỳ này rồi, hãy đặt tên khác", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid, then refills cmbID_khoa as the first link of the combo chain.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        Dim iTuChon As Integer
        Dim iKyThu As Integer
        Dim iBatBuoc As Integer
        Dim Tu_chon As Integer
        Try
            If Not mEdit Then
                If Loader = True Then
                    iTuChon = cmbKien_thuc.SelectedValue
                    iKyThu = cmbKy_thu.SelectedIndex + 1
                    If chkBat_buoc.Checked = True Then
                        iBatBuoc = 1
                    End If
                    If chkTu_chon.Checked = True Then
                        Tu_chon = 1
                    End If
                    Dim ID_he As Integer = CInt(cmbID_he.SelectedValue)
                    Dim ID_Khoa As Integer = CInt(cmbID_khoa.SelectedValue)
                    Dim ID_nganh As Integer = CInt(cmbID_nganh.SelectedValue)
                    Dim ID_chuyen_nganh As Integer = CInt(cmbID_chuyen_nganh.SelectedValue)
                    Dim Khoa_hoc As Integer = CInt(cmbKhoa_hoc.SelectedValue)

                    Dim dtReport As DataTable = mclsMonTC.HienThi_ESSDanhSachMonTinChi(iTuChon, iKyThu, iBatBuoc, Tu_chon, ID_he, ID_Khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc)
                    ' Filters the grid to the preset module. For mID_mon 120 and mSo_hoc_trinh 3
                    ' the filter is "ID_mon =120 AND so_hoc_trinh=3".
                    If mID_he <> 0 And mID_mon <> 0 And mSo_hoc_trinh <> 0 Then
                        Dim DV As DataView = dtReport.DefaultView
                        DV.RowFilter = "ID_mon =" & mID_mon & " AND so_hoc_trinh=" & mSo_hoc_trinh
                        grcHocPhanTC.DataSource = DV
                    Else
                        grcHocPhanTC.DataSource = dtReport.DefaultView
                    End If
                    ' Loader is lowered while cmbID_khoa is refilled, so the khoa handler does not
                    ' query again or refill khoa_hoc.
                    Loader = False
                    Dim DV_Khoa As DataView = clsLop.Khoa().DefaultView
                    ' A blank he text gives "1=1 ", which matches every row.
                    DV_Khoa.RowFilter = IIf(cmbID_he.Text = "", "1=1 ", "ID_he=" & cmbID_he.SelectedValue)
                    FillCombo(cmbID_khoa, DV_Khoa.Table)

                    Loader = True
                End If
            Else
                If mdtMonTCInfor.DefaultView.Count > 0 Then
                    grcHocPhanTC.DataSource = mdtMonTCInfor.DefaultView
                    txtTen_lop_tin_chi.Text = mdtMonTCInfor.DefaultView(0).Item("Ky_hieu_lop_tc").ToString
                    txtHe_so.Text = mdtMonTCInfor.DefaultView(0).Item("He_so").ToString
                End If
            End If


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Raises Loader again in case the exception struck while it was lowered.
            Loader = True
        End Try

    End Sub

    ''' <summary>
    ''' Second link: reloads the grid like the he handler, then refills cmbKhoa_hoc from
    ''' clsLop.Khoa_hoc_By_He().
    ''' </summary>
    Private Sub cmbID_khoa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_khoa.SelectedIndexChanged
        Dim iTuChon As Integer
        Dim iKyThu As Integer
        Dim iBatBuoc As Integer
        Dim Tu_chon As Integer
        Try
            If Not mEdit Then
                If Loader = True Then
                    iTuChon = cmbKien_thuc.SelectedValue
                    iKyThu = cmbKy_thu.SelectedIndex + 1
                    If chkBat_buoc.Checked = True Then
                        iBatBuoc = 1
                    End If
                    If chkTu_chon.Checked = True Then
                        Tu_chon = 1
                    End If
                    Dim ID_he As Integer = CInt(cmbID_he.SelectedValue)
                    Dim ID_Khoa As Integer = CInt(cmbID_khoa.SelectedValue)
                    Dim ID_nganh As Integer = CInt(cmbID_nganh.SelectedValue)
                    Dim ID_chuyen_nganh As Integer = CInt(cmbID_chuyen_nganh.SelectedValue)
                    Dim Khoa_hoc As Integer = CInt(cmbKhoa_hoc.SelectedValue)

                    Dim dtReport As DataTable = mclsMonTC.HienThi_ESSDanhSachMonTinChi(iTuChon, iKyThu, iBatBuoc, Tu_chon, ID_he, ID_Khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc)
                    If mID_he <> 0 And mID_mon <> 0 And mSo_hoc_trinh <> 0 Then
                        Dim DV As DataView = dtReport.DefaultView
                        DV.RowFilter = "ID_mon =" & mID_mon & " AND so_hoc_trinh=" & mSo_hoc_trinh
                        grcHocPhanTC.DataSource = DV
                    Else
                        grcHocPhanTC.DataSource = dtReport.DefaultView
                    End If
                    Loader = False

                    Dim DV_Khoa_hoc As DataView = clsLop.Khoa_hoc_By_He().DefaultView
                    ' The filter starts as "1=1" and adds the he only when one is selected; for he
                    ' 2 it reads "1=1 and ID_he=2".
                    Dim condition As String = "1=1"
                    If cmbID_he.SelectedValue > 0 Then
                        condition += " and ID_he=" & cmbID_he.SelectedValue
                    End If
                    DV_Khoa_hoc.RowFilter = condition
                    FillCombo(cmbKhoa_hoc, DV_Khoa_hoc.Table)
                    Loader = True
                End If
            Else
                If mdtMonTCInfor.DefaultView.Count > 0 Then
                    grcHocPhanTC.DataSource = mdtMonTCInfor.DefaultView
                    txtTen_lop_tin_chi.Text = mdtMonTCInfor.DefaultView(0).Item("Ky_hieu_lop_tc").ToString
                    txtHe_so.Text = mdtMonTCInfor.DefaultView(0).Item("He_so").ToString
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Loader = True
        End Try
    End Sub

    ''' <summary>
    ''' Third link: reloads the grid, then refills cmbID_nganh.
    ''' </summary>
    Private Sub cmbKhoa_hoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKhoa_hoc.SelectedIndexChanged
        Dim iTuChon As Integer
        Dim iKyThu As Integer
        Dim iBatBuoc As Integer
        Dim Tu_chon As Integer
        Try
            If Not mEdit Then
                If Loader = True Then
                    iTuChon = cmbKien_thuc.SelectedValue
                    iKyThu = cmbKy_thu.SelectedIndex + 1
                    If chkBat_buoc.Checked = True Then
                        iBatBuoc = 1
                    End If
                    If chkTu_chon.Checked = True Then
                        Tu_chon = 1
                    End If
                    Dim ID_he As Integer = CInt(cmbID_he.SelectedValue)
                    Dim ID_Khoa As Integer = CInt(cmbID_khoa.SelectedValue)
                    Dim ID_nganh As Integer = CInt(cmbID_nganh.SelectedValue)
                    Dim ID_chuyen_nganh As Integer = CInt(cmbID_chuyen_nganh.SelectedValue)
                    Dim Khoa_hoc As Integer = CInt(cmbKhoa_hoc.SelectedValue)

                    Dim dtReport As DataTable = mclsMonTC.HienThi_ESSDanhSachMonTinChi(iTuChon, iKyThu, iBatBuoc, Tu_chon, ID_he, ID_Khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc)
                    If mID_he <> 0 And mID_mon <> 0 And mSo_hoc_trinh <> 0 Then
                        Dim DV As DataView = dtReport.DefaultView
                        DV.RowFilter = "ID_mon =" & mID_mon & " AND so_hoc_trinh=" & mSo_hoc_trinh
                        grcHocPhanTC.DataSource = DV
                    Else
                        grcHocPhanTC.DataSource = dtReport.DefaultView
                    End If
                    Loader = False
                    Dim DV_Nghanh As DataView = clsLop.Nganh_dao_tao().DefaultView

                    ' Clauses are added only for combos with a value. For he 2, khoa 5 and
                    ' khoa_hoc 15 the filter reads "ID_he=2 AND ID_khoa=5 AND Khoa_hoc=15".
                    DV_Nghanh.RowFilter = IIf(cmbID_he.Text = "", "1=1 ", "ID_he=" & cmbID_he.SelectedValue) & _
                                            IIf(IsNothing(cmbID_khoa.SelectedValue), "", " AND ID_khoa=" & cmbID_khoa.SelectedValue) & _
                                            IIf(IsNothing(cmbKhoa_hoc.SelectedValue), "", " AND Khoa_hoc=" & cmbKhoa_hoc.SelectedValue)

                    FillCombo(cmbID_nganh, DV_Nghanh.Table)

                    Loader = True
                End If
            Else
                If mdtMonTCInfor.DefaultView.Count > 0 Then
                    grcHocPhanTC.DataSource = mdtMonTCInfor.DefaultView
                    txtTen_lop_tin_chi.Text = mdtMonTCInfor.DefaultView(0).Item("Ky_hieu_lop_tc").ToString
                    txtHe_so.Text = mdtMonTCInfor.DefaultView(0).Item("He_so").ToString
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Loader = True
        End Try
    End Sub

    ''' <summary>
    ''' Last link: reloads the grid, then refills cmbID_chuyen_nganh using the he, khoa, khoa_hoc
    ''' and nganh clauses in the same way.
    ''' </summary>
    Private Sub cmbID_nganh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_nganh.SelectedIndexChanged
        Dim iTuChon As Integer
        Dim iKyThu As Integer
        Dim iBatBuoc As Integer
        Dim Tu_chon As Integer
        Try
            If Not mEdit Then
                If Loader = True Then
                    iTuChon = cmbKien_thuc.SelectedValue
                    iKyThu = cmbKy_thu.SelectedIndex + 1
                    If chkBat_buoc.Checked = True Then
                        iBatBuoc = 1
                    End If
                    If chkTu_chon.Checked = True Then
                        Tu_chon = 1
                    End If
                    Dim ID_he As Integer = CInt(cmbID_he.SelectedValue)
                    Dim ID_Khoa As Integer = CInt(cmbID_khoa.SelectedValue)
                    Dim ID_nganh As Integer = CInt(cmbID_nganh.SelectedValue)
                    Dim ID_chuyen_nganh As Integer = CInt(cmbID_chuyen_nganh.SelectedValue)
                    Dim Khoa_hoc As Integer = CInt(cmbKhoa_hoc.SelectedValue)

                    Dim dtReport As DataTable = mclsMonTC.HienThi_ESSDanhSachMonTinChi(iTuChon, iKyThu, iBatBuoc, Tu_chon, ID_he, ID_Khoa, ID_nganh, ID_chuyen_nganh, Khoa_hoc)
                    If mID_he <> 0 And mID_mon <> 0 And mSo_hoc_trinh <> 0 Then
                        Dim DV As DataView = dtReport.DefaultView
                        DV.RowFilter = "ID_mon =" & mID_mon & " AND so_hoc_trinh=" & mSo_hoc_trinh
                        grcHocPhanTC.DataSource = DV
                    Else
                        grcHocPhanTC.DataSource = dtReport.DefaultView
                    End If
                    Loader = False
                    Dim DV_Chuyen_nganh As DataView = clsLop.Chuyen_nganh_dao_tao().DefaultView
                    DV_Chuyen_nganh.RowFilter = IIf(cmbID_he.Text = "", "1=1 ", "ID_he=" & cmbID_he.SelectedValue) &
                                               IIf(IsNothing(cmbID_khoa.SelectedValue), "", " AND ID_khoa=" & cmbID_khoa.SelectedValue) &
                                               IIf(IsNothing(cmbKhoa_hoc.SelectedValue), "", " AND Khoa_hoc=" & cmbKhoa_hoc.SelectedValue) &
                                               IIf(IsNothing(cmbID_nganh.SelectedValue), "", " AND ID_nganh=" & cmbID_nganh.SelectedValue)
                    FillCombo(cmbID_chuyen_nganh, DV_Chuyen_nganh.Table)
                    Loader = True
                End If
            Else
                If mdtMonTCInfor.DefaultView.Count > 0 Then
                    grcHocPhanTC.DataSource = mdtMonTCInfor.DefaultView
                    txtTen_lop_tin_chi.Text = mdtMonTCInfor.DefaultView(0).Item("Ky_hieu_lop_tc").ToString
                    txtHe_so.Text = mdtMonTCInfor.DefaultView(0).Item("He_so").ToString
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Loader = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies the focused module into fields and boxes. The class name comes from Ky_hieu, periods
    ''' per week from So_hoc_trinh, and the student limits from the system parameters. The end date
    ''' is then estimated from the weeks of theory.
    ''' </summary>
    Private Sub grvHocPhanTC_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grvHocPhanTC.SelectionChanged
        Try
            If Not mEdit Then
                If Loader = True Then
                    Dim So_tuan As Integer = 0
                    If grvHocPhanTC.GetFocusedDataRow Is Nothing = False Then
                        mID_mon = grvHocPhanTC.GetFocusedDataRow.Item("ID_mon")
                        mLy_thuyet = grvHocPhanTC.GetFocusedDataRow.Item("Ly_thuyet")
                        mThuc_hanh = grvHocPhanTC.GetFocusedDataRow.Item("Thuc_hanh")
                        mSo_hoc_trinh = grvHocPhanTC.GetFocusedDataRow.Item("So_hoc_trinh")
                        mTen_lop_tc = grvHocPhanTC.GetFocusedDataRow.Item("Ky_hieu")
                        txtHe_so.Text = grvHocPhanTC.GetFocusedDataRow.Item("He_so")
                        txtSo_sv_min.Text = mSo_sv_min
                        txtSo_sv_max.Text = mSo_sv_max
                        txtTen_lop_tin_chi.Text = mTen_lop_tc
                        txtSo_tiet_tuan.Text = mSo_hoc_trinh
                        If (mSo_hoc_trinh <> 0) Then
                            So_tuan = mLy_thuyet / mSo_hoc_trinh
                        End If
                        If So_tuan > 0 Then
                            Dim newDate As Date = dtpTu_ngay.Value.AddDays(So_tuan * 7)

                            If newDate < Me.dtpDen_ngay.MaxDate Then
                                ' A date not before MaxDate is clamped to MaxDate, so an assigned
                                ' Value never falls outside the picker's range.
                                dtpDen_ngay.Value = newDate
                            Else
                                dtpDen_ngay.Value = dtpDen_ngay.MaxDate
                            End If

                        End If
                    Else
                        ' With no focused row every module field is reset, so CheckValidate will
                        ' refuse to add until a row is chosen again.
                        mID_mon = 0
                        mSo_hoc_trinh = 0
                        mLy_thuyet = 0
                        mThuc_hanh = 0
                        mTen_lop_tc = ""
                        txtTen_lop_tin_chi.Text = ""
                        txtSo_tiet_tuan.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
