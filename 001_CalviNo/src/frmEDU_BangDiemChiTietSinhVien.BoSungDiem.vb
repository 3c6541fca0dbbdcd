' Handles adding one X/Y mark for a student and subject, printing the student's semester
' transcript, and choosing the student to work on. The search button sets ID_sv and objSV and
' reloads the grid. The add button needs ID_dt and ID_sv to be positive and the inputs to pass
' CheckValidate. It then writes or updates records through clsDiem in order: the Diem row, an
' optional component row for X, and the ESSDiemThi row for Y with its computed average and letter
' grade. The print command groups all marks by semester and year, computes credit-weighted
' averages and passes a sorted view to the report viewer.
Imports CalviNo.Button
Imports ESS.Bussines
Imports System.Math
Imports DevExpress.XtraSpellChecker.Native
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports System.Windows.Forms.DataGridView
Imports System.Data.SqlClient
Imports ESS.Objects
Imports TorvoLor
Imports ESS.Objects.ApplicationGlobals
Imports ESSUtility
Imports ESSConnect
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

#Region "Khai báo"

#End Region

#Region "Designer"

#End Region

#Region "Bổ sung điểm sinh viên"

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Both IDs must be positive. ID_sv is set by btnSearch_Click; otherwise the click does
        ' nothing and shows no message.
        If (ID_dt > 0 And ID_sv > 0) Then
            If (CheckValidate()) Then
                Dim ID_mon As Integer = 0
                Dim Diem_X As Double = 0, Diem_Y As Double = 0, TBCMH As Double = 0
                Dim Ty_le As Integer = 0

                Dim Lan_thi As Integer = 1
                Dim Hoc_ky_thi As Integer = 0
                Dim Nam_hoc_thi As String = ""
                Dim Ky_phu As Boolean = False

                ' The selected subject, semester and year are read once here and reused for all
                ' three records below.
                ID_mon = cmbID_mon.SelectedValue
                Hoc_ky_thi = cmbHoc_ky_thi.Text
                Nam_hoc_thi = cmbNam_hoc_thi.Text

                '1. Kiểm tra xem sinh viên có điểm X chưa
                '1.1 Các bước thêm điểm X
                Dim objDiem As ESSDiem = New ESSDiem
                Dim objDiem_thanh_phan As ESSDiemThanhPhan = New ESSDiemThanhPhan
                Dim objDiem_thi As ESSDiemThi = New ESSDiemThi

                Dim ID_diem As Integer = 0
                '1.1.1 Bảng Diem
                Diem_Y = txtY.Text.Trim
                Lan_thi = cmbLan_thi.Text
                Ky_phu = optKy_phu.Checked

                objDiem.Hoc_ky = Hoc_ky_thi
                objDiem.Nam_hoc = Nam_hoc_thi
                objDiem.ID_mon = ID_mon
                objDiem.ID_dt = ID_dt

                objDiem.ID_dv = mdlCommon.gobjUser.ID_dv
                objDiem.ID_sv = ID_sv

                ' Reuses an existing Diem row for this unit, student, subject and ID_dt. Only when
                ' none is found is a new one inserted and its returned ID used, so repeated adds
                ' for the same subject share one ID_diem, which the component and exam rows are
                ' keyed by.
                ID_diem = clsDiem.CheckExist_svDiem(mdlCommon.gobjUser.ID_dv, ID_sv, ID_mon, ID_dt)
                If (ID_diem > 0) Then
                Else
                    ID_diem = clsDiem.ThemMoi_ESSDiem(objDiem)
                End If

                'Tạm thời chỉ lưu DiemThanhPhan cho điểm Y (0,0)
                '1.1.2 DiemThanhPhan
                If (txtY.Text.Trim <> "" And IsNumeric(txtY.Text.Trim)) Then
                    '2.2 Thêm bảng ESSDiemThanhPhan
                    If (txtTy_le.Text <> "" AndAlso IsNumeric(txtTy_le.Text.Trim)) Then
                        If (txtX.Text.Trim <> "" AndAlso IsNumeric(txtX.Text.Trim)) Then
                            ' Example: weight "30" and X "7" give Ty_le 30 and Diem_X 7. If X is
                            ' blank, both stay 0 even when a weight was typed.
                            Ty_le = txtTy_le.Text.Trim
                            Diem_X = txtX.Text.Trim
                        End If
                    End If
                    ' With no weight or no X, no component row is saved and the average is Y alone.
                    If (Ty_le > 0) Then
                        ' Ty_le is set only when X was entered, so Diem_X holds the entered X.
                        If (Diem_X >= 0) Then
                            ' Component number 1 is the slot for X. The same 1 is passed to the
                            ' existence check below, so the check and the insert refer to the same
                            ' slot.
                            objDiem_thanh_phan.ID_thanh_phan = 1
                            objDiem_thanh_phan.Ty_le = Ty_le
                            objDiem_thanh_phan.Hoc_ky_TP = Hoc_ky_thi
                            objDiem_thanh_phan.Nam_hoc_TP = Nam_hoc_thi
                            ' The Hash_code that follows hashes the text "ID_diem-1-Diem" with
                            ' String.GetHashCode. For example, ID_diem 42 and X 7.5 hash
                            ' "42-1-7.5".
                            objDiem_thanh_phan.Diem = Diem_X

                            '2.2.2 Các trường lưu bắt buộc
                            objDiem_thanh_phan.Hash_code = (ID_diem.ToString + "-" + _
                                                      objDiem_thanh_phan.ID_thanh_phan.ToString + "-" + _
                                                      objDiem_thanh_phan.Diem.ToString).ToString.GetHashCode()

                            '2.2.3 Bảng môn học ko để ý đến lần thi
                            objDiem_thanh_phan.Locked = 0
                            objDiem_thanh_phan.Ky_dang_ky = 0
                            'Lần thi có thay đổi thì có 3 trường hợp:
                            'check 1: Thêm bản ghi mới với lần thi = l tương ứng
                            'Check xem bản ghi điểm X đã tồn tại trong bảng DiemThanhphan với ID_diem, th=1, lan_thi ,ho_ky,nam_hoc(ko quan tâm lan_thi)
                            If (clsDiem.CheckExist_svDiemThanhPhan_ImportDulieu(ID_diem, 1, _
                                    Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu)) > 0) Then
                                ' If an X row already exists for this ID_diem, semester, year and
                                ' Ky_phu, the user decides. Answering No keeps the stored X but
                                ' still goes on to save Y, and Y's average below is still computed
                                ' from the newly entered X.
                                If (CalviNo.mdlMsg.Thongbao("Điểm X của sinh viên theo môn học chọn đã tồn tại." + vbNewLine + _
                                                  "Bạn có muôn cập nhật điểm không?", _
                                                  MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes) Then
                                    'Cập nhật diểm X và TBM
                                    clsDiem.CapNhat_ESSDiemThanhPhan(objDiem_thanh_phan, ID_diem, Lan_thi)

                                End If
                            Else
                                'Thêm
                                clsDiem.ThemMoi_ESSDiemThanhPhan(ID_diem, objDiem_thanh_phan)
                            End If
                        End If

                    End If

                    '3.2 Lưu điểm Y


                    '2.2. Thêm bảng ESSDiemThi luôn một bản ghi điểm Y với lần thi tương ứng
                    objDiem_thi.Hoc_ky_thi = Hoc_ky_thi
                    ' The Y record is written whenever Y is numeric, whether or not an X row was
                    ' saved.
                    objDiem_thi.Nam_hoc_thi = Nam_hoc_thi
                    objDiem_thi.Lan_thi = Lan_thi
                    If (Ty_le > 0) Then
                        objDiem_thi.Diem_thi = Diem_Y
                        ' X carries Ty_le percent and Y the rest, rounded to one decimal. Example:
                        ' X 7, Ty_le 30, Y 8 give (210 + 560) / 100 = 7.7. The 0.00001 nudge
                        ' matters because Math.Round rounds halves to even by default: X 6, Ty_le
                        ' 50, Y 6.5 give 6.25, which would become 6.2, but 6.25001 becomes 6.3.
                        TBCMH = Round(((Diem_X * Ty_le) + (Diem_Y * (100 - Ty_le))) / 100 + 0.00001, 1)
                        objDiem_thi.Ghi_chu = ""
                    Else
                        objDiem_thi.Diem_thi = Diem_Y
                        ' With no weight the average is Y itself, unrounded.
                        TBCMH = Diem_Y
                        objDiem_thi.Ghi_chu = ""
                    End If

                    objDiem_thi.TBCMH = TBCMH
                    ' The letter grade is derived from the rounded TBCMH, not from the raw Y.
                    objDiem_thi.Diem_chu = clsDiem.QuyDoiDiemChu(TBCMH)
                    ' CInt of a Boolean in VB gives -1 for True and 0 for False. The Hash_code
                    ' that follows hashes "ID_diem-Diem_thi", e.g. "42-8".
                    objDiem_thi.Ky_dang_ky = CInt(Ky_phu)
                    '2.1.1 Các trường lưu bắt buộc

                    objDiem_thi.Hash_code = (ID_diem.ToString + "-" + _
                                                objDiem_thi.Diem_thi.ToString).ToString.GetHashCode()

                    '2.1.2 Bảng môn học 
                    'Locked: 1.- khóa điểm theo lần thi cao nhất đối với môn học
                    If (clsDiem.CheckExist_svDiemThi_ImportDulieu(ID_diem, 1, _
                            Hoc_ky_thi, Nam_hoc_thi, CInt(Ky_phu)) > 0) Then
                        ' Unlike the X prompt, answering No here returns at once. Y is not saved,
                        ' no success message appears and the grid is not reloaded, although the
                        ' Diem row and any X row written above remain.
                        If (CalviNo.mdlMsg.Thongbao("Điểm Y của sinh viên theo môn học chọn đã tồn tại." + vbNewLine + _
                                         "Bạn có muôn cập nhật điểm không?", _
                                         MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes) Then
                            clsDiem.CapNhat_ESSDiemThi(objDiem_thi, ID_diem, Lan_thi)
                        Else
                            Return
                        End If
                    Else
                        clsDiem.ThemMoi_ESSDiemThi(ID_diem, objDiem_thi)
                    End If
                    ' Reached only after Y was inserted or updated. Load_BangDiem then refreshes
                    ' the grid so the new mark shows.
                    CalviNo.mdlMsg.Thongbao("Thêm điểm cho sinh viên thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Load_BangDiem()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Checks every required input instead of stopping at the first failure, and flags each bad
    ''' control through SetErrPro on ErrorProvider1. It remembers the first flagged control in check
    ''' order and returns True only when nothing was flagged.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        Dim ctrOK As Control = Nothing

        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()

        If cmbID_mon.Text.Trim = "" Then
            SetErrPro(cmbID_mon, ErrorProvider1, "Bạn phải chọn môn học!", ErrorIconAlignment.MiddleLeft)
            If ctrOK Is Nothing Then ctrOK = cmbID_mon
        End If
        If cmbHoc_ky_thi.Text.Trim = "" Then
            SetErrPro(cmbHoc_ky_thi, ErrorProvider1, "Bạn phải chọn lần thi!", ErrorIconAlignment.MiddleLeft)
            If ctrOK Is Nothing Then ctrOK = cmbHoc_ky_thi
        End If
        If cmbNam_hoc_thi.Text.Trim = "" Then
            SetErrPro(cmbNam_hoc_thi, ErrorProvider1, "Bạn phải chọn lần thi!", ErrorIconAlignment.MiddleLeft)
            If ctrOK Is Nothing Then ctrOK = cmbNam_hoc_thi
        End If
        If cmbLan_thi.Text.Trim = "" Then
            SetErrPro(cmbLan_thi, ErrorProvider1, "Bạn phải chọn lần thi!", ErrorIconAlignment.MiddleLeft)
            If ctrOK Is Nothing Then ctrOK = cmbLan_thi
        End If

        ' Y is mandatory and must be numeric, while X is optional.
        If txtY.Text.Trim = "" Or Not IsNumeric(txtY.Text.Trim) Then
            SetErrPro(txtY, ErrorProvider1, "Bạn phải điểm Y!", ErrorIconAlignment.MiddleLeft)
            If ctrOK Is Nothing Then ctrOK = txtY
        End If
        ' A numeric X makes a numeric weight mandatory, and a blank X needs no weight. Example: an
        ' empty Y plus X "7" with no weight flags both txtY and txtTy_le, and focus goes to txtY
        ' because it is checked first.
        If (txtX.Text.Trim <> "" And IsNumeric(txtX.Text.Trim)) Then
            If txtTy_le.Text.Trim = "" Or Not IsNumeric(txtTy_le.Text.Trim) Then
                SetErrPro(txtTy_le, ErrorProvider1, "Bạn phải nhập Tỷ lệ điểm X!", ErrorIconAlignment.MiddleLeft)
                If ctrOK Is Nothing Then ctrOK = txtTy_le
            End If
        End If

        If ctrOK Is Nothing Then Return True

        ' One beep and one message cover all flagged controls, and focus moves to the first one so
        ' the user starts there.
        Call Beep()
        Call Thongbao("Hãy thông tin trong hộp có dấu đỏ bên cạnh", _
                      MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        Call ctrOK.Focus()
        Return False
    End Function

#End Region

#Region "Print"


    ''' <summary>
    ''' Rebuilds the print data on every click. Any exception along the way is caught and shown with
    ''' its message.
    ''' </summary>
    Private Sub cmdPrint_DBC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DBC.ItemClick
        Try
            If (ID_sv > 0 Or grvDiem.RowCount > 0) Then
                Dim Hoc_ky As Integer = 0
                Dim Nam_hoc As String = ""

                Dim myDTSrc As DataTable = New DataTable
                Dim TieuDe As String = ""
                TieuDe = "KẾT QUẢ HỌC TẬP"

                ' The business object is built from objSV's class, so a student must first have
                ' been loaded through the search.
                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString)
                myDTSrc = obj_Bussines.TongHop_DiemRenLuyenKhoa

                Dim myDT As DataTable = clsDiem.HienThi_ChiTietBangDiemSinhVien_TheoKy_ALL(ID_sv)
                ' Report columns are added to the returned table empty and filled per row further
                ' down.
                myDT.Columns.Add("TT", GetType(Integer))
                myDT.Columns.Add("Left_Right", GetType(String))
                myDT.Columns.Add("TBC_TL", GetType(Double))
                myDT.Columns.Add("TBC_TK", GetType(Double))
                myDT.Columns.Add("Xep_loai", GetType(String))

                If myDT.Rows.Count > 0 Then
                    Dim myDT_Ky As DataTable = New DataTable
                    myDT_Ky.Columns.Add("Left_Right", GetType(String))
                    myDT_Ky.Columns.Add("Hoc_ky", GetType(Integer))
                    myDT_Ky.Columns.Add("Nam_hoc", GetType(String))
                    myDT_Ky.Columns.Add("TBCTL_Ky", GetType(Double))
                    myDT_Ky.Columns.Add("TBC_Ky", GetType(Double))
                    myDT_Ky.Columns.Add("ThongTin_Diem", GetType(String))
                    myDT_Ky.Columns.Add("ThongTin_Ky", GetType(String))

                    ' Collects each distinct semester/year pair once, in the order first met in
                    ' myDT, by filtering myDT_Ky on the pair before adding it. Rows for (1, A),
                    ' (1, A) and (2, A) yield two semester rows.
                    For i = 0 To myDT.Rows.Count - 1
                        myDT_Ky.DefaultView.RowFilter = "Hoc_ky=" & myDT.Rows(i)("Hoc_ky_thi") & " AND Nam_hoc='" & myDT.Rows(i)("Nam_hoc_thi") & "'"
                        If (myDT_Ky.DefaultView.Count = 0) Then
                            Dim dr As DataRow = myDT_Ky.NewRow
                            dr("Left_Right") = ""
                            dr("Hoc_ky") = myDT.Rows(i)("Hoc_ky_thi")
                            dr("Nam_hoc") = myDT.Rows(i)("Nam_hoc_thi")
                            dr("ThongTin_Diem") = ""
                            dr("ThongTin_Ky") = ""
                            dr("TBCTL_Ky") = 0
                            dr("TBC_Ky") = 0
                            myDT_Ky.Rows.Add(dr)
                        End If
                    Next
                    ' The course-wide sums accumulate across all semesters in the loop below and
                    ' are divided once after it.
                    Dim TBCTL_Khoa As Double = 0, TBC_Khoa As Double = 0, TBC_Khoa_So_HT As Double = 0, TBCTL_Khoa_So_HT As Double = 0

                    For i = 0 To myDT_Ky.Rows.Count - 1
                        Dim TBCTL_Ky As Double = 0, TBC_Ky As Double = 0, TBC_Ky_So_HT As Double = 0, TBCTL_Ky_So_HT As Double = 0, DRL_Ky As Double = 0
                        ' Narrows myDT's view to the current semester's marks. The year is quoted
                        ' in the filter because it is text.
                        myDT.DefaultView.RowFilter = "Hoc_ky_thi=" & myDT_Ky.Rows(i)("Hoc_ky") & " AND Nam_hoc_thi='" & myDT_Ky.Rows(i)("Nam_hoc") & "'"

                        For j = 0 To myDT.DefaultView.Count - 1
                            ' Only rows whose Khong_tinh_TBCHT is present and False count. A mark
                            ' of at least 1 counts toward both TBCTL and TBC, and a mark from 0 up
                            ' to below 1 counts only toward TBC. Example: 3 credits at 3 and 2
                            ' credits at 0 give TBC 9 / 5 = 1.8 and TBCTL 9 / 3 = 3.
                            If (myDT.DefaultView(j)("Khong_tinh_TBCHT").ToString <> "") Then
                                If (myDT.DefaultView(j)("Khong_tinh_TBCHT") = False) Then
                                    If (myDT.DefaultView(j)("Diem_so_max") >= 1) Then
                                        TBCTL_Ky_So_HT += myDT.DefaultView(j)("So_hoc_trinh")
                                        TBCTL_Ky += (myDT.DefaultView(j)("Diem_so_max") * myDT.DefaultView(j)("So_hoc_trinh"))

                                        TBCTL_Khoa_So_HT += myDT.DefaultView(j)("So_hoc_trinh")
                                        TBCTL_Khoa += (myDT.DefaultView(j)("Diem_so_max") * myDT.DefaultView(j)("So_hoc_trinh"))
                                    End If

                                    If (myDT.DefaultView(j)("Diem_so_max") >= 0) Then
                                        TBC_Ky_So_HT += myDT.DefaultView(j)("So_hoc_trinh")
                                        TBC_Ky += (myDT.DefaultView(j)("Diem_so_max") * myDT.DefaultView(j)("So_hoc_trinh"))

                                        TBC_Khoa_So_HT += myDT.DefaultView(j)("So_hoc_trinh")
                                        TBC_Khoa += (myDT.DefaultView(j)("Diem_so_max") * myDT.DefaultView(j)("So_hoc_trinh"))
                                    End If
                                End If
                            End If

                            ' When several rows in a semester carry Tong_Diem_RL, the last one in
                            ' the view wins.
                            If (myDT.DefaultView(j)("Tong_Diem_RL").ToString <> "") Then
                                DRL_Ky = myDT.DefaultView(j)("Tong_Diem_RL")
                            End If

                        Next j

                        ' Divides only when credits were counted; otherwise the sum stays 0. The
                        ' 0.000001 offset lifts exact halves before two-decimal half-to-even
                        ' rounding, so 2.125 becomes 2.13 rather than 2.12.
                        If (TBC_Ky_So_HT <> 0) Then
                            TBC_Ky = Round((TBC_Ky / TBC_Ky_So_HT) + 0.000001, 2)
                        End If
                        If (TBCTL_Ky_So_HT <> 0) Then
                            TBCTL_Ky = Round((TBCTL_Ky / TBCTL_Ky_So_HT) + 0.000001, 2)
                        End If

                        myDT_Ky.Rows(i)("ThongTin_Diem") = "ĐTB của Kỳ: " & TBC_Ky & "    ĐTBTL của Kỳ: " & TBCTL_Ky & "   ĐRL của Kỳ: " & DRL_Ky
                        myDT_Ky.Rows(i)("ThongTin_Ky") = "Học kỳ: " & myDT_Ky.Rows(i)("Hoc_ky") & "  -  Năm học: " & myDT_Ky.Rows(i)("Nam_hoc")

                        ' Splits the semesters into two report columns: indexes below half the
                        ' count go left. With 5 semesters, 0 to 2 are L and 3 to 4 are R.
                        If (i < (myDT_Ky.Rows.Count / 2)) Then
                            myDT_Ky.Rows(i)("Left_Right") = "L"
                        Else
                            myDT_Ky.Rows(i)("Left_Right") = "R"
                        End If
                    Next

                    ' The course-wide averages use the same credit weighting and rounding as each
                    ' semester, but over all counted rows at once.
                    If (TBC_Khoa_So_HT <> 0) Then
                        TBC_Khoa = Round((TBC_Khoa / TBC_Khoa_So_HT) + 0.000001, 2)
                    End If
                    If (TBCTL_Khoa_So_HT <> 0) Then
                        TBCTL_Khoa = Round((TBCTL_Khoa / TBCTL_Khoa_So_HT) + 0.000001, 2)
                    End If

                    ' Copies the course-wide averages and the matching semester's text and side
                    ' onto each mark row, so TBC_TL and TBC_TK carry the same value on every row.
                    For k = 0 To myDT.Rows.Count - 1
                        myDT_Ky.DefaultView.RowFilter = "Hoc_ky=" & myDT.Rows(k)("Hoc_ky_thi") & " AND Nam_hoc='" & myDT.Rows(k)("Nam_hoc_thi") & "'"
                        If (myDT_Ky.DefaultView.Count > 0) Then
                            myDT.Rows(k)("TBC_TL") = TBCTL_Khoa
                            myDT.Rows(k)("TBC_TK") = TBC_Khoa
                            myDT.Rows(k)("Xep_loai") = ""
                            myDT.Rows(k)("ThongTin_Diem") = myDT_Ky.DefaultView(0)("ThongTin_Diem")
                            myDT.Rows(k)("ThongTin_Ky") = myDT_Ky.DefaultView(0)("ThongTin_Ky")
                            myDT.Rows(k)("Left_Right") = myDT_Ky.DefaultView(0)("Left_Right")
                        End If
                    Next

                End If


                ' Clears the filter left from the semester loop so the report sees every row, then
                ' sorts by year and semester.
                myDT.DefaultView.RowFilter = ""
                myDT.DefaultView.Sort = "Nam_hoc_thi,Hoc_ky_thi,ThongTin_Ky,ThongTin_Diem"
                Dim myView As DataView = myDT.DefaultView


                ' Using disposes the viewer once the modal dialog closes.
                Using frm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien_TheoKy", myView, TieuDe, "", "", "", "", "", "", False)
                    frm.ShowDialog(False, Nothing)
                End Using
            End If
        Catch ex As Exception
            CalviNo.mdlMsg.Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " + ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' The search dialog signals a chosen student by setting its Tag to 1. Closing it any other way
    ''' leaves ID_sv and objSV unchanged.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim frm As New lorlaVia_TimKiemSinhVien
            frm.ShowDialog()
            If (frm.Tag = 1) Then
                ID_sv = frm.mID_sv
                If ID_sv > 0 Then
                    ' objSV is loaded here because the print later reads its class ID. The grid
                    ' reload runs only after ID_sv and objSV are both set.
                    objSV = New ThongTinSinhVien_Bussines(ID_sv).ESSThongTinSinhVien
                    txtMa_sv.Text = objSV.Ma_sv
                    Load_BangDiem()
                Else
                    CalviNo.mdlMsg.Thongbao("Không tìm thấy sinh viên này, nhập lại mã khác", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            CalviNo.mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
