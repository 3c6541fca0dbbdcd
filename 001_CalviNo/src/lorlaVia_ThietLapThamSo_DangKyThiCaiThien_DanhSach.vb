' Maintains the rows of PLAN_tochucthiquydinhdangky, one per semester and year pair, through a
' grid that the two combo boxes filter. Load fills the grid and combos, and only then sets Loader
' so that the combo change events start filtering. Add, delete and the cho_dang_ky switch each
' write through DanhMuc_Bussines and then call Reload, which re-queries the table and reapplies
' the filter. Delete and the switch act on mHoc_ky and mNam_hoc, which CheckSelectedGridView
' copies from the current grid row just before use.
Imports ESS.Bussines
Imports ESS.Objects
Imports System.Drawing.Drawing2D


Public Class lorlaVia_ThietLapThamSo_DangKyThiCaiThien_DanhSach

#Region "DEFINE"
    'Define class Bussiness & Objects
    Dim Loader As Boolean = False

    ''' <summary>
    ''' Key of the record being acted on; set by CheckSelectedGridView from the grid, or by the add
    ''' dialog.
    ''' </summary>
    Dim mHoc_ky As Integer = 0
    Dim mNam_hoc As String
    Dim objQuyDinhSoTinChiSom_bll As New QuyDinhSoTinChiSom_Bussines

#End Region

    Private Sub lorlaVia_ThietLapDangKyTinChiList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            SetUpDataGridView(dgvDanhSach)
            FillComboBox()
            Loader = True
            SetQuyenTruyCap("", cmdAdd, Nothing, cmdDelete)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub lorlaVia_ThietLapDangKyTinChiList_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The 90 degree angle makes the gradient run vertically, from gBgColor1 at the top to
        ' gBgColor2 at the bottom; the brush is disposed after one fill because it is rebuilt on
        ' each paint.
        Dim Brush As Brush = New LinearGradientBrush(New Rectangle(0, 0, Width, Height), _
                                            gBgColor1, _
                                            gBgColor2, _
                                            90.0F)
        e.Graphics.FillRectangle(Brush, 0, 0, Width, Height)
        Brush.Dispose()
    End Sub

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim objQuyDinhSoTinChiSom As New ESSQuyDinhSoTinChiSom
            Dim frm As New lorlaVia_ThietLapThamSo_DangKyThiCaiThien
            ' The same dialog instance is reopened after a duplicate, so the user can edit the
            ' entry; Thoat is reset to True before each show, and the loop ends only when the
            ' dialog leaves it False and the insert succeeds, or when the dialog is cancelled.
            Do While True
                frm.Thoat = True
                frm.ShowDialog()
                If Not frm.Thoat Then
                    frm.getValueFromUI()
                    mHoc_ky = frm.mHoc_ky
                    mNam_hoc = frm.mNam_hoc
                    Dim objDanhMuc_bll As New DanhMuc_Bussines
                    ' Duplicate check on the semester and year pair; single quotes in the year are
                    ' doubled so they stay inside the SQL literal.
                    Dim dt As DataTable = objDanhMuc_bll.LoadDanhMuc("select * from  PLAN_tochucthiquydinhdangky where hoc_ky=" & CStr(frm.mHoc_ky) & " and nam_hoc='" & Replace(frm.mNam_hoc, "'", "''") & "'")
                    If dt.Rows.Count = 0 Then
                        ' Passes the semester, year and both date picker values to
                        ' ThemMoi_ESSQuyDinhSoTinChiSom.
                        objDanhMuc_bll.ThemMoi_ESSQuyDinhSoTinChiSom(frm.mHoc_ky, frm.mNam_hoc, frm.dtpTu_ngay1.Value, frm.dtpDen_ngay1.Value)
                        Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        Call Reload()
                        Exit Do
                    Else
                        Thongbao("Thết lập đăng ký tín chỉ này đã được tạo rồi !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Else
                    Exit Do
                End If
            Loop
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdXoa_ESSClick(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Try
            If Not CheckSelectedGridView() Then Exit Sub
            Dim strMessage As String = "Bạn có muốn xóa không ?"
            Dim rs As MsgBoxResult = Thongbao(strMessage, MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter)
            If rs = MsgBoxResult.Yes Then
                Dim objSvTochucthiquydinhdangky As New DanhMuc_Bussines
                ' Removes every row that has the selected semester and year.
                objSvTochucthiquydinhdangky.Execute("delete PLAN_tochucthiquydinhdangky where hoc_ky=" & CStr(mHoc_ky) & " and nam_hoc='" & Replace(mNam_hoc, "'", "''") & "'")
                Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Call Reload()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmb_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged
        Try
            If Not Loader Then Exit Sub
            LocDanhSach()
        Catch ex As Exception
        End Try
    End Sub

#Region "PRIVATE FUNCTION"
    Private Sub FillComboBox()
        Try
            Dim objDanhMuc_bll As New DanhMuc_Bussines
            Dim dt As DataTable = objDanhMuc_bll.LoadDanhMuc("select * from  PLAN_tochucthiquydinhdangky")
            dgvDanhSach.DataSource = dt.DefaultView
            FillComboHocky(cmbHoc_ky)

            cmbNam_hoc.DataSource = Nothing
            FillComboNamhoc(cmbNam_hoc)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' FillComboBox replaces the grid source with a fresh DataView, which drops the old RowFilter,
    ''' so LocDanhSach must run afterwards to restore it.
    ''' </summary>
    Private Sub Reload(Optional status As Integer = 0)
        FillComboBox()
        LocDanhSach()
    End Sub

    Private Sub LocDanhSach()
        Dim myDataView As DataView = CType(dgvDanhSach.DataSource, DataView)

        ' Starting with "1=1" lets each condition be appended with AND. For example, semester
        ' value 2 and year text Y give "1=1 AND Hoc_ky=2 AND Nam_hoc='Y'", and two empty combos
        ' give "1=1", which shows all rows.
        Dim strWhere As String = "1=1"

        If cmbHoc_ky.Text <> "" Then
            strWhere &= " AND Hoc_ky=" & cmbHoc_ky.SelectedValue
        End If
        If cmbNam_hoc.Text <> "" Then
            strWhere &= " AND Nam_hoc='" & cmbNam_hoc.Text & "'"
        End If
        myDataView.RowFilter = strWhere
    End Sub

    ''' <summary>
    ''' Returns False and warns when no row is current; otherwise it overwrites mHoc_ky and
    ''' mNam_hoc, which callers use right after.
    ''' </summary>
    Private Function CheckSelectedGridView() As Boolean
        Dim row As DataGridViewRow = dgvDanhSach.CurrentRow
        If row IsNot Nothing Then
            mHoc_ky = CInt(row.Cells("Hoc_ky").Value)
            mNam_hoc = CStr(row.Cells("Nam_hoc").Value)
            Return True
        End If
        Thongbao("Bạn chưa chọn bản ghi nào !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        Return False
    End Function
#End Region

    Private Sub cmdDangKy_Click(sender As System.Object, e As System.EventArgs) Handles cmdDangKy.Click
        If Not CheckSelectedGridView() Then Exit Sub
        Dim objDanhMuc As New DanhMuc_Bussines
        ' Clears the flag on every row first, so that after the second update only the selected
        ' semester and year has cho_dang_ky=1.
        objDanhMuc.Execute("update PLAN_tochucthiquydinhdangky set cho_dang_ky=0")
        objDanhMuc.Execute("update PLAN_tochucthiquydinhdangky set cho_dang_ky=1 where hoc_ky=" & CStr(mHoc_ky) & " and nam_hoc='" & Replace(mNam_hoc, "'", "''") & "'")
        Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        Call Reload()
    End Sub
End Class
