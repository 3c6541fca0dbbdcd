Imports ESS.Objects

''' <summary>
''' Thiết lập thời gian đăng ký tín chỉ (hai đợt) cho một hệ, khoa, khoá trong một kỳ đăng ký.
''' Sửa (New(True)) khoá các trường khoá của quy định.
''' </summary>
Public Class lorlaVia_ThietLapThamSo_DangKyTinChi
    Inherits HopThoaiNhap

    Friend cmbID_he As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbID_khoa As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbKhoa_hoc As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbKy_dang_ky As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    ''' <summary>
    ''' ShowCheckBox lets a date be left empty: getValueFromUI reads an unchecked picker as
    ''' Date.MinValue. Round one starts checked and round two starts unchecked.
    ''' </summary>
    Friend dtpTu_ngay1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Width = 240}
    Friend dtpDen_ngay1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Width = 240}
    Friend dtpTu_ngay2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Checked = False, .Width = 240}
    Friend dtpDen_ngay2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Checked = False, .Width = 240}

    ''' <summary>
    ''' Sua=True disables the four key combos, so an edit can change only the dates; setValueToUI
    ''' can still set those combos, because Enabled does not block code.
    ''' </summary>
    Public Sub New(ByVal Sua As Boolean)
        BangNhap("QUY ĐỊNH SINH VIÊN ĐĂNG KÝ", New String() {"Hệ đào tạo", "Khoa", "Khoá học", "Kỳ đăng ký", "Đợt 1 từ ngày", "Đợt 1 đến ngày", "Đợt 2 từ ngày", "Đợt 2 đến ngày"},
                 New Control() {cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbKy_dang_ky, dtpTu_ngay1, dtpDen_ngay1, dtpTu_ngay2, dtpDen_ngay2})
        NapCombo(cmbID_he, "SELECT ID_he, Ten_he FROM STU_He ORDER BY ID_he")
        NapCombo(cmbID_khoa, "SELECT ID_khoa, Ten_khoa FROM STU_Khoa ORDER BY Ten_khoa")
        ' Rows with a null Khoa_hoc are excluded, so every item has a value that CInt in
        ' getValueFromUI can convert.
        NapCombo(cmbKhoa_hoc, "SELECT DISTINCT Khoa_hoc, CAST(Khoa_hoc AS CHAR) AS Ten FROM STU_Lop WHERE Khoa_hoc IS NOT NULL ORDER BY Khoa_hoc")
        ' Terms are listed oldest first by year, then term, then round.
        NapCombo(cmbKy_dang_ky, "SELECT Ky_dang_ky, CONCAT('Đợt ', Dot, ' (Học kỳ ', Hoc_ky, ' năm học ', Nam_hoc, ')') FROM PLAN_HocKyDangKy_TC ORDER BY Nam_hoc, Hoc_ky, Dot")
        cmbID_he.Enabled = Not Sua : cmbID_khoa.Enabled = Not Sua : cmbKhoa_hoc.Enabled = Not Sua : cmbKy_dang_ky.Enabled = Not Sua
    End Sub

    Public Function getValueFromUI() As ESSQuyDinhSoTinChi
        Dim obj As New ESSQuyDinhSoTinChi
        obj.ID_he = CInt(cmbID_he.SelectedValue)
        obj.ID_khoa = CInt(cmbID_khoa.SelectedValue)
        obj.Khoa_hoc = CInt(cmbKhoa_hoc.SelectedValue)
        obj.Ky_dang_ky = CInt(cmbKy_dang_ky.SelectedValue)
        ' The date part only is stored; an unchecked picker yields Date.MinValue as "no date"
        ' rather than its displayed value.
        obj.Tu_ngay1 = IIf(dtpTu_ngay1.Checked, dtpTu_ngay1.Value.Date, Date.MinValue)
        obj.Den_ngay1 = IIf(dtpDen_ngay1.Checked, dtpDen_ngay1.Value.Date, Date.MinValue)
        obj.Tu_ngay2 = IIf(dtpTu_ngay2.Checked, dtpTu_ngay2.Value.Date, Date.MinValue)
        obj.Den_ngay2 = IIf(dtpDen_ngay2.Checked, dtpDen_ngay2.Value.Date, Date.MinValue)
        Return obj
    End Function

    Public Sub setValueToUI(ByVal obj As ESSQuyDinhSoTinChi)
        cmbID_he.SelectedValue = obj.ID_he
        cmbID_khoa.SelectedValue = obj.ID_khoa
        cmbKhoa_hoc.SelectedValue = obj.Khoa_hoc
        cmbKy_dang_ky.SelectedValue = obj.Ky_dang_ky
        GanNgay(dtpTu_ngay1, obj.Tu_ngay1) : GanNgay(dtpDen_ngay1, obj.Den_ngay1)
        GanNgay(dtpTu_ngay2, obj.Tu_ngay2) : GanNgay(dtpDen_ngay2, obj.Den_ngay2)
    End Sub

    Protected Overrides Function ValidForm() As Boolean
        ' All four combos must be chosen before any date is checked; a False from KiemTraChon ends
        ' validation there.
        If Not KiemTraChon(cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbKy_dang_ky) Then Return False
        ' Round one needs both of its dates checked; round two may stay unchecked.
        If Not dtpTu_ngay1.Checked Or Not dtpDen_ngay1.Checked Then
            ErrorProvider1.SetError(dtpDen_ngay1, "Phải nhập ngày đăng ký đợt 1 !") : Return False
        End If
        ' Equal start and end dates pass, but an end before the start fails: from 10/3 to 5/3 is
        ' rejected, 5/3 to 5/3 is accepted. Round two is compared only when both its dates are
        ' checked, and an error for either round is shown on dtpDen_ngay1.
        If dtpTu_ngay1.Value.Date > dtpDen_ngay1.Value.Date Or (dtpTu_ngay2.Checked And dtpDen_ngay2.Checked And dtpTu_ngay2.Value.Date > dtpDen_ngay2.Value.Date) Then
            ErrorProvider1.SetError(dtpDen_ngay1, "Phải nhập ngày kết thúc lớn hơn ngày bắt đầu đăng ký !") : Return False
        End If
        Return True
    End Function
End Class
