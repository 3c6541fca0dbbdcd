Imports ESS.Objects

''' <summary>Thêm hoặc sửa một kế hoạch khác: hệ, ký hiệu, tên, phạm vi, khoảng ngày, hiển thị.</summary>
Public Class lorlaVia_KeHoachKhacAdd
    Inherits HopThoaiNhap

    ''' <summary>
    ''' These controls are plain fields, not WithEvents. BangNhap pairs them with the labels by
    ''' position, so the empty last label belongs to the check box, which carries its own text.
    ''' </summary>
    Friend cmbID_he As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 220}
    Friend txtKy_hieu As New TextBox With {.Width = 220}
    Friend txtTen_ky_hieu As New TextBox With {.Width = 220}
    Friend txtPham_vi As New TextBox With {.Width = 220}
    Friend dtpTu_ngay As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 220}
    Friend dtpDen_ngay As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 220}
    Friend chkHien_thi As New CheckBox With {.Text = "Hiển thị", .Checked = True}

    Public Sub New()
        BangNhap("KẾ HOẠCH KHÁC", New String() {"Hệ đào tạo", "Ký hiệu", "Tên ký hiệu", "Phạm vi", "Từ ngày", "Đến ngày", ""},
                 New Control() {cmbID_he, txtKy_hieu, txtTen_ky_hieu, txtPham_vi, dtpTu_ngay, dtpDen_ngay, chkHien_thi})
        ' The combo's value is ID_he, which is what getValueFromUI reads and setValueToUI selects.
        NapCombo(cmbID_he, "SELECT ID_he, Ten_he FROM STU_He ORDER BY ID_he")
    End Sub

    Public Function getValueFromUI() As ESSKeHoachKhac
        Dim obj As New ESSKeHoachKhac
        obj.ID_he = CInt(cmbID_he.SelectedValue)
        obj.Ky_hieu = txtKy_hieu.Text.Trim
        obj.Ten_ky_hieu = txtTen_ky_hieu.Text.Trim
        obj.Pham_vi = txtPham_vi.Text.Trim
        ' Only the date part is stored, so the time of day on the picker has no effect.
        obj.Tu_ngay = dtpTu_ngay.Value.Date
        obj.Den_ngay = dtpDen_ngay.Value.Date
        obj.Hien_thi = chkHien_thi.Checked
        Return obj
    End Function

    Public Sub setValueToUI(ByVal obj As ESSKeHoachKhac)
        cmbID_he.SelectedValue = obj.ID_he
        txtKy_hieu.Text = obj.Ky_hieu
        txtTen_ky_hieu.Text = obj.Ten_ky_hieu
        txtPham_vi.Text = obj.Pham_vi
        dtpTu_ngay.Value = obj.Tu_ngay
        dtpDen_ngay.Value = obj.Den_ngay
        chkHien_thi.Checked = obj.Hien_thi
    End Sub

    ''' <summary>
    ''' Checks stop at the first failure, so only one error mark is set per save attempt.
    ''' </summary>
    Protected Overrides Function ValidForm() As Boolean
        If Not KiemTraChon(cmbID_he) Then Return False
        If txtKy_hieu.Text.Trim = "" Then
            ErrorProvider1.SetError(txtKy_hieu, "Không được để trống!") : Return False
        End If
        ' The comparison uses dates only and is strict, so a plan that starts and ends on the same
        ' day passes. For example, 5 to 5 is accepted, while 6 to 5 is refused.
        If dtpTu_ngay.Value.Date > dtpDen_ngay.Value.Date Then
            ErrorProvider1.SetError(dtpDen_ngay, "Phải nhập ngày kết thúc lớn hơn ngày bắt đầu !") : Return False
        End If
        Return True
    End Function
End Class
