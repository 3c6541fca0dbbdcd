' A dialog that creates, updates or deletes a registration-term record made of a round (Dot), a
' term, a school year, start and end dates and a sub-term flag. A caller passes existing values
' through the overloaded ShowDialog, and Load copies them into the controls. The add button
' validates with CheckData, builds an ESSHocKyDangKy object and asks the business class whether it
' already exists. If it exists, the record is updated after the user confirms; if not, it is
' inserted. Delete follows a similar path keyed on the round, term and year, and AddNew tells the
' caller afterwards whether an insert or delete happened.
Imports DevExpress.XtraEditors.Controls
Public Class lorlaVia_TaoHocKyDangKy
    Dim mcls As ESS.Bussines.HocKyDangKy_Bussines
    ''' <summary>
    ''' These fields hold the values given to ShowDialog until the Load handler copies them into the
    ''' controls.
    ''' </summary>
    Dim mHoc_ky As Integer = 0
    Dim mDot As Integer = 0
    Dim mNam_hoc As String
    Dim mTu_ngay As Date
    Dim mDen_ngay As Date
    ''' <summary>
    ''' This is set to True only after an insert or a delete; an update leaves it at its current
    ''' value.
    ''' </summary>
    Dim mAddNew As Boolean = False
    Dim mKy_dang_ky As Integer = 0
    Public Property AddNew() As Boolean
        Get
            Return mAddNew
        End Get
        Set(ByVal Value As Boolean)
            mAddNew = Value
        End Set
    End Property

    ''' <summary>
    ''' The fields must be stored before the base ShowDialog runs, because Load fires inside that
    ''' call and reads them; the caller reads AddNew once the dialog closes.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Dot As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal Ky_dang_ky As Integer)
        mDot = Dot
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mTu_ngay = Tu_ngay
        mDen_ngay = Den_ngay
        mKy_dang_ky = Ky_dang_ky
        MyBase.ShowDialog()
    End Sub
    Private Sub lorlaVia_HocKyDangKyAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillComboHocky(cmbHoc_ky)
        Call FillComboNamhoc(cmbNam_hoc)

        ' Preloading happens only when the round is above zero and the year is not blank;
        ' otherwise the controls keep their defaults.
        If mDot > 0 And mNam_hoc.Trim <> "" Then
            cmbDot.Text = mDot
            ' The term number is 1-based, so Hoc_ky 2 selects combo index 1.
            cmbHoc_ky.SelectedIndex = mHoc_ky - 1
            cmbNam_hoc.Text = mNam_hoc
            dtpTu_ngay.Value = mTu_ngay
            dtpDen_ngay.Value = mDen_ngay
            ' The integer is converted to Boolean, so any nonzero value checks the box.
            chk_kyphu.Checked = mKy_dang_ky
        End If

        ' This runs after the preload, and only cmdAdd is passed to SetQuyenTruyCap.
        Call SetQuyenTruyCap(cmdAdd, Nothing, Nothing, Nothing)

    End Sub
    Private Sub lorlaVia_HocKyDangKyAdd_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The gradient runs at 90 degrees from gBgColor1 to gBgColor2 over the whole form, and a
        ' new brush is made and disposed on each paint.
        Dim br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        br.Dispose()
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' Nothing is saved when validation fails; CheckData has already marked the fields.
            If CheckData() Then
                mcls = New ESS.Bussines.HocKyDangKy_Bussines

                Dim odt As New ESS.Objects.ESSHocKyDangKy
                ' Combo text is assigned directly, so a value that cannot convert to the
                ' property's type throws and ends up in the Catch below.
                odt.Dot = cmbDot.Text
                odt.Hoc_ky = cmbHoc_ky.Text
                odt.Nam_hoc = cmbNam_hoc.Text
                odt.Tu_ngay = dtpTu_ngay.Value
                odt.Den_ngay = dtpDen_ngay.Value
                odt.Ky_phu = chk_kyphu.Checked

                ' If the record already exists, it is updated only after the user answers Yes; No
                ' exits silently and leaves the dialog open.
                If mcls.KiemTra_HocKyDangKy(odt) Then

                    If Thongbao("Thời gian học kỳ này đã tồn tại bạn có muốn cập nhật thời gian học cho học kỳ này không ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                        mcls.CapNhat_ESSHocKyDangKy(odt)
                    Else
                        Exit Sub
                    End If

                Else
                    mcls.ThemMoi_ESSHocKyDangKy(odt)
                    AddNew = True
                End If
                Thongbao("Cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Me.Close()

            End If
        Catch ex As Exception
            ' Any exception from conversion or the business layer is shown as a message, and the
            ' dialog stays open.
            Call Thongbao(ex.Message(), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Function CheckData() As Boolean
        ' ctr keeps the first failing control in check order so focus goes there, while every
        ' check still runs and marks each bad field.
        Dim ctr As Control = Nothing
        ' The old provider is disposed so icons from an earlier attempt are cleared before
        ' checking again.
        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()

        If cmbHoc_ky.Text.Trim = "" Then
            SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn hãy chọn học kỳ !", ErrorIconAlignment.MiddleLeft)
            If ctr Is Nothing Then ctr = cmbHoc_ky
        End If


        If cmbNam_hoc.Text.Trim = "" Then
            SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn hãy chọn năm học !", ErrorIconAlignment.MiddleLeft)
            If ctr Is Nothing Then ctr = cmbNam_hoc
        End If

        If cmbDot.Text.Trim = "" Then
            SetErrPro(cmbDot, ErrorProvider1, "Bạn hãy chọn đợt đăng ký !", ErrorIconAlignment.MiddleLeft)
            If ctr Is Nothing Then ctr = cmbDot
        End If

        If dtpTu_ngay.Checked = False Then
            Call SetErrPro(dtpTu_ngay, ErrorProvider1, "Bạn hãy chọn ngày bắt đầu !", ErrorIconAlignment.MiddleLeft)
            If ctr Is Nothing Then ctr = dtpTu_ngay
        End If

        If dtpDen_ngay.Checked = False Then
            Call SetErrPro(dtpDen_ngay, ErrorProvider1, "Bạn hãy chọn ngày kết thúc !", ErrorIconAlignment.MiddleLeft)
            If ctr Is Nothing Then ctr = dtpDen_ngay
        End If

        If dtpDen_ngay.Checked = True And dtpTu_ngay.Checked = True Then


            Dim tuNgay As Date = dtpTu_ngay.Value
            Dim denNgay As Date = dtpDen_ngay.Value

            ' A negative result means the end date is before the start date; the same day for both
            ' passes.
            Dim ret As Integer = Date.Compare(denNgay, tuNgay)

            If ret < 0 Then
                Call SetErrPro(dtpTu_ngay, ErrorProvider1, "Bạn hãy chọn ngày bắt đầu trước ngày kết thúc !", ErrorIconAlignment.MiddleLeft)
                If ctr Is Nothing Then ctr = dtpTu_ngay

                Call SetErrPro(dtpDen_ngay, ErrorProvider1, "Bạn hãy chọn ngày kết thúc phải sau ngày bắt đầu !", ErrorIconAlignment.MiddleLeft)
                If ctr Is Nothing Then ctr = dtpDen_ngay
            End If
        End If




        If ctr Is Nothing Then
            Return True
        Else
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            ctr.Focus()
            Return False
        End If
    End Function



    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the round is required here; the term and year may be blank when the object is built.
    ''' </summary>
    Private Sub cmdXoa_ESSClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            mcls = New ESS.Bussines.HocKyDangKy_Bussines
            If cmbDot.Text.Trim = "" Then
                Thongbao("Chọn đợt đăng kỹ cần xoá !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim odt As New ESS.Objects.ESSHocKyDangKy
                odt.Dot = cmbDot.Text
                odt.Hoc_ky = cmbHoc_ky.Text
                odt.Nam_hoc = cmbNam_hoc.Text


                ' Both branches delete the record; the existence check only decides whether the
                ' user is asked first.
                If mcls.KiemTra_HocKyDangKy_TonTai(odt) Then

                    If Thongbao("Dữ liệu đợt này đã tạo, bạn có muốn xoá thông tin đợt đăng ký này không ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                        mcls.Xoa_ESSHocKyDangKy_DaTonTai(odt)
                    Else
                        Exit Sub
                    End If

                Else
                    mcls.Xoa_ESSHocKyDangKy_DaTonTai(odt)
                End If
                Thongbao("Xoá thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ' AddNew is also set after a delete, so the caller sees a change either way.
                AddNew = True
                Me.Close()
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message(), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
