' Shows a grid of records from QuyDinhSoTinChiSom_Bussines, narrowed by four combo boxes, and lets
' the user add, edit or delete records through the lorlaVia_ThietLapThamSo_DangKyTinChiSom dialog.
' A record is identified by five values: ID_he, ID_khoa, Khoa_hoc, Hoc_ky and Nam_hoc.
' CheckSelectedGridView copies these from the current row into the m fields, and edit and delete
' then read those fields. After every change, Reload fetches the full table again and LocDanhSach
' reapplies the combo filter. The Loader flag keeps combo events quiet until loading has finished.
Imports ESS.Objects
Imports ESS.Bussines
Public Class lorlaVia_ThietLapThamSo_DangKyTinChiSom_DanhSach
#Region "Khai báo biến"
    ''' <summary>
    ''' Stays False until Load has filled the combos and grid, so SelectedIndexChanged events raised
    ''' while the combos are being filled do not run LocDanhSach.
    ''' </summary>
    Dim Loader As Boolean = False
    ' Kiểm tra biến đầu vào
    Dim mID_he As Integer = 0
    Dim mID_khoa As Integer = 0
    Dim mKhoa_hoc As Integer = 0
    Dim mHoc_ky As Integer = 0
    Dim mNam_hoc As String
    ''' <summary>
    ''' Replaced with a new instance on every Reload.
    ''' </summary>
    Private objQuyDinhSoTinChiSom_bll As New QuyDinhSoTinChiSom_Bussines
#End Region

#Region "Sự kiện form"
    Private Sub lorlaVia_ThietLapDangKyTinChiList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The grid is set up before Reload binds data to it.
            SetUpDataGridView(dgvDanhSach)
            ' Load combo
            FillComboBox()
            ' Reload runs before Loader is set, so the first filter is applied once here from
            ' whatever the combos show after filling.
            Reload()
            ' Set trạng thái loader = true
            Loader = True
            ' Phân quyền truy cập trong biểu mẫu
            SetQuyenTruyCap("", cmdAdd, cmdEdit, cmdDelete)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lorlaVia_ThietLapDangKyTinChiList_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A vertical gradient (90 degrees) over the whole form; the brush is disposed right after
        ' the fill.
        Dim oLinerGradientBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(oLinerGradientBrush, 0, 0, Me.Width, Me.Height)
        oLinerGradientBrush.Dispose()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            Dim objESSQdSoTinChiSom As New ESSQuyDinhSoTinChiSom
            Dim objfrm As New lorlaVia_ThietLapThamSo_DangKyTinChiSom
            ' Reopens the same dialog after a duplicate warning so the user can change the values.
            ' The loop exits after a successful insert or when the dialog reports Thoat.
            While True
                objfrm.ShowDialog()
                If Not objfrm.Thoat Then
                    objESSQdSoTinChiSom = objfrm.getValueFromUI
                    ' The duplicate check uses the same five key values that identify a row
                    ' elsewhere in this form.
                    If Not objQuyDinhSoTinChiSom_bll.CheckExist_QuyDinhSoTinChiSom(objESSQdSoTinChiSom.ID_he, objESSQdSoTinChiSom.ID_khoa, objESSQdSoTinChiSom.Khoa_hoc, _
                                                                                   objESSQdSoTinChiSom.Hoc_ky, objESSQdSoTinChiSom.Nam_hoc) Then
                        objQuyDinhSoTinChiSom_bll.ThemMoi_ESSQuyDinhSoTinChiSom(objESSQdSoTinChiSom)
                        ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        Reload()
                        Exit While
                    End If
                    ' Reached only when CheckExist returned True, after which the loop shows the
                    ' dialog again.
                    ThongBao("Thết lập đăng ký tín chỉ này đã được tạo rồi !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Exit While
                End If
            End While
        Catch ex As Exception
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        Try
            Dim objESSQdSoTinChiSom As New ESSQuyDinhSoTinChiSom
            Dim objfrm As New lorlaVia_ThietLapThamSo_DangKyTinChiSom
            ' Kiểm tra xem đã được chọn chưa
            If CheckSelectedGridView() Then
                ' The record is fetched again from the business layer by its key instead of being
                ' read from the grid cells.
                objESSQdSoTinChiSom = objQuyDinhSoTinChiSom_bll.GetQuyDinhSoTinChiSom(mID_he, mID_khoa, mKhoa_hoc, mHoc_ky, mNam_hoc)
            Else
                Exit Sub
            End If
            ' Every path leaves this loop on the first pass; unlike add, no duplicate check runs
            ' before CapNhat.
            While True
                objfrm.setValueToUI(objESSQdSoTinChiSom)
                objfrm.ShowDialog()
                If Not objfrm.Thoat Then
                    objESSQdSoTinChiSom = objfrm.getValueFromUI
                    objQuyDinhSoTinChiSom_bll.CapNhat_ESSQuyDinhSoTinChiSom(objESSQdSoTinChiSom)
                    ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    Reload()
                    Exit While
                Else
                    Exit While
                End If
            End While
        Catch ex As Exception
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdXoa_ESSClick(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Try
            'Kiểm tra xem đã được chọn chưa
            If Not CheckSelectedGridView() Then Exit Sub
            ' Xoá dữ liệu
            If ThongBao("Bạn có muốn xóa không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                ' Deletes by the key captured in CheckSelectedGridView just above, only after the
                ' user answers Yes.
                objQuyDinhSoTinChiSom_bll.Xoa_ESSQuyDinhSoTinChiSom(mID_he, mID_khoa, mKhoa_hoc, mHoc_ky, mNam_hoc)
                ThongBao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Reload()
            End If
        Catch ex As Exception
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all four filter combos; any change reapplies the whole filter once Loader
    ''' is True.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, _
                                                                                    cmbHoc_ky.SelectedIndexChanged, _
                                                                                    cmbID_he.SelectedIndexChanged, _
                                                                                    cmbKhoa_hoc.SelectedIndexChanged
        Try
            'Kiểm tra xem Loader đã được set true chưa
            If Not Loader Then Exit Sub
            LocDanhSach()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Hàm chức năng"
    Private Sub FillComboBox()
        Try
            'FillComboHocky
            FillComboHocky(cmbHoc_ky)
            'Fill combo năm học
            cmbNam_hoc.DataSource = Nothing
            ' DataSource is cleared before each refill so that FillCombo binds to a fresh list.
            FillComboNamhoc(cmbNam_hoc)
            'Khoa_hoc
            Dim objDanhMuc_bll As New DanhMuc_Bussines
            Dim data As New DataTable
            ' Khoa_hoc is selected twice under two column names, so FillCombo receives a
            ' two-column table holding the same value in both columns.
            data = objDanhMuc_bll.DanhMuc_Load("SELECT distinct Khoa_hoc,Khoa_hoc Khoa_hoc1 from  STU_Lop")
            cmbKhoa_hoc.DataSource = Nothing
            FillCombo(cmbKhoa_hoc, data)
            ' Hệ
            data = objDanhMuc_bll.DanhMuc_Load("STU_He", "ID_he", "Ten_he")
            cmbID_he.DataSource = Nothing
            FillCombo(cmbID_he, data)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds DefaultView rather than the table, because LocDanhSach casts DataSource back to a
    ''' DataView and sets its RowFilter; the filter is reapplied so the current combo selection
    ''' still holds after a refresh.
    ''' </summary>
    Private Sub Reload(Optional ByVal status As Integer = 0)
        objQuyDinhSoTinChiSom_bll = New QuyDinhSoTinChiSom_Bussines
        Dim datasource As DataTable = objQuyDinhSoTinChiSom_bll.DanhSachQuyDinhSoTinChiSom()
        dgvDanhSach.DataSource = datasource.DefaultView
        LocDanhSach()
    End Sub

    Private Sub LocDanhSach()
        Dim datasource As DataView = dgvDanhSach.DataSource
        ' The "1=1" seed lets each condition start with " AND " whichever combos are set. For
        ' example, Hoc_ky value 2 and ID_he value 5 give "1=1 AND Hoc_ky=2 AND ID_he=5". A combo
        ' whose Text is empty adds nothing.
        Dim dieuKienLoc As String = "1=1"
        ' Lọc theo học kỳ
        If cmbHoc_ky.Text <> "" Then
            dieuKienLoc &= " AND Hoc_ky=" & cmbHoc_ky.SelectedValue
        End If
        If cmbNam_hoc.Text <> "" Then
            ' Nam_hoc is compared as quoted text using the combo's Text; the other three
            ' conditions use SelectedValue unquoted, as numbers.
            dieuKienLoc &= " AND Nam_hoc='" & cmbNam_hoc.Text & "'"
        End If
        ' lọc theo khoa học
        If cmbKhoa_hoc.Text <> "" Then
            dieuKienLoc &= " AND khoa_hoc=" & cmbKhoa_hoc.SelectedValue
        End If
        If cmbID_he.Text <> "" Then
            dieuKienLoc &= " AND ID_he=" & cmbID_he.SelectedValue
        End If
        datasource.RowFilter = dieuKienLoc
    End Sub

    Private Function CheckSelectedGridView() As Boolean
        ' CurrentRow is Nothing when the grid has no rows; in that case the user gets a message
        ' and callers exit.
        Dim row As DataGridViewRow = dgvDanhSach.CurrentRow
        If row IsNot Nothing Then
            ' Cell values are converted implicitly into the Integer and String fields.
            mID_he = row.Cells("ID_he").Value
            mID_khoa = row.Cells("Id_khoa").Value
            mKhoa_hoc = row.Cells("Khoa_hoc").Value
            mHoc_ky = row.Cells("Hoc_ky").Value
            mNam_hoc = row.Cells("Nam_hoc").Value
            Return True
        Else
            ThongBao("Bạn chưa chọn bản ghi nào !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End If
    End Function
#End Region

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Opens another form modally; the grid is not reloaded when that form closes.
        Dim frm As New lorlaVia_PhamViDangKyHocPhan
        frm.ShowDialog()
    End Sub

End Class
