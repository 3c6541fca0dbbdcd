''' <summary>Subject entry: code, names and programme of a subject; Thoat stays True unless saved.</summary>
Public Class lorlaVia_HocPhan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Ghi sets this to False. Đóng and the window's close box both leave it True.
    ''' </summary>
    Public Thoat As Boolean = True
    ''' <summary>
    ''' setValueToUI replaces this with the object it is given. getValueFromUI then writes the
    ''' edited fields back onto that same object, so any fields not on the form keep their values.
    ''' </summary>
    Private mMonHoc As New ESS.Objects.ESSMonHoc
    Friend WithEvents txtKy_hieu As New TextBox With {.Location = New Point(120, 10), .Width = 150}
    Friend WithEvents txtTen_mon As New TextBox With {.Location = New Point(120, 40), .Width = 300}
    Friend WithEvents txtTen_tieng_anh As New TextBox With {.Location = New Point(120, 70), .Width = 300}
    Friend WithEvents cmbID_he As New ComboBox With {.Location = New Point(120, 100), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmdSave As New Button With {.Text = "Ghi", .Location = New Point(250, 140)}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(340, 140)}

    Public Sub New()
        Text = "Học phần"
        ClientSize = New Size(440, 180)
        Dim i As Integer = 0
        ' Each label sits 30 pixels below the one before, starting at 13. That puts it 3 pixels
        ' below its box (at 10, 40, 70 and 100), so label and box line up by position.
        For Each s As String In {"Ký hiệu", "Tên học phần", "Tên tiếng Anh", "Hệ đào tạo"}
            Controls.Add(New Label With {.Text = s, .Location = New Point(10, 13 + 30 * i), .AutoSize = True})
            i += 1
        Next
        Controls.AddRange({txtKy_hieu, txtTen_mon, txtTen_tieng_anh, cmbID_he, cmdSave, cmdClose})
        FillCombo(cmbID_he, New ESS.Bussines.DanhMuc_Bussines().DanhMuc_Load("STU_He", "ID_he", "Ten_he"))
    End Sub

    Public Sub setValueToUI(ByVal obj As ESS.Objects.ESSMonHoc)
        mMonHoc = obj
        txtKy_hieu.Text = obj.Ky_hieu
        txtTen_mon.Text = obj.Ten_mon
        txtTen_tieng_anh.Text = obj.Ten_tieng_anh
        cmbID_he.SelectedValue = obj.ID_he
    End Sub

    Public Function getValueFromUI() As ESS.Objects.ESSMonHoc
        mMonHoc.Ky_hieu = txtKy_hieu.Text.Trim
        mMonHoc.Ten_mon = txtTen_mon.Text.Trim
        mMonHoc.Ten_tieng_anh = txtTen_tieng_anh.Text.Trim
        ' With no system selected, ID_he becomes 0 rather than throwing on the conversion.
        mMonHoc.ID_he = If(cmbID_he.SelectedValue Is Nothing, 0, CInt(cmbID_he.SelectedValue))
        Return mMonHoc
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' The flag is set before Close so it is already False when the form's closing code runs.
        Thoat = False
        Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Thoat = True
        Close()
    End Sub
End Class
