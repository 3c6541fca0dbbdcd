' Handlers behind a score-editing form: saving edited grid rows, deleting the focused row's
' scores, adding a score typed into the text boxes, loading the subject list and checking the
' inputs. Every write goes through clsDiem against a score record identified by ID_diem, which
' owns one component score (ID_thanh_phan 1, weighted by Ty_le percent) and one exam score. The
' course average is the weighted mix of the two, rounded to one decimal and turned into a letter
' grade by QuyDoiDiemChu. Adding finds or creates the ID_diem record before writing its child
' rows, and each successful save, add or delete ends with Load_BangDiem to refresh grvDiem.
Imports ESS.Bussines
Imports System.Windows.Forms
Imports ESS.Objects
Partial Public Class frmEDU_ChuyenDiemChuyenNganh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every edited grid row back to the database, deciding separately for its component row
    ''' and its exam row whether to insert or update, then reloads the grid once.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The grid needs at least one row and a focused row; otherwise the user is asked to edit a
        ' score first.
        If grvDiem.RowCount > 0 And (grvDiem.GetFocusedDataRow Is Nothing) = False Then
            Dim myView As DataView = grvDiem.DataSource
            Dim insert As Boolean = False
            For i As Integer = 0 To myView.Count - 1
                ' Only rows in the Modified state are written, so unchanged rows cost no database
                ' calls.
                If myView.Item(i).Row.RowState = DataRowState.Modified Then
                    Dim ID_diem As Integer = 0
                    Dim Diem_X As Double = 0
                    Dim Diem_Y As Double = 0
                    Dim Diem_TBC As Double = 0
                    Dim Ty_le As Integer = 0
                    Dim Ty_le_nhom As Integer = 0
                    Dim Nhom As Integer = 0
                    Dim Lan_thi As Integer = 1
                    Dim Hoc_ky_thi As Integer = 0
                    Dim Nam_hoc_thi As String = ""
                    Dim Ky_phu As Boolean = False
                    Dim myDiem As New ESSDiem
                    Dim clsDiemTP As New ESSDiemThanhPhan
                    Dim clsDiemThi As New ESSDiemThi
                    ' A row is skipped entirely, component score included, unless it already has
                    ' an ID_diem and its exam score is a number.
                    If myView.Item(i)("ID_diem").ToString <> "" Then 'cap nhat
                        If myView.Item(i)("Diem_thi").ToString.Trim <> "" AndAlso IsNumeric(myView.Item(i)("Diem_thi").ToString.Trim) Then
                            ID_diem = CInt(myView.Item(i)("ID_diem"))
                            ' Blank cells keep the defaults above: Lan_thi 1, Hoc_ky_thi 0,
                            ' Nam_hoc_thi empty, Ky_phu False.
                            If myView.Item(i)("Ky_phu").ToString <> "" Then Ky_phu = CBool(myView.Item(i)("Ky_phu"))
                            If myView.Item(i)("Lan_thi").ToString <> "" Then Lan_thi = CInt(myView.Item(i)("Lan_thi"))
                            If myView.Item(i)("Hoc_ky_thi").ToString <> "" Then Hoc_ky_thi = CInt(myView.Item(i)("Hoc_ky_thi"))
                            If myView.Item(i)("Nam_hoc_thi").ToString <> "" Then Nam_hoc_thi = myView.Item(i)("Nam_hoc_thi")
                            'insert diem thanh phan
                            If myView.Item(i)("Ty_le").ToString <> "" AndAlso myView.Item(i)("Diem").ToString <> "" And IsNumeric(myView.Item(i)("Diem").ToString.Trim) Then
                                ' Runs only when Ty_le is filled and Diem is numeric; otherwise
                                ' Ty_le stays 0 and Diem_X stays 0, and the exam score alone
                                ' becomes the average below.
                                Ty_le = myView.Item(i)("Ty_le")
                                Ty_le_nhom = CInt(myView.Item(i)("Ty_le_nhom"))
                                Nhom = CInt(myView.Item(i)("Nhom"))
                                Diem_X = CDbl(myView.Item(i)("Diem"))
                                ' The component is always stored as ID_thanh_phan 1, matching the
                                ' 1 passed to the existence check below.
                                clsDiemTP.ID_thanh_phan = 1
                                clsDiemTP.Ty_le = Ty_le
                                clsDiemTP.Hoc_ky_TP = Hoc_ky_thi
                                clsDiemTP.Nam_hoc_TP = Nam_hoc_thi
                                clsDiemTP.Diem = Diem_X
                                ' The hash is built from the text "ID_diem-1-Diem", so it changes
                                ' whenever the record or the component score changes.
                                clsDiemTP.Hash_code = (ID_diem.ToString & "-" & clsDiemTP.ID_thanh_phan.ToString & "-" & clsDiemTP.Diem.ToString).ToString.GetHashCode
                                clsDiemTP.Locked = 0
                                clsDiemTP.Ky_dang_ky = 0
                                ' CInt(Ky_phu) is -1 for True and 0 for False; a positive result
                                ' from the check means the row exists and is updated, otherwise a
                                ' new one is inserted.
                                If clsDiem.CheckExist_svDiemThanhPhan_ImportDulieu(ID_diem, 1, Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu)) > 0 Then
                                    clsDiem.CapNhat_ESSDiemThanhPhan(clsDiemTP, ID_diem, 1)
                                Else
                                    clsDiem.ThemMoi_ESSDiemThanhPhan(ID_diem, clsDiemTP)
                                End If
                            End If
                            'insert diem thi
                            Diem_Y = myView.Item(i)("Diem_thi")
                            ' The exam row takes its semester, school year and attempt number from
                            ' the same grid row as the component.
                            clsDiemThi.Hoc_ky_thi = Hoc_ky_thi
                            clsDiemThi.Nam_hoc_thi = Nam_hoc_thi
                            clsDiemThi.Lan_thi = Lan_thi
                            If Ty_le > 0 Then
                                If myView.Item(i)("Diem_thi").ToString.Trim = "" Then
                                    clsDiemThi.Diem_thi = -1
                                Else
                                    Diem_Y = CDbl(myView.Item(i)("Diem_thi").ToString.Trim)
                                    clsDiemThi.Diem_thi = Diem_Y
                                End If
                                ' Weighted average with Ty_le as the component's percentage.
                                ' Example: X 7, Ty_le 30, Y 8 gives (210 + 560) / 100 = 7.7. The
                                ' 0.00001 lifts exact halves past Math.Round's default
                                ' round-to-even: X 6.5, Ty_le 50, Y 6 gives 6.25, which would
                                ' round to 6.2 but becomes 6.3.
                                Diem_TBC = Math.Round(((Diem_X * Ty_le) + (Diem_Y * (100 - Ty_le))) / 100 + 1 / 100000, 1)
                                clsDiemThi.Ghi_chu = ""
                            Else
                                ' With no component weight the average is the exam score itself; a
                                ' "K" entry is stored as 0 with "K" in Ghi_chu.
                                If myView.Item(i)("Diem_thi").ToString.Trim.ToUpper = "K" Then
                                    Diem_TBC = 0
                                    clsDiemThi.Diem_thi = 0
                                    clsDiemThi.Ghi_chu = "K"
                                Else
                                    'neu nguoc lai
                                    Diem_TBC = IIf(myView.Item(i)("Diem_thi").ToString.Trim <> "" AndAlso IsNumeric(myView.Item(i)("Diem_thi").ToString.Trim), myView.Item(i)("Diem_thi").ToString.Trim, myView.Item(i)("Diem_thi").ToString.Trim)
                                    clsDiemThi.Diem_thi = Diem_TBC
                                    clsDiemThi.Ghi_chu = ""
                                End If
                            End If
                            ' The letter grade is derived from the rounded average, not from the
                            ' raw exam score.
                            clsDiemThi.TBCMH = Diem_TBC
                            clsDiemThi.Diem_chu = clsDiem.QuyDoiDiemChu(Diem_TBC)
                            clsDiemThi.Ky_dang_ky = 0

                            ' The exam hash covers only ID_diem and Diem_thi.
                            clsDiemThi.Hash_code = (ID_diem.ToString & "-" & clsDiemThi.Diem_thi.ToString).ToString.GetHashCode
                            ' The existence check passes attempt 1, while the update passes the
                            ' row's Lan_thi.
                            If clsDiem.CheckExist_svDiemThi_ImportDulieu(ID_diem, 1, Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu)) > 0 Then
                                clsDiem.CapNhat_ESSDiemThi(clsDiemThi, ID_diem, Lan_thi)
                            Else
                                clsDiem.ThemMoi_ESSDiemThi(ID_diem, clsDiemThi)
                            End If
                            ' Marks that at least one row was written, so the reload and message
                            ' happen once after the loop.
                            insert = True
                        End If
                    End If
                End If
            Next
            ' If no modified row qualified, the handler ends without any message.
            If insert = True Then
                Load_BangDiem()
                mdlMsg.Thongbao("Bạn đã cập nhật dữ liệu điểm cho sinh viên thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            mdlMsg.Thongbao("Bạn hãy sửa điểm của sinh viên trươc khi cập nhật.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, removes the focused row's component and exam scores, leaving the ID_diem
    ''' record itself in place.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If grvDiem.RowCount > 0 And (grvDiem.GetFocusedDataRow Is Nothing) = False Then
            ' Rows without an ID_diem, or with an ID_diem of 0 or less, have nothing stored to
            ' delete.
            If grvDiem.GetFocusedDataRow()("ID_diem").ToString <> "" AndAlso grvDiem.GetFocusedDataRow()("ID_diem") > 0 Then

                If mdlMsg.Thongbao("Bạn chắc chắn muốn xoa điểm đã chọn của sinh viên này không? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    Dim ID_diem_tp As Integer = 0
                    Dim ID_thanh_phan As Integer = 0
                    Dim ID_diem_thi As Integer = 0
                    Dim ID_diem As Integer = 0
                    Dim Hoc_ky_thi As Integer = 0
                    Dim Nam_hoc_thi As String = ""
                    Dim Ky_phu As Boolean = False
                    Dim Lan_thi As Integer = 1
                    ID_diem = CInt(grvDiem.GetFocusedDataRow()("ID_diem"))
                    If grvDiem.GetFocusedDataRow()("ID_diem_tp").ToString <> "" Then ID_diem_tp = CInt(grvDiem.GetFocusedDataRow()("ID_diem_tp"))
                    If grvDiem.GetFocusedDataRow()("ID_thanh_phan").ToString <> "" Then ID_thanh_phan = CInt(grvDiem.GetFocusedDataRow()("ID_thanh_phan"))
                    If grvDiem.GetFocusedDataRow()("ID_diem_thi").ToString <> "" Then ID_diem_thi = CInt(grvDiem.GetFocusedDataRow()("ID_diem_thi"))
                    ' Hoc_ky_thi must hold a number here, since it is converted with no blank
                    ' check.
                    Hoc_ky_thi = CInt(grvDiem.GetFocusedDataRow()("Hoc_ky_thi").ToString)
                    Nam_hoc_thi = grvDiem.GetFocusedDataRow()("Nam_hoc_thi").ToString
                    Ky_phu = IIf(grvDiem.GetFocusedDataRow()("Ky_phu").ToString <> "", grvDiem.GetFocusedDataRow()("Ky_phu"), False)
                    ' A blank Lan_thi becomes 0 here, not the initial 1, and that value selects
                    ' which exam attempt is deleted.
                    Lan_thi = IIf(grvDiem.GetFocusedDataRow()("Lan_thi").ToString <> "", grvDiem.GetFocusedDataRow()("Lan_thi"), 0)
                    'xoa thanh phan
                    If ID_thanh_phan > 0 AndAlso ID_diem_tp >= 0 Then
                        ' The component is deleted only when the row names a component; ID_diem_tp
                        ' starts at 0, so it blocks only a negative value.
                        clsDiem.Xoa_ESSDiemThanhPhan(ID_diem, ID_thanh_phan, Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu))
                    End If
                    ' The exam row is deleted only when the grid row carries its ID.
                    If ID_diem_thi > 0 Then
                        'xoa thi
                        clsDiem.Xoa_ESSDiemThi(ID_diem, Hoc_ky_thi, Nam_hoc_thi, Lan_thi, CInt(Ky_phu))
                    End If

                    ' The grid is reloaded so the removed scores disappear from view.
                    Load_BangDiem()
                    mdlMsg.Thongbao("Bạn đã xóa điểm của sinh viên thành công.", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                mdlMsg.Thongbao("Bạn hãy chọn điểm của sinh viên cần xóa.", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            mdlMsg.Thongbao("Bạn hãy Chọn điểm của sinh viên cần xóa.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
    ''' <summary>
    ''' Loads the subject list into cmbID_mon and refills the combo only when the list differs from
    ''' the one already bound; any error is shown as a message.
    ''' </summary>
    Private Sub Add_MonHoc()
        Try
            Dim Temp As DataTable
            Dim ID_kh, ID_mon As Integer
            ID_kh = cmbHoc_ky_thi.SelectedValue
            Dim Nam_hoc As String = cmbNam_hoc_thi.Text
            ID_mon = 0
            If ID_mon > 0 Then

                Temp = clsCTDT.DanhSachMonHoc(ID_mon)
                ' Refilling only on a change keeps the existing binding when nothing differs.
                If CompareData(Temp, cmbID_mon.DataSource) = False Then
                    mdlCommon.FillCombo(cmbID_mon, Temp)
                End If
            Else
                ' With ID_mon at 0 this branch runs and loads the full subject list.
                Temp = clsCTDT.DanhSachMonHoc()
                If CompareData(Temp, cmbID_mon.DataSource) = False Then
                    mdlCommon.FillCombo(cmbID_mon, Temp)
                End If
            End If
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when both tables exist, have the same row count and list the same ID_mon
    ''' in the same order.
    ''' </summary>
    Private Function CompareData(ByVal dt As DataTable, ByVal dt1 As DataTable) As Boolean
        If dt Is Nothing Or dt1 Is Nothing Then Return False
        If dt.Rows.Count <> dt1.Rows.Count Then Return False
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Comparison is by position, so IDs 3,5 against 5,3 count as different and trigger a
            ' refill.
            If dt.Rows(i)("ID_mon") <> dt1.Rows(i)("ID_mon") Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds or updates one subject's scores for the current student (ID_sv) and program (ID_dt)
    ''' from the form inputs, asking before it overwrites an existing component or exam score.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If ID_dt > 0 And ID_sv > 0 Then
            If CheckValidate() Then
                Dim ID_mon As Integer = 0
                Dim Diem_ghi_nhan As Double = 0
                Dim Diem_thi As Double = 0
                Dim Diem_tbc_mon As Double = 0
                Dim Ty_le As Integer = 0
                Dim Lan_thi As Integer = 1
                Dim Hoc_ky_thi As Integer = 0
                Dim Nam_hoc_thi As String = ""
                Dim Ky_phu As Boolean = False
                ID_mon = cmbID_mon.SelectedValue
                ' The semester combo's text is converted to an integer, so it must hold a number.
                Hoc_ky_thi = cmbHoc_ky_thi.Text
                Nam_hoc_thi = cmbNam_hoc_thi.Text
                Dim myDiem As New ESSDiem
                Dim myDiemTP As New ESSDiemThanhPhan
                Dim myDiemThi As New ESSDiemThi
                Dim ID_diem As Integer = 0
                ' CheckValidate has already ensured txtY holds a number.
                Diem_thi = CDbl(txtY.Text.Trim)
                Lan_thi = CInt(cmbLan_thi.Text)
                Ky_phu = optKy_phu.Checked
                myDiem.Hoc_ky = Hoc_ky_thi
                myDiem.Nam_hoc = Nam_hoc_thi
                myDiem.ID_mon = ID_mon
                myDiem.ID_dt = ID_dt
                myDiem.ID_dv = gobjUser.ID_dv
                myDiem.ID_sv = ID_sv
                'check teep xem da ton tai diem chua
                ID_diem = clsDiem.CheckExist_svDiem(gobjUser.ID_dv, ID_sv, ID_mon, ID_dt)
                If ID_diem > 0 Then
                    'nếu điểm đã tồn tại thì không thêm mới mà chỉ update
                Else
                    ID_diem = clsDiem.ThemMoi_ESSDiem(myDiem)
                End If
                'insert hoặc update điểm thành phần
                If txtY.Text.Trim <> "" And IsNumeric(txtY.Text.Trim) Then
                    ' Ty_le is read only if numeric, and X only inside that check, so an X without
                    ' a Ty_le is ignored.
                    If txtTy_le.Text <> "" AndAlso IsNumeric(txtTy_le.Text.Trim) Then
                        Ty_le = CInt(txtTy_le.Text.Trim)
                        If txtX.Text.Trim <> "" AndAlso IsNumeric(txtX.Text.Trim) Then
                            Diem_ghi_nhan = CDbl(txtX.Text.Trim)
                        End If
                    End If

                    ' Diem_ghi_nhan defaults to 0, so a Ty_le given without X stores a component
                    ' score of 0.
                    If Ty_le > 0 And Diem_ghi_nhan >= 0 Then
                        myDiemTP.ID_thanh_phan = 1
                        myDiemTP.Ty_le = Ty_le
                        myDiemTP.Hoc_ky_TP = Hoc_ky_thi
                        myDiemTP.Nam_hoc_TP = Nam_hoc_thi
                        myDiemTP.Diem = Diem_ghi_nhan
                        myDiemTP.Hash_code = (ID_diem.ToString & "-" & myDiemTP.ID_thanh_phan.ToString & "-" & myDiemTP.Diem.ToString).ToString.GetHashCode
                        myDiemTP.Locked = 0
                        myDiemTP.Ky_dang_ky = 0
                        ' If the user declines the overwrite, the component is left unchanged and
                        ' the exam step still runs.
                        If clsDiem.CheckExist_svDiemThanhPhan_ImportDulieu(ID_diem, 1, Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu)) > 0 Then
                            If mdlMsg.Thongbao("Điểm X của sinh viên theo môn học chọn đã tồn tại." & vbCrLf & "Bạn có muôn cập nhật điểm không?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                                ' Unlike the save handler, which passes 1, this update passes the
                                ' chosen Lan_thi.
                                clsDiem.CapNhat_ESSDiemThanhPhan(myDiemTP, ID_diem, Lan_thi)
                            End If
                        Else
                            clsDiem.ThemMoi_ESSDiemThanhPhan(ID_diem, myDiemTP)
                        End If
                    End If
                    'insert hoac update diem thi
                    myDiemThi.Hoc_ky_thi = Hoc_ky_thi
                    myDiemThi.Nam_hoc_thi = Nam_hoc_thi
                    myDiemThi.Lan_thi = Lan_thi
                    If Ty_le > 0 Then
                        myDiemThi.Diem_thi = Diem_thi
                        ' Same weighted, nudged rounding as in cmdSave_Click; for example X 8,
                        ' Ty_le 40, Y 6 gives (320 + 360) / 100 = 6.8.
                        Diem_tbc_mon = Math.Round(((Diem_ghi_nhan * Ty_le) + (Diem_thi * (100 - Ty_le))) / 100 + 1 / 100000, 1)
                        myDiemThi.Ghi_chu = ""
                    Else
                        myDiemThi.Diem_thi = Diem_thi
                        Diem_tbc_mon = Diem_thi
                        myDiemThi.Ghi_chu = ""
                    End If
                    myDiemThi.TBCMH = Diem_tbc_mon
                    myDiemThi.Diem_chu = clsDiem.QuyDoiDiemChu(Diem_tbc_mon)
                    ' The optional-semester flag is stored as -1 or 0 here, whereas the save
                    ' handler always stores 0.
                    myDiemThi.Ky_dang_ky = CInt(Ky_phu)
                    myDiemThi.Hash_code = (ID_diem.ToString & "-" & myDiemThi.Diem_thi.ToString).ToString.GetHashCode
                    If clsDiem.CheckExist_svDiemThi_ImportDulieu(ID_diem, 1, Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu)) > 0 Then
                        If mdlMsg.Thongbao("Điểm Y của sinh viên theo môn học chọn đã tồn tại." & vbCrLf & "Bạn có muôn cập nhật điểm không?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                            clsDiem.CapNhat_ESSDiemThi(myDiemThi, ID_diem, Lan_thi)
                        Else
                            ' Declining ends the handler without a message or reload, but any
                            ' component write above has already happened.
                            Exit Sub
                        End If
                    Else
                        clsDiem.ThemMoi_ESSDiemThi(ID_diem, myDiemThi)
                    End If
                    ' Success is reported before the grid reload.
                    mdlMsg.Thongbao("Thêm điểm cho sinh viên thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Load_BangDiem()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks every empty or invalid required input with an error icon, focuses the first one found
    ''' and returns False; returns True only when nothing was marked.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        Dim ctrlFocus As Control = Nothing
        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()
        If cmbID_mon.Text.Trim = "" Then
            mdlCommon.SetErrPro(cmbID_mon, ErrorProvider1, "Bạn phải chọn môn học!", ErrorIconAlignment.MiddleLeft)
            ' ctrlFocus keeps only the first failing control, so focus goes to the earliest field
            ' in this order.
            If ctrlFocus Is Nothing Then ctrlFocus = cmbID_mon
        End If
        If cmbHoc_ky_thi.Text.Trim = "" Then
            mdlCommon.SetErrPro(cmbHoc_ky_thi, ErrorProvider1, "Bạn phải chọn lần thi!", ErrorIconAlignment.MiddleLeft)
            If ctrlFocus Is Nothing Then ctrlFocus = cmbHoc_ky_thi
        End If
        If cmbNam_hoc_thi.Text.Trim = "" Then
            mdlCommon.SetErrPro(cmbNam_hoc_thi, ErrorProvider1, "Bạn phải chọn lần thi!", ErrorIconAlignment.MiddleLeft)
            If ctrlFocus Is Nothing Then ctrlFocus = cmbNam_hoc_thi
        End If
        If cmbLan_thi.Text.Trim = "" Then
            mdlCommon.SetErrPro(cmbLan_thi, ErrorProvider1, "Bạn phải chọn lần thi!", ErrorIconAlignment.MiddleLeft)
            If ctrlFocus Is Nothing Then ctrlFocus = cmbLan_thi
        End If
        ' Y is mandatory and must be numeric, so later code can convert it directly.
        If txtY.Text.Trim = "" Or (IsNumeric(txtY.Text.Trim) = False) Then
            mdlCommon.SetErrPro(txtY, ErrorProvider1, "Bạn phải điểm Y!", ErrorIconAlignment.MiddleLeft)
            If ctrlFocus Is Nothing Then ctrlFocus = txtY
        End If
        ' A numeric X requires a numeric Ty_le, but a Ty_le without X passes.
        If txtX.Text.Trim <> "" And IsNumeric(txtX.Text.Trim) Then
            If txtTy_le.Text.Trim = "" Or (IsNumeric(txtTy_le.Text.Trim) = False) Then
                mdlCommon.SetErrPro(txtTy_le, ErrorProvider1, "Bạn phải nhập Tỷ lệ điểm X!", ErrorIconAlignment.MiddleLeft)
                If ctrlFocus Is Nothing Then ctrlFocus = txtTy_le
            End If
        End If
        ' No control was marked, so the inputs are accepted.
        If ctrlFocus Is Nothing Then
            Return True
        End If
        Beep()
        mdlMsg.Thongbao("Hãy thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        ctrlFocus.Focus()
        Return False
    End Function
End Class
