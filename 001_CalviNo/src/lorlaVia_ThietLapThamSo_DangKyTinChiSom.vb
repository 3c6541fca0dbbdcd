Imports ESS.Objects

''' <summary>Thiết lập thời gian đăng ký tín chỉ sớm cho một hệ, khoa, khoá trong một học kỳ, năm học.</summary>
Public Class lorlaVia_ThietLapThamSo_DangKyTinChiSom
    Inherits HopThoaiNhap

    ''' <summary>
    ''' The five combos use DropDownList, so only listed items can be chosen; getValueFromUI reads
    ''' SelectedValue from four of them as integer IDs and reads the year combo by its Text.
    ''' </summary>
    Friend cmbID_he As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbID_khoa As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbKhoa_hoc As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbHoc_ky As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend cmbNam_hoc As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 240}
    Friend dtpTu_ngay1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 240}
    Friend dtpDen_ngay1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 240}

    Public Sub New()
        ' The label array and the control array are both seven long and in the same order, so a
        ' field added to one must be added to the other at the same position.
        BangNhap("THIẾT LẬP ĐĂNG KÝ TÍN CHỈ SỚM", New String() {"Hệ đào tạo", "Khoa", "Khoá học", "Học kỳ", "Năm học", "Từ ngày", "Đến ngày"},
                 New Control() {cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbHoc_ky, cmbNam_hoc, dtpTu_ngay1, dtpDen_ngay1})
        ' Each query returns the ID column first and the display text second.
        NapCombo(cmbID_he, "SELECT ID_he, Ten_he FROM STU_He ORDER BY ID_he")
        NapCombo(cmbID_khoa, "SELECT ID_khoa, Ten_khoa FROM STU_Khoa ORDER BY Ten_khoa")
        ' Course years come from STU_Lop with DISTINCT, so each year appears once; NULL years are
        ' left out, and the CAST gives a text column to display.
        NapCombo(cmbKhoa_hoc, "SELECT DISTINCT Khoa_hoc, CAST(Khoa_hoc AS CHAR) AS Ten FROM STU_Lop WHERE Khoa_hoc IS NOT NULL ORDER BY Khoa_hoc")
        FillComboHocky(cmbHoc_ky)
        FillComboNamhoc(cmbNam_hoc)
    End Sub

    Public Function getValueFromUI() As ESSQuyDinhSoTinChiSom
        Dim obj As New ESSQuyDinhSoTinChiSom
        ' With nothing selected, SelectedValue is Nothing and CInt(Nothing) gives 0.
        obj.ID_he = CInt(cmbID_he.SelectedValue)
        obj.ID_khoa = CInt(cmbID_khoa.SelectedValue)
        obj.Khoa_hoc = CInt(cmbKhoa_hoc.SelectedValue)
        obj.Hoc_ky = CInt(cmbHoc_ky.SelectedValue)
        ' The school year is stored as the combo's display text, and setValueToUI restores it the
        ' same way.
        obj.Nam_hoc = cmbNam_hoc.Text
        ' .Date drops the time part, so ValidForm compares whole days.
        obj.Tu_ngay = dtpTu_ngay1.Value.Date
        obj.Den_ngay = dtpDen_ngay1.Value.Date
        Return obj
    End Function

    ''' <summary>Khi sửa, các trường khoá của quy định không đổi được; chỉ sửa ngày.</summary>
    Public Sub setValueToUI(ByVal obj As ESSQuyDinhSoTinChiSom)
        cmbID_he.SelectedValue = obj.ID_he
        cmbID_khoa.SelectedValue = obj.ID_khoa
        cmbKhoa_hoc.SelectedValue = obj.Khoa_hoc
        cmbHoc_ky.SelectedValue = obj.Hoc_ky
        cmbNam_hoc.Text = obj.Nam_hoc
        GanNgay(dtpTu_ngay1, obj.Tu_ngay)
        GanNgay(dtpDen_ngay1, obj.Den_ngay)
        ' Once called, the five key combos stay disabled for the rest of this instance's life,
        ' because nothing in this class enables them again.
        For Each c As ComboBox In New ComboBox() {cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbHoc_ky, cmbNam_hoc}
            c.Enabled = False
        Next
    End Sub

    Protected Overrides Function ValidForm() As Boolean
        If Not KiemTraChon(cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbHoc_ky, cmbNam_hoc) Then Return False
        ' Equal dates pass, so a one-day window is accepted; only a start after the end is
        ' rejected.
        If dtpTu_ngay1.Value.Date > dtpDen_ngay1.Value.Date Then
            ' The error is shown on the end-date picker.
            ErrorProvider1.SetError(dtpDen_ngay1, "Phải nhập ngày kết thúc lớn hơn ngày bắt đầu đăng ký !") : Return False
        End If
        Return True
    End Function
End Class
