''' <summary>
''' Shows the other-plan records from the business object in a grid, filtered by the term and year
''' combo boxes, and lets the user add, edit or delete one. Add and edit reopen a modal dialog in a
''' loop until a save succeeds or the dialog reports Thoat, and both stamp the record with the combo
''' boxes' text before saving. After each successful change, Reload rebuilds the business object,
''' rebinds the grid and reapplies the filter through LocDanhSach. Edit and delete first call
''' CheckSelectedGridView, which stores the current row's ID in mID for them to use. Loader keeps
''' combo change events from filtering until Load has filled both combo boxes.
''' </summary>
Public Class lorlaVia_KeHoachKhacList

    Public Change As Boolean = False
    ''' <summary>
    ''' Stays False until both combo boxes are filled in Load, so the change events raised while
    ''' filling them do not run the filter.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Set only by CheckSelectedGridView, so it keeps the last selected row's ID between calls.
    ''' </summary>
    Private mID As Integer = 0
    Private objKhk_bll As New ESS.Bussines.KeHoachKhac_Bussines

    Private Sub lorlaVia__Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetUpDataGridView(dgvDanhSach)
            Dim data As DataTable
            data = objKhk_bll.DanhSachKeHoachKhac
            dgvDanhSach.DataSource = data.DefaultView
            FillComboNamhoc(cmbNam_hoc)
            FillComboHocky(cmbHoc_ky)
            Loader = True
            SetQuyenTruyCap(Nothing, cmdAdd, cmdEdit, cmdDelete)
            ' Rebinds the grid after the combo boxes are filled, so the first filter uses their
            ' values.
            Reload(0)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub lorlaVia_MonHocList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim objItem As New ESS.Objects.ESSKeHoachKhac
            Dim frmAdd As New lorlaVia_KeHoachKhacAdd
            ' The same dialog is reopened after a duplicate warning, so the user can correct the
            ' entry. The loop ends only on a successful save or when Thoat is True.
            Do While True
                frmAdd.ShowDialog()
                If frmAdd.Thoat = False Then
                    objItem = frmAdd.getValueFromUI
                    ' Term and year come from this list's combo boxes, not from the dialog.
                    objItem.Hoc_ky = cmbHoc_ky.Text
                    objItem.Nam_hoc = cmbNam_hoc.Text
                    ' A record counts as a duplicate by term, year, ID_he, Ky_hieu and the date
                    ' range together.
                    If objKhk_bll.CheckExisKeHoachKhac(objItem.Hoc_ky, objItem.Nam_hoc, objItem.ID_he, objItem.Ky_hieu, objItem.Tu_ngay, objItem.Den_ngay) = False Then
                        objKhk_bll.ThemMoi_ESSKeHoachKhac(objItem)
                        Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        Reload(0)
                        Exit Do
                    Else
                        Thongbao("Ký hiệu mã Học phần cho hệ này đã được tạo rồi !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Else
                    Exit Do
                End If
            Loop
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Try
            Dim objItem As New ESS.Objects.ESSKeHoachKhac
            Dim kyhieu As String = ""
            Dim frmEdit As New lorlaVia_KeHoachKhacAdd
            Dim kyhieu_Goc As String = ""
            ' On False, CheckSelectedGridView has already shown its own message, so the handler
            ' just leaves.
            If CheckSelectedGridView() = True Then
                objItem = objKhk_bll.GetKeHoachKhac(mID)
                kyhieu = objItem.Ky_hieu
            Else
                Exit Sub
            End If

            Do While True
                ' The current objItem is pushed back each pass, so after a rejection the dialog
                ' shows the values just entered.
                frmEdit.setValueToUI(objItem)
                frmEdit.ShowDialog()

                If frmEdit.Thoat = False Then
                    objItem = frmEdit.getValueFromUI
                    objItem.Hoc_ky = cmbHoc_ky.Text
                    objItem.Nam_hoc = cmbNam_hoc.Text
                    ' When Ky_hieu is unchanged, the record is saved without CheckExisKeHoachKhac.
                    ' The duplicate check runs only when the symbol was edited.
                    If objItem.Ky_hieu = kyhieu Then
                        objKhk_bll.CapNhat_ESSKeHoachKhac(objItem, mID)
                        Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        Reload(0)
                        Exit Do
                    Else
                        If objKhk_bll.CheckExisKeHoachKhac(objItem.Hoc_ky, objItem.Nam_hoc, objItem.ID_he, objItem.Ky_hieu, objItem.Tu_ngay, objItem.Den_ngay) = False Then
                            objKhk_bll.CapNhat_ESSKeHoachKhac(objItem, mID)
                            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                            Reload(0)
                            Exit Do
                        Else
                            Thongbao("Mã Học phần trong hệ đã tồn tại !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        End If
                    End If
                Else
                    Exit Do
                End If
            Loop
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
    End Sub

    Private Sub cmdXoa_ESSClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If CheckSelectedGridView() = False Then Exit Sub
            If Thongbao("Bạn có muốn xóa không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                ' Deletes the row whose ID CheckSelectedGridView stored just above.
                objKhk_bll.Xoa_ESSKeHoachKhac(mID)
                Thongbao("Đã cập nhật thành công !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Reload(0)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            LocDanhSach()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub Reload(Optional ByVal status As Integer = 0)
        ' A fresh business object is created on each reload before the list is fetched again.
        objKhk_bll = New ESS.Bussines.KeHoachKhac_Bussines
        dgvDanhSach.DataSource = objKhk_bll.DanhSachKeHoachKhac.DefaultView
        LocDanhSach()
    End Sub

    Private Sub LocDanhSach()
        Dim dv As DataView = dgvDanhSach.DataSource
        ' Starting with "1=1" lets each condition be appended with " AND". With both combo boxes
        ' empty, the filter stays "1=1" and every row shows.
        Dim strW As String = "1=1"
        If cmbHoc_ky.Text <> "" Then
            ' Term is compared to SelectedValue unquoted, while year uses the trimmed Text in
            ' quotes. For example, SelectedValue 1 and year text "X" give "1=1 AND hoc_ky =1  AND
            ' Nam_hoc= 'X' ".
            strW &= " AND hoc_ky =" & cmbHoc_ky.SelectedValue & " "

        End If
        If cmbNam_hoc.Text <> "" Then
            strW &= " AND Nam_hoc= '" & cmbNam_hoc.Text.Trim & "' "
        End If
        dv.RowFilter = strW
    End Sub

    Private Function CheckSelectedGridView() As Boolean
        ' CurrentRow is Nothing when the grid has no current row, for example when the filter
        ' leaves it empty.
        Dim r = Me.dgvDanhSach.CurrentRow
        If Not r Is Nothing Then
            ' mID is updated here as a side effect, and the cmdEdit and cmdDelete handlers rely on
            ' it.
            mID = r.Cells("ID").Value
            Return True
        End If
        Thongbao("Bạn chưa chọn bản ghi nào !", MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        Return False
    End Function

End Class
