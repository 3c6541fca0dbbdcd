Imports ESS.Bussines
Imports ESS.Objects

''' <summary>
''' Thêm một lớp tín chỉ lý thuyết (ID_lop_lt = 0) hay một nhóm thực hành của lớp lý thuyết ID_lop_lt cho học phần,
''' hoặc sửa lớp ở dòng row của bảng lớp dt (Edit = True).
''' </summary>
Public Class lorlaVia_LopHocPhanTinChi_ThemLop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by ShowDialog. It supplies the round's date range for defaults and checks, and it
    ''' performs the insert or update.
    ''' </summary>
    Private mclsMonTC As MonTinChi_Bussines
    ''' <summary>
    ''' mID_lop_lt is copied into the saved class unchanged. mID_lop_tc is filled only when an
    ''' existing row is loaded for editing.
    ''' </summary>
    Private mID_lop_lt, mID_mon_tc, mID_lop_tc As Integer
    Private mEdit As Boolean
    Friend WithEvents txtSTT_lop As New TextBox, txtSo_sv_min As New TextBox, txtSo_sv_max As New TextBox, txtSo_tiet_tuan As New TextBox
    Friend WithEvents dtpTu_ngay As New DateTimePicker, dtpDen_ngay As New DateTimePicker
    Friend WithEvents cmbCa_hoc As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmdSave As New Button With {.Text = "Ghi"}, cmdClose As New Button With {.Text = "Thoát"}

    Public Sub New()
        Text = "LỚP TÍN CHỈ" : Width = 380 : Height = 330 : StartPosition = FormStartPosition.CenterParent
        Dim y As Integer = 12
        ' Each label and control pair takes one row, 30 pixels below the last, starting at y=12.
        ' After seven rows y is 222, so the buttons sit at 228.
        For Each p As KeyValuePair(Of String, Control) In {New KeyValuePair(Of String, Control)("Số thứ tự lớp:", txtSTT_lop),
                New KeyValuePair(Of String, Control)("Số SV tối thiểu:", txtSo_sv_min), New KeyValuePair(Of String, Control)("Số SV tối đa:", txtSo_sv_max),
                New KeyValuePair(Of String, Control)("Từ ngày:", dtpTu_ngay), New KeyValuePair(Of String, Control)("Đến ngày:", dtpDen_ngay),
                New KeyValuePair(Of String, Control)("Ca học:", cmbCa_hoc), New KeyValuePair(Of String, Control)("Số tiết/tuần:", txtSo_tiet_tuan)}
            Controls.Add(New Label With {.Text = p.Key, .Left = 12, .Top = y + 3, .Width = 120})
            p.Value.SetBounds(140, y, 200, 22)
            Controls.Add(p.Value)
            y += 30
        Next
        cmdSave.SetBounds(140, y + 6, 90, 26) : cmdClose.SetBounds(250, y + 6, 90, 26)
        Controls.AddRange({cmdSave, cmdClose})
        dtpTu_ngay.Format = DateTimePickerFormat.Short : dtpDen_ngay.Format = DateTimePickerFormat.Short
    End Sub

    Public Overloads Sub ShowDialog(ByVal ID_lop_lt As Integer, ByVal clsMonTC As MonTinChi_Bussines, ByVal ID_mon_tc As Integer, ByVal dt As DataTable,
                                    ByVal row As Integer, ByVal Edit As Boolean)
        mclsMonTC = clsMonTC : mID_lop_lt = ID_lop_lt : mID_mon_tc = ID_mon_tc : mEdit = Edit
        ' The shift list is reloaded each time the dialog is opened, before a row's CaID is
        ' selected in it.
        FillCombo(cmbCa_hoc, New DanhMuc_Bussines().DanhMuc_Load("PLAN_CaHoc", "Ca", "Ten_ca"))
        ' The round's dates are the defaults. In edit mode they are overwritten by the row's own
        ' dates.
        dtpTu_ngay.Value = clsMonTC.Tu_ngay : dtpDen_ngay.Value = clsMonTC.Den_ngay
        ' The row index is read through DefaultView, so it counts rows in the view's sorted and
        ' filtered order, not in dt.Rows order.
        If Edit AndAlso dt IsNot Nothing AndAlso row >= 0 AndAlso row < dt.DefaultView.Count Then
            Dim r As DataRowView = dt.DefaultView(row)
            mID_lop_tc = r("ID_lop_tc")
            txtSTT_lop.Text = r("STT_lop").ToString : txtSo_sv_min.Text = r("So_sv_min").ToString : txtSo_sv_max.Text = r("So_sv_max").ToString
            txtSo_tiet_tuan.Text = r("So_tiet_tuan").ToString : dtpTu_ngay.Value = r("Tu_ngay") : dtpDen_ngay.Value = r("Den_ngay")
            cmbCa_hoc.SelectedValue = r("CaID")
        Else
            ' The next class number is the highest non-deleted STT_lop plus one. For example, 1, 2
            ' and 4 give 5, and an empty or missing table gives 1. Deleted rows are skipped
            ' because their current values cannot be read.
            Dim STT As Integer = 0
            If dt IsNot Nothing Then
                For Each r As DataRow In dt.Rows
                    If r.RowState <> DataRowState.Deleted AndAlso CInt(r("STT_lop")) > STT Then STT = r("STT_lop")
                Next
            End If
            ' The integers are converted to strings when assigned to Text.
            txtSTT_lop.Text = STT + 1 : txtSo_sv_min.Text = 0 : txtSo_sv_max.Text = 0 : txtSo_tiet_tuan.Text = 0
        End If
        ' The call is modal and returns once Close runs. Tag is then "1" after a save or "0" after
        ' Thoát. The window's close box leaves Tag as it was.
        MyBase.ShowDialog()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            ' IsNumeric also accepts decimals such as "2.5". CInt then rounds these to even, so
            ' "2.5" becomes 2.
            If Not IsNumeric(txtSTT_lop.Text) OrElse Not IsNumeric(txtSo_sv_min.Text) OrElse Not IsNumeric(txtSo_sv_max.Text) OrElse Not IsNumeric(txtSo_tiet_tuan.Text) Then
                Thongbao("Bạn phải nhập số thứ tự, sĩ số và số tiết/tuần bằng số!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Both ends are checked against the round by date only. For example, a round from 1/9
            ' to 31/12 refuses a start of 31/8. The end-before-start test compares the full
            ' values, time included.
            If dtpTu_ngay.Value.Date < mclsMonTC.Tu_ngay.Date Or dtpDen_ngay.Value.Date > mclsMonTC.Den_ngay.Date Or dtpDen_ngay.Value < dtpTu_ngay.Value Then
                Thongbao("Bạn phải nhập ngày học trong phạm vi của đợt học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim obj As New ESSLopTinChi With {.ID_mon_tc = mID_mon_tc, .ID_lop_lt = mID_lop_lt, .STT_lop = CInt(txtSTT_lop.Text),
                .So_sv_min = CInt(txtSo_sv_min.Text), .So_sv_max = CInt(txtSo_sv_max.Text), .Tu_ngay = dtpTu_ngay.Value.Date, .Den_ngay = dtpDen_ngay.Value.Date,
                .Ca_hoc = If(cmbCa_hoc.SelectedValue Is Nothing, -1, CInt(cmbCa_hoc.SelectedValue)), .So_tiet_tuan = CInt(txtSo_tiet_tuan.Text)}
            If mEdit Then
                mclsMonTC.CapNhat_ESSLopTinChiEdit(obj, mID_lop_tc)
            Else
                mclsMonTC.ThemMoi_ESSLopTinChi(obj)
            End If
            ' Tag is set only after the business call returns. If the call throws, the message is
            ' shown and the dialog stays open.
            Me.Tag = "1"
            Thongbao("Cập nhật lớp tín chỉ thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Tag = "0"
        Me.Close()
    End Sub
End Class
