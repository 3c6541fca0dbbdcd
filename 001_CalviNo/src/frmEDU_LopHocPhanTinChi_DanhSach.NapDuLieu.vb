' Lets the user look up credit-course classes and edit their timetable slots on this form. On load
' it fills the training-system combo and the room and shift lookups, then sets button access
' rights. Changing the system or course year refills the dependent combos and redisplays the
' course list. Choosing a course loads its theory classes into a grid whose lookups offer shifts,
' rooms and lecturers from that course's department. An edited row is checked with plan.KiemTraTKB
' and saved with plan.UpdateTKB. The Loader flag keeps most handlers idle until Load finishes, and
' plan must be built for the current term before the update routines use it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ESS
Imports TELVILIO.Utility.FontUtils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmEDU_LopHocPhanTinChi_DanhSach
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------
    Private Sub LoadComboBox()
        Try
            ' He_dao_tao on this object, built from the user's dsID_lop, returns the
            ' training-system rows bound to cmbID_he.
            Dim objlop_bus As New Bussines.Lop_Bussines(gobjUser.dsID_lop, 0, 1, -1)
            Dim objDanhMuc As New Bussines.DanhMuc_Bussines()
            Dim objData As New DataTable
            objData = objlop_bus.He_dao_tao()
            FillCombo(cmbID_he, objData)
            ' Setting index 0 raises cmbID_he_SelectedIndexChanged, which fills cmbKhoa_hoc in
            ' turn.
            If Not cmbID_he Is Nothing Then
                cmbID_he.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    '-----------------------------------------------------------------------------------------------
    Private Sub CapNhat_ESSTKB_lop_tin_chi_ly_thuyet()
        Try
            Dim objview As DataView = grvLopTinChiLT_List.DataSource
            If objview Is Nothing Then Exit Sub
            Dim idSK As Integer
            ' Sends each theory-class row to SuKiensTinChi_UpdateDB with its period count, where a
            ' blank So_tiet becomes 0. The flag is False when Den_tiet has a value and True when
            ' it is blank.
            For idx As Integer = 0 To objview.Count - 1 'Lop tin chi ly thuyet
                idSK = objview(idx).Item("idx_sk")
                If objview(idx).Item("Den_tiet").ToString <> "" Then
                    plan.SuKiensTinChi_UpdateDB(idSK, IIf(objview(idx).Item("So_tiet").ToString = "", 0, objview(idx).Item("So_tiet")), False)
                Else
                    plan.SuKiensTinChi_UpdateDB(idSK, IIf(objview(idx).Item("So_tiet").ToString = "", 0, objview(idx).Item("So_tiet")), True)
                End If
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub CapNhat_ESSTKB_lop_tin_chi_thuc_hanh()
        Try
            Dim objview As DataView = grvLopTinChiTH_List.DataSource
            If objview Is Nothing Then Exit Sub
            Dim idSK As Integer
            For idx As Integer = 0 To objview.Count - 1 'Lop tin chi thuc hanh
                idSK = objview(idx).Item("idx_sk")
                ' Practice-class rows always send a period count of 1 and the flag False, whatever
                ' the row holds.
                plan.SuKiensTinChi_UpdateDB(idSK, 1, False)
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub lorlaVia_LopTinChiList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key is passed to mdlCommon.HandleCombo_Delkey along with the whole form.
            mdlCommon.HandleCombo_Delkey(Me)
        End If
    End Sub
    Private Sub lorlaVia_LopTinChiList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadComboBox runs before Loader is set True at the end of this handler. So
        ' cmbKhoa_hoc_SelectedIndexChanged, which checks Loader, does nothing during the initial
        ' cascade.
        LoadComboBox()
        dtPhongHoc = clsPhongHoc.DanhSachPhongHocList()
        dtCaHoc = clsDM.DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca")
        Doc_tham_so_he_thong()
        ' Users tied to a faculty (ID_khoa above 0) get misReadOnly set.
        If (gobjUser.ID_khoa > 0) Then misReadOnly = True


        ' Each call passes up to four buttons in the same positions, with Nothing where that group
        ' has no such button.
        SetQuyenTruyCap(cmdSave_HPTC, cmdAdd_One_HPTC, cmdEdit_HPTC, cmdXoa_ESSHPTC)
        SetQuyenTruyCap(Nothing, cmdAdd_LTC, Nothing, cmdXoa_ESSLTC)
        SetQuyenTruyCap(Nothing, cmdAdd_LTH, Nothing, cmdXoa_ESSLTH)
        SetQuyenTruyCap(Nothing, cmdAdd_Multi_HPTC, Nothing, cmdXoa_ESSHPTC)
        SetQuyenTruyCap(Nothing, cmdAdd_LTC_Ca, Nothing, Nothing)
        SetQuyenTruyCap(Nothing, cmdImportDK, Nothing, Nothing)
        SetQuyenTruyCap(Nothing, cmdAsign_HPTC, Nothing, Nothing)
        SetQuyenTruyCap(Nothing, cmdAsign_LTC, Nothing, Nothing)
        SetQuyenTruyCap(Nothing, cmdAsign_LHC, Nothing, Nothing)
        Loader = True
    End Sub
    Private Sub lorlaVia_LopTinChiList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A 90-degree gradient fills the form from gBgColor1 to gBgColor2, and the brush is
        ' disposed once the fill is drawn.
        Dim linGrBrush As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), _
                                        gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(linGrBrush, 0, 0, Me.Width, Me.Height)
        linGrBrush.Dispose()
    End Sub
    '-----------------------------------------------------------------------------------------------
    Private Sub cmbKy_dang_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs only when a term is chosen and Load has finished. It rebuilds clsMonTC and plan for
        ' that term before rebinding the course grid.
        If mKy_dang_ky > 0 And Loader Then
            clsMonTC = New Bussines.MonTinChi_Bussines(mKy_dang_ky)
            plan = New Bussines.Scheduling_Bussines(mKy_dang_ky)
            grcHocPhanTC.DataSource = clsMonTC.DanhSachMonTinChi().DefaultView
            HienThi_ESSMon_Tin_chi()
        End If
    End Sub

    Private Sub HienThi_ESSData_MonTinChi()
        Try
            If Not Loader Then Return
            Dim objview As DataView = grvHocPhanTC.DataSource
            ' With no focused course row, the theory-class grid is cleared and nothing else is
            ' loaded.
            If grvHocPhanTC.FocusedRowHandle < 0 Then
                grcLopTinChiLT_List.DataSource = Nothing
                Exit Sub
            End If
            Dim mID_mon_tc As Integer = 0
            Dim mID_mon As Integer = 0
            Dim mBoMon As Integer = 0
            ' The focused row handle is mapped to its data-source index, so the right DataView row
            ' is read even when the grid is sorted or filtered.
            mID_mon_tc = objview(grvHocPhanTC.GetDataSourceRowIndex(grvHocPhanTC.FocusedRowHandle)).Item("ID_mon_tc")
            mID_mon = objview(grvHocPhanTC.GetDataSourceRowIndex(grvHocPhanTC.FocusedRowHandle)).Item("ID_mon")
            sTen_mon = objview(grvHocPhanTC.GetDataSourceRowIndex(grvHocPhanTC.FocusedRowHandle)).Item("Ten_mon")
            Dim objMonHoc As New Bussines.MonHoc_Bussines
            ' The course's department (ID_bm) limits dtGiangVien to that department's lecturers.
            mBoMon = objMonHoc.GetMonHoc(mID_mon).ID_bm
            dtGiangVien = clsGangVien.HienThi_ESSGiangVien_list(0, mBoMon)

            ' plan is rebuilt for mKy_dang_ky, so later checks and updates use the current term.
            plan = New Bussines.Scheduling_Bussines(mKy_dang_ky)
            Dim objData As DataTable = plan.DanhSachLopTinChi(mID_mon_tc)

            grcLopTinChiLT_List.DataSource = objData.DefaultView
            grvLopTinChiLT_List.RefreshData()

            ' The lookup sources are bound after the class grid, so the shift, room and lecturer
            ' columns resolve against the freshly loaded tables.
            lueCaID.DataSource = dtCaHoc
            luePhongHoc.DataSource = dtPhongHoc
            lueGiaoVien.DataSource = dtGiangVien
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub grvLopTinChiLT_DanhSach_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If Not Loader Then Exit Sub
        Dim objview As DataView = grcLopTinChiLT_List.DataSource
        Dim sTB As String = ""
        Dim mErr As Integer = 0
        Dim mID_sk, mID_mon_lop_ca, mID_thu, mTu_tiet, mDen_tiet, mID_phong, mID_cb As Integer
        Dim mTu_ngay, mDen_ngay As DateTime
        Dim sError As Boolean = False
        ' Edits to the first three columns are ignored.
        If e.ColumnIndex < 3 Then Exit Sub
        If grvLopTinChiLT_List.FocusedRowHandle < 0 Then Exit Sub
        ' The focused row handle is used directly as the DataView index here.
        Dim idx As Integer = grvLopTinChiLT_List.FocusedRowHandle
        mID_sk = objview(idx).Item("idx_sk")
        If objview(idx).Item("CaID").ToString <> "" Then
            mID_mon_lop_ca = CInt(objview(idx).Item("CaID"))
        Else
            mID_mon_lop_ca = -1
        End If

        ' Thu is shifted down by 2 and Tu_tiet/Den_tiet by 1 before checking. For example, Thu 2
        ' becomes 0 and period 1 becomes 0. Any blank field becomes -1.
        If objview(idx).Item("Thu").ToString <> "" Then
            mID_thu = CInt(objview(idx).Item("Thu") - 2)
        Else
            mID_thu = -1
        End If

        If objview(idx).Item("Tu_tiet").ToString <> "" Then
            mTu_tiet = CInt(objview(idx).Item("Tu_tiet") - 1)
        Else
            mTu_tiet = -1
        End If
        If objview(idx).Item("Den_tiet").ToString <> "" Then
            mDen_tiet = CInt(objview(idx).Item("Den_tiet") - 1)
        Else
            mDen_tiet = -1
        End If

        ' mEmpty_ph and mEmpty_cb are set elsewhere and mark a cleared room or lecturer. That slot
        ' is then sent as 0 and the edit is flagged as an error.
        If mEmpty_ph = True Then
            mID_phong = 0
            sError = True
        Else
            mID_phong = objview(idx).Item("ID_phong")
        End If

        If mEmpty_cb = True Then
            mID_cb = 0
            sError = True
        Else
            mID_cb = objview(idx).Item("ID_cb")
        End If

        ' Both flags are reset here, so each one applies to a single edit only.
        mEmpty_ph = False
        mEmpty_cb = False

        If objview(idx).Item("Tu_ngay").ToString <> "" Then
            mTu_ngay = objview(idx).Item("Tu_ngay")
        End If

        If objview(idx).Item("Den_ngay").ToString <> "" Then
            mDen_ngay = objview(idx).Item("Den_ngay")
        End If
        ' KiemTraTKB returns a code and fills sTB with a message. Code 1 drops the room and code 2
        ' drops the lecturer before saving, and UpdateTKB runs in both branches.
        mErr = plan.KiemTraTKB(mID_sk, mID_mon_lop_ca, mID_thu, mTu_tiet, mDen_tiet, mID_phong, mID_cb, sTB)
        If sTB <> "" Then
            Thongbao(sTB, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            If mErr = 1 Then mID_phong = 0
            If mErr = 2 Then mID_cb = 0
            sError = True
            plan.UpdateTKB(mID_sk, mID_mon_lop_ca, mID_thu, mTu_tiet, mDen_tiet, mID_phong, mID_cb)
        Else
            plan.UpdateTKB(mID_sk, mID_mon_lop_ca, mID_thu, mTu_tiet, mDen_tiet, mID_phong, mID_cb)
        End If

        '-----------------------------------------------------------------------------
        If sError = True Then
            Thongbao(sTB, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        Try
            Dim objDanhMuc As New Bussines.DanhMuc_Bussines
            Dim obj As DataTable
            ' Only classes with Tinh_chat=0 are listed. A system value of 0 means all systems,
            ' while ID_he 3, for example, adds " And ID_he=3". Khoa_hoc is selected twice to fill
            ' the combo's value and display columns.
            Dim sqlwhere As String = "1=1 AND Tinh_chat=0 "
            If Me.cmbID_he.SelectedValue > 0 Then
                sqlwhere += " And ID_he=" & CInt(Me.cmbID_he.SelectedValue)
            End If
            obj = objDanhMuc.LoadDanhMuc("Select distinct Khoa_hoc,Khoa_hoc Khoa_hoc1 from  STU_Lop where " + sqlwhere)
            mdlCommon.FillCombo(Me.cmbKhoa_hoc, obj)
            If Me.cmbKhoa_hoc.Items.Count > 0 Then
                Me.cmbKhoa_hoc.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by course-year and major changes. It rebuilds the faculty list from classes that
    ''' match the chosen system and year, preselects the user's own faculty if they have one, then
    ''' refreshes the course list.
    ''' </summary>
    Private Sub cmbKhoa_hoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKhoa_hoc.SelectedIndexChanged, cmbID_nganh.SelectedIndexChanged
        Try
            If Loader Then
                Dim objDanhMuc As New Bussines.DanhMuc_Bussines
                Dim obj As DataTable
                Dim sqlwhere As String = "1=1"

                If Me.cmbID_he.SelectedValue > 0 Then
                    sqlwhere += " And l.ID_he=" & CInt(Me.cmbID_he.SelectedValue)
                End If
                If Me.cmbKhoa_hoc.SelectedValue > 0 Then
                    sqlwhere += " And l.Khoa_hoc=" & CInt(Me.cmbKhoa_hoc.SelectedValue)
                End If
                obj = objDanhMuc.LoadDanhMuc("Select distinct l.ID_khoa, Ten_khoa from  STU_Lop l inner join STU_Khoa k ON l.ID_khoa=k.ID_khoa where " + sqlwhere)
                mdlCommon.FillCombo(Me.cmbID_khoa, obj)
                If gobjUser.ID_khoa > 0 Then
                    Me.cmbID_khoa.SelectedValue = gobjUser.ID_khoa
                End If
                HienThi_ESSMon_Tin_chi()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
