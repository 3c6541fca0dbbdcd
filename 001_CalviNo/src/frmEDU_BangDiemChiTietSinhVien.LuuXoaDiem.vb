' Handles the form's work on one student's transcript: painting the background, exporting and
' printing the grade grid, and saving or deleting edited marks. Typing a student code and pressing
' Enter runs Load_BangDiem. It resolves the code to ID_sv, loads objSV and checks the user's class
' list, then sets ID_dt and the form-level business objects and fills the grid and the subject
' combo. The print, save and delete handlers rely on that shared state (ID_sv, ID_dt, objSV,
' obj_Bussines). Save and delete end by calling Load_BangDiem again so the grid shows what was
' stored.
Imports ESS.Bussines
Imports System.Data.SqlClient
Imports ESS.Objects
Imports TorvoLor
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Drawing2D


Partial Public Class frmEDU_BangDiemChiTietSinhVien
    Inherits System.Windows.Forms.Form

    Private Sub frmEDU_BangDiemChiTietSinhVien_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The brush spans the whole form size and runs from gBgColor1 to gBgColor2 at 90 degrees,
        ' so the colour shifts from top to bottom. A new brush is built on every repaint, so it is
        ' disposed right after the fill.
        Dim oBrush1 As Brush = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(oBrush1, 0, 0, Me.Width, Me.Height)
        oBrush1.Dispose()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Cursor = Cursors.WaitCursor
        Try
            ' A grid with no data source gets a notice instead of an export; a bound grid is
            ' passed to the exporter even when it has no rows.
            If grvDiem.DataSource IsNot Nothing Then
                Dim clsExport As New ESSUtility.ExportCommon
                Dim strFileName As String = ""
                clsExport.ExportFromDevGridViewToExcel(grvDiem, Nothing, 1, 1, "Arial", 10)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try


        ' Reached whether or not the export threw, because every exception is caught above, so the
        ' wait cursor does not stay on.
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Resolves the typed code to a student id and loads the grid, setting only ID_sv, objSV and
    ''' ID_dt, a shorter path than Load_BangDiem. A code that maps to no student (id 0 or less)
    ''' clears the grid. An empty box resets ID_sv and ID_dt to 0 so later handlers see no current
    ''' student.
    ''' </summary>
    Private Sub txtMa_sv_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtMa_sv.Text <> "" Then
                Dim objHS As New HoSo_Bussines
                ID_sv = objHS.GetID_SV(txtMa_sv.Text)
                If ID_sv > 0 Then
                    objSV = New ThongTinSinhVien_Bussines(ID_sv).ESSThongTinSinhVien
                    Dim blnLoaded As Boolean = True
                    ID_dt = objSV.ID_dt
                    LoadBangDiem(ID_sv, ID_dt)
                Else
                    grcDiem.DataSource = Nothing
                End If
            Else
                ID_sv = 0
                ID_dt = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the transcript report: it fetches every mark row for the student, sorts them by
    ''' Nam_hoc then Hoc_ky and appends header columns. It fills those columns from objSV and the
    ''' conduct summary, then opens the report viewer. It runs when a student id is set or the grid
    ''' has rows. Any exception, for instance with no student loaded yet, is shown as an error and
    ''' no report opens.
    ''' </summary>
    Private Sub cmdPrint1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint1.ItemClick
        Try
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim iORDER_BY As Integer = 0
                Dim strFilter As String = ""
                Dim dtTongHop As DataTable = New DataTable
                Dim strTieude_rpt As String = ""
                strTieude_rpt = "KẾT QUẢ HỌC TẬP"

                ' obj_Bussines is normally created by Load_BangDiem; here it is built from objSV's
                ' class only when still unset, which needs objSV to be loaded.
                If obj_Bussines Is Nothing Then
                    obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString())
                End If
                dtTongHop = obj_Bussines.TongHop_DiemRenLuyenKhoa()

                ' A local Diem_Bussines built for the current unit, student and ID_dt, separate
                ' from the clsDiem object that save and delete use.
                Dim clsDiem As New Diem_Bussines(gobjUser.ID_dv, ID_sv, ID_dt)
                Dim dt As DataTable = clsDiem.BangDiemSinhVienToanKhoa(ID_sv, iORDER_BY, strFilter)

                Dim dv As DataView = dt.DefaultView
                dv.Sort = "Nam_hoc,Hoc_ky"
                ' ToTable copies the rows in sorted order, so dtData has the same row count as dt
                ' and every index of the fill loop below points at a valid row.
                Dim dtData As DataTable = dv.ToTable()

                ' These are the fields the report layout reads. Columns such as TBCHT10 or
                ' Hoc_ky_show are added but not filled here, so they stay DBNull.
                dtData.Columns.Add("TT", GetType(Integer))
                dtData.Columns.Add("Ma_sv")
                dtData.Columns.Add("Ho_ten")
                dtData.Columns.Add("Ngay_sinh", GetType(Date))
                dtData.Columns.Add("Ten_he")
                dtData.Columns.Add("Ten_khoa")
                dtData.Columns.Add("Khoa_hoc")
                dtData.Columns.Add("Ten_nganh")
                dtData.Columns.Add("Chuyen_nganh")
                dtData.Columns.Add("Ten_tinh")
                dtData.Columns.Add("Ten_lop")
                dtData.Columns.Add("Nien_khoa")
                dtData.Columns.Add("TBCHT10")
                dtData.Columns.Add("TBCHT4")
                dtData.Columns.Add("TBCHT")
                dtData.Columns.Add("XEP_LOAI")
                dtData.Columns.Add("XEP_LOAI_TN")
                dtData.Columns.Add("Nam_daotao")
                dtData.Columns.Add("So_TC_Tichluy")
                dtData.Columns.Add("TBC_RL")
                dtData.Columns.Add("Xep_loai_RL")
                dtData.Columns.Add("Hoc_ky_show")
                dtData.Columns.Add("Nam_hoc_show")

                Dim iTongdiem As Integer = 0
                Dim strXepLoai As String = ""
                ' Scans the whole conduct summary for the current student. If several rows match,
                ' the last one wins; if none does, the total stays 0 and the rank stays empty.
                If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                    For iSV_Drl As Integer = 0 To dtTongHop.Rows.Count - 1
                        If dtTongHop.Rows(iSV_Drl)("ID_SV") = ID_sv Then
                            iTongdiem = dtTongHop.Rows(iSV_Drl)("Tong_diem")
                            strXepLoai = dtTongHop.Rows(iSV_Drl)("Xep_loai")
                        End If
                    Next
                End If
                ' The running number TT (1, 2, 3, ...) is always written. The student header
                ' fields are repeated on every row, but only when the box holds a code and a
                ' student id is set.
                For i As Integer = 0 To dt.Rows.Count - 1
                    dtData.Rows(i)("TT") = i + 1
                    If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                        dtData.Rows(i)("Ma_sv") = objSV.Ma_sv
                        dtData.Rows(i)("Ho_ten") = objSV.Ho_ten
                        dtData.Rows(i)("Ngay_sinh") = objSV.Ngay_sinh
                        dtData.Rows(i)("Ten_he") = objSV.Ten_he
                        dtData.Rows(i)("Ten_khoa") = objSV.Ten_khoa
                        dtData.Rows(i)("Khoa_hoc") = objSV.Khoa_hoc

                        Dim blnLoaded As Boolean = True

                        dtData.Rows(i)("Ten_nganh") = objSV.Ten_nganh
                        dtData.Rows(i)("Chuyen_nganh") = objSV.Chuyen_nganh
                        ' Ten_tinh is taken from objSV.Noi_sinh, not from a field of the same
                        ' name.
                        dtData.Rows(i)("Ten_tinh") = objSV.Noi_sinh
                        dtData.Rows(i)("TBC_RL") = iTongdiem
                        dtData.Rows(i)("Xep_loai_RL") = strXepLoai
                        dtData.Rows(i)("Ten_lop") = objSV.Ten_lop
                        dtData.Rows(i)("Nien_khoa") = objSV.Nien_khoa


                    End If
                Next
                ' Using disposes the viewer once its modal dialog closes.
                Using vFrm As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_BangDiemSinhVien", dtData.DefaultView, strTieude_rpt, "", "", "", "", "", "", False)
                    vFrm.ShowDialog(False, Nothing)
                End Using

            End If
        Catch ex As Exception
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub txtMa_sv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa_sv.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Load_BangDiem()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Main loader behind Enter in the code box, and the reload used after save and delete. It
    ''' rereads txtMa_sv, so a reload shows whichever code is in the box at that moment. The order
    ''' matters: the lookup, profile and class check come first, then obj_Bussines, ID_dt, the grid
    ''' and clsCTDT, and last the subject combo, which needs clsCTDT. An empty box changes nothing;
    ''' an unknown code clears the grid.
    ''' </summary>
    Private Sub Load_BangDiem()

        If txtMa_sv.Text <> "" Then
            Dim objHS As New HoSo_Bussines
            ID_sv = objHS.GetID_SV(txtMa_sv.Text)
            If ID_sv > 0 Then
                objSV = New ThongTinSinhVien_Bussines(ID_sv).ESSThongTinSinhVien
                Dim dsID_lop As String = gobjUser.dsID_lop
                dsID_lop = dsID_lop & ","
                ' The comma appended to the list lets its last class id match as well. For
                ' example, "5,7" becomes "5,7," and class 7 is found as ",7," within ",5,7,".
                If ("," & dsID_lop.Replace(" ", "")).IndexOf("," & objSV.ID_lop.ToString() & ",") < 0 Then
                    Thongbao("Bạn không có quyền xem điểm của sinh viên.", MsgBoxStyle.Critical, "Thông báo")
                    ' Zeroing ID_sv and clearing the grid keeps a refused student's id from
                    ' reaching print, save or delete.
                    ID_sv = 0
                    grcDiem.DataSource = Nothing
                    Exit Sub
                End If
                obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString()) 'lay diem ren luyen

                Dim blnLoaded As Boolean = True
                ID_dt = objSV.ID_dt
                LoadBangDiem(ID_sv, ID_dt)
                clsCTDT = New ChuongTrinhDaoTao_Bussines(ID_dt, gobjUser.ID_Bomon)

                Add_MonHoc()
            Else
                grcDiem.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmdPrint1_ItemClick, differing only in the report name and the title passed to
    ''' the viewer. Any change to the columns or how they are filled has to be made in both
    ''' handlers.
    ''' </summary>
    Private Sub cmdPrint_BD_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_BD.ItemClick
        Try
            If ID_sv > 0 Or grvDiem.RowCount > 0 Then
                Dim iORDER_BY As Integer = 0
                Dim strFilter As String = ""
                Dim dtTongHop As DataTable = New DataTable
                Dim strTieude_rpt As String = ""
                strTieude_rpt = "KẾT QUẢ HỌC TẬP TOÀN KHÓA"

                If obj_Bussines Is Nothing Then
                    obj_Bussines = New DiemRenLuyen_Bussines(objSV.ID_lop.ToString())
                End If
                dtTongHop = obj_Bussines.TongHop_DiemRenLuyenKhoa()


                '-- Lay diem
                Dim clsDiem As New Diem_Bussines(gobjUser.ID_dv, ID_sv, ID_dt)
                Dim dt As DataTable = clsDiem.BangDiemSinhVienToanKhoa(ID_sv, iORDER_BY, strFilter)

                Dim dv As DataView = dt.DefaultView
                dv.Sort = "Nam_hoc,Hoc_ky"
                Dim dtData As DataTable = dv.ToTable()

                dtData.Columns.Add("TT", GetType(Integer))
                dtData.Columns.Add("Ma_sv")
                dtData.Columns.Add("Ho_ten")
                dtData.Columns.Add("Ngay_sinh", GetType(Date))
                dtData.Columns.Add("Ten_he")
                dtData.Columns.Add("Ten_khoa")
                dtData.Columns.Add("Khoa_hoc")
                dtData.Columns.Add("Ten_nganh")
                dtData.Columns.Add("Chuyen_nganh")
                dtData.Columns.Add("Ten_tinh")
                dtData.Columns.Add("Ten_lop")
                dtData.Columns.Add("Nien_khoa")
                dtData.Columns.Add("TBCHT10")
                dtData.Columns.Add("TBCHT4")
                dtData.Columns.Add("TBCHT")
                dtData.Columns.Add("XEP_LOAI")
                dtData.Columns.Add("XEP_LOAI_TN")
                dtData.Columns.Add("Nam_daotao")
                dtData.Columns.Add("So_TC_Tichluy")
                dtData.Columns.Add("TBC_RL")
                dtData.Columns.Add("Xep_loai_RL")
                dtData.Columns.Add("Hoc_ky_show")
                dtData.Columns.Add("Nam_hoc_show")

                Dim iTongdiem As Integer = 0
                Dim strXepLoai As String = ""
                If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                    For iSV_Drl As Integer = 0 To dtTongHop.Rows.Count - 1
                        If dtTongHop.Rows(iSV_Drl)("ID_SV") = ID_sv Then
                            iTongdiem = dtTongHop.Rows(iSV_Drl)("Tong_diem")
                            strXepLoai = dtTongHop.Rows(iSV_Drl)("Xep_loai")
                        End If
                    Next
                End If
                For i As Integer = 0 To dt.Rows.Count - 1
                    dtData.Rows(i)("TT") = i + 1
                    If txtMa_sv.Text.Trim <> "" AndAlso ID_sv > 0 Then
                        dtData.Rows(i)("Ma_sv") = objSV.Ma_sv
                        dtData.Rows(i)("Ho_ten") = objSV.Ho_ten
                        dtData.Rows(i)("Ngay_sinh") = objSV.Ngay_sinh
                        dtData.Rows(i)("Ten_he") = objSV.Ten_he
                        dtData.Rows(i)("Ten_khoa") = objSV.Ten_khoa
                        dtData.Rows(i)("Khoa_hoc") = objSV.Khoa_hoc

                        Dim blnLoaded As Boolean = True

                        dtData.Rows(i)("Ten_nganh") = objSV.Ten_nganh
                        dtData.Rows(i)("Chuyen_nganh") = objSV.Chuyen_nganh
                        dtData.Rows(i)("Ten_tinh") = objSV.Noi_sinh
                        dtData.Rows(i)("Ten_lop") = objSV.Ten_lop
                        dtData.Rows(i)("Nien_khoa") = objSV.Nien_khoa
                        dtData.Rows(i)("TBC_RL") = iTongdiem
                        dtData.Rows(i)("Xep_loai_RL") = strXepLoai


                    End If
                Next
                Using vFrm As New lorlaVia_ReportView(gobjUser, "rptMARK_BangDiemSinhVien", dtData.DefaultView, strTieude_rpt, "", "", "", "", "", "", False)
                    vFrm.ShowDialog(False, Nothing)
                End Using

            End If
        Catch ex As Exception
            Thongbao("Lỗi khi in bảng điểm sinh viên, thông tin lỗi: " & ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Walks every row of the grid's view, which it expects to be a DataView, and writes back only
    ''' the edited rows. Each row is written in two parts: a component mark with component id 1 and
    ''' weight Ty_le, and an exam mark carrying the computed subject average and letter grade. Each
    ''' part is updated when a matching record exists for that mark, term, year and Ky_phu flag, and
    ''' inserted otherwise.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' And evaluates both sides; the prompt below appears when the grid is empty or no row is
        ' focused.
        If grvDiem.RowCount > 0 And grvDiem.GetFocusedDataRow IsNot Nothing Then


            Dim dv As DataView = grvDiem.DataSource
            Dim blnReload As Boolean = False
            For nRow As Integer = 0 To dv.Count - 1
                ' Only rows the user edited are saved. A row with an empty ID_diem or a
                ' non-numeric Diem_thi other than the absence marker K is skipped without any message.
                If dv(nRow).Row.RowState = DataRowState.Modified Then
                    Dim iID_diem As Integer = 0
                    Dim dDiem As Double = 0
                    Dim dDiem_thi As Double = 0
                    Dim dTBMH As Double = 0
                    Dim iTy_le As Integer = 0
                    Dim iTy_le_nhom As Integer = 0
                    Dim iNhom As Integer = 0
                    ' Defaults used when the row's cells are empty: attempt 1, term 0 and an empty
                    ' year.
                    Dim iLan_thi As Integer = 1
                    Dim iHoc_ky_thi As Integer = 0
                    Dim strNam_hoc_thi As String = ""
                    Dim blnKyPhu As Boolean = False

                    Dim objDiem As New ESSDiem
                    Dim objDiemThanhPhan As New ESSDiemThanhPhan
                    Dim objDiemThi As New ESSDiemThi

                    If dv(nRow)("ID_diem").ToString <> "" Then
                        If dv(nRow)("Diem_thi").ToString.Trim <> "" AndAlso (IsNumeric(dv(nRow)("Diem_thi").ToString.Trim) OrElse dv(nRow)("Diem_thi").ToString.Trim.ToUpper = "K") Then
                            iID_diem = dv(nRow)("ID_diem")
                            If dv(nRow)("Ky_phu").ToString <> "" Then
                                blnKyPhu = CBool(dv(nRow)("Ky_phu"))
                            End If
                            If dv(nRow)("Lan_thi").ToString <> "" Then
                                iLan_thi = CInt(dv(nRow)("Lan_thi"))
                            End If
                            If dv(nRow)("Hoc_ky_thi").ToString <> "" Then
                                iHoc_ky_thi = CInt(dv(nRow)("Hoc_ky_thi"))
                            End If
                            If dv(nRow)("Nam_hoc_thi").ToString <> "" Then
                                strNam_hoc_thi = CStr(dv(nRow)("Nam_hoc_thi"))
                            End If

                            ' The component part is written only when Ty_le and Diem are present
                            ' and Diem is numeric. Otherwise iTy_le stays 0, which sends the
                            ' average computation below to its no-weight branch.
                            If (dv(nRow)("Ty_le").ToString <> "" AndAlso dv(nRow)("Diem").ToString <> "") And IsNumeric(dv(nRow)("Diem").ToString.Trim) Then
                                iTy_le = CInt(dv(nRow)("Ty_le"))
                                iTy_le_nhom = CInt(dv(nRow)("Ty_le_nhom"))
                                iNhom = CInt(dv(nRow)("Nhom"))
                                dDiem = CDbl(dv(nRow)("Diem"))

                                objDiemThanhPhan.ID_thanh_phan = 1
                                objDiemThanhPhan.Ty_le = iTy_le
                                objDiemThanhPhan.Hoc_ky_TP = iHoc_ky_thi
                                objDiemThanhPhan.Nam_hoc_TP = strNam_hoc_thi
                                objDiemThanhPhan.Diem = dDiem
                                ' Hash_code is the string hash of the mark id, component id and
                                ' mark joined by dashes, for example "152-1-7.5".
                                objDiemThanhPhan.Hash_code = (iID_diem.ToString & "-" & objDiemThanhPhan.ID_thanh_phan.ToString & "-" & objDiemThanhPhan.Diem.ToString).ToString.GetHashCode

                                objDiemThanhPhan.Locked = 0
                                objDiemThanhPhan.Ky_dang_ky = 0

                                ' A positive count means a component record already exists for
                                ' this mark, term, year and Ky_phu flag, so it is updated rather
                                ' than inserted.
                                If clsDiem.CheckExist_svDiemThanhPhan_ImportDulieu(iID_diem, 1, iHoc_ky_thi, strNam_hoc_thi, blnKyPhu) > 0 Then
                                    '-- Update : Neu da co hoc phan
                                    clsDiem.CapNhat_ESSDiemThanhPhan(objDiemThanhPhan, iID_diem, 1)
                                Else
                                    clsDiem.ThemMoi_ESSDiemThanhPhan(iID_diem, objDiemThanhPhan)
                                End If

                            End If
                            ' Only a numeric cell sets dDiem_thi here; "K" leaves it at 0.
                            If IsNumeric(dv(nRow)("Diem_thi").ToString.Trim) Then dDiem_thi = CDbl(dv(nRow)("Diem_thi"))
                            objDiemThi.Hoc_ky_thi = iHoc_ky_thi
                            objDiemThi.Nam_hoc_thi = strNam_hoc_thi
                            objDiemThi.Lan_thi = iLan_thi

                            ' Weighted branch, used when a component weight was read and the exam
                            ' cell is not "K".
                            If iTy_le > 0 AndAlso dv(nRow)("Diem_thi").ToString.Trim.ToUpper <> "K" Then
                                If dv(nRow)("Diem_thi").ToString.Trim = "" Then
                                    objDiemThi.Diem_thi = -1
                                Else
                                    dDiem_thi = dv(nRow)("Diem_thi").ToString.Trim
                                    objDiemThi.Diem_thi = dDiem_thi
                                End If
                                ' Ty_le is a percentage. With Diem 7, Ty_le 30 and Diem_thi 8, the
                                ' sum is (7*30 + 8*70)/100 = 7.7, which becomes 7.70001 and rounds
                                ' to one decimal as 7.7.
                                dTBMH = Math.Round((dDiem * iTy_le + dDiem_thi * (100 - iTy_le)) / 100 + 0.00001, 1)
                                objDiemThi.Ghi_chu = ""
                            Else
                                ' "K" stores a zero exam mark and a zero average, with K kept in
                                ' Ghi_chu so the marker is kept alongside the numeric fields.
                                If dv(nRow)("Diem_thi").ToString.Trim.ToUpper = "K" Then
                                    dTBMH = 0
                                    objDiemThi.Diem_thi = 0
                                    objDiemThi.Ghi_chu = "K"
                                Else
                                    ' With no weight, the exam mark alone becomes the average; the
                                    ' cell text is converted to Double on assignment, so "6.5"
                                    ' gives 6.5.
                                    dTBMH = IIf(dv(nRow)("Diem_thi").ToString.Trim <> "" AndAlso IsNumeric(dv(nRow)("Diem_thi").ToString.Trim), dv(nRow)("Diem_thi").ToString.Trim, dv(nRow)("Diem_thi").ToString.Trim)
                                    objDiemThi.Diem_thi = dTBMH
                                    objDiemThi.Ghi_chu = ""
                                End If
                            End If

                            objDiemThi.TBCMH = dTBMH
                            ' The letter grade is derived from the same average stored in TBCMH,
                            ' so both fields stay consistent.
                            objDiemThi.Diem_chu = clsDiem.QuyDoiDiemChu(dTBMH)
                            objDiemThi.Ky_dang_ky = 0
                            objDiemThi.Hash_code = (iID_diem.ToString & "-" & objDiemThi.Diem_thi.ToString).ToString.GetHashCode


                            If clsDiem.CheckExist_svDiemThi_ImportDulieu(iID_diem, 1, iHoc_ky_thi, strNam_hoc_thi, blnKyPhu) > 0 Then
                                '-- Update : Neu da co hoc phan
                                clsDiem.CapNhat_ESSDiemThi(objDiemThi, iID_diem, iLan_thi)
                            Else
                                clsDiem.ThemMoi_ESSDiemThi(iID_diem, objDiemThi)
                            End If


                            ' Set only after a row was actually written, so rows skipped by the
                            ' checks above trigger neither the reload nor the success message.
                            blnReload = True
                        End If
                    End If
                End If
            Next

            ' The grid is reloaded through Load_BangDiem so it shows the stored marks. When no row
            ' was written, no message is shown at all.
            If blnReload Then
                Load_BangDiem()
                Thongbao("Bạn đã cập nhật dữ liệu điểm cho sinh viên thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            Thongbao("Bạn hãy sửa điểm của sinh viên trươc khi cập nhật.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the focused row's component and exam records after a Yes/No confirmation. A row
    ''' without a positive ID_diem only gets a prompt to choose a mark.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If grvDiem.RowCount > 0 And grvDiem.GetFocusedDataRow IsNot Nothing Then
            ' AndAlso keeps an empty ID_diem from reaching the numeric comparison.
            If grvDiem.GetFocusedDataRow()("ID_diem").ToString <> "" AndAlso grvDiem.GetFocusedDataRow()("ID_diem") > 0 Then

                If Thongbao("Bạn chắc chắn muốn xoa điểm đã chọn của sinh viên này không? ", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then

                    Dim iID_diem_tp As Integer = 0
                    Dim iID_thanh_phan As Integer = 0
                    Dim iID_diem_thi As Integer = 0
                    Dim iID_diem As Integer = 0
                    Dim iHoc_ky_thi As Integer = 0
                    Dim strNam_hoc_thi As String = ""
                    Dim blnKyPhu As Boolean = False
                    Dim iLan_thi As Integer = 1

                    iID_diem = grvDiem.GetFocusedDataRow()("ID_diem")

                    If grvDiem.GetFocusedDataRow()("ID_diem_tp").ToString <> "" Then
                        iID_diem_tp = grvDiem.GetFocusedDataRow()("ID_diem_tp")
                    End If

                    If grvDiem.GetFocusedDataRow()("ID_thanh_phan").ToString <> "" Then
                        iID_thanh_phan = grvDiem.GetFocusedDataRow()("ID_thanh_phan")
                    End If

                    If grvDiem.GetFocusedDataRow()("ID_diem_thi").ToString <> "" Then
                        iID_diem_thi = grvDiem.GetFocusedDataRow()("ID_diem_thi")
                    End If

                    If grvDiem.GetFocusedDataRow()("Hoc_ky_thi").ToString <> "" Then iHoc_ky_thi = grvDiem.GetFocusedDataRow()("Hoc_ky_thi").ToString
                    strNam_hoc_thi = grvDiem.GetFocusedDataRow()("Nam_hoc_thi").ToString
                    blnKyPhu = IIf(grvDiem.GetFocusedDataRow()("Ky_phu").ToString <> "", grvDiem.GetFocusedDataRow()("Ky_phu"), False)
                    ' An empty Lan_thi gives 0 here, unlike the save path, where an empty cell
                    ' leaves the attempt at 1.
                    iLan_thi = IIf(grvDiem.GetFocusedDataRow()("Lan_thi").ToString <> "", grvDiem.GetFocusedDataRow()("Lan_thi"), 0)

                    ' Each part is deleted only when the row carries its id, so a row holding just
                    ' an exam mark removes only that record.
                    If iID_thanh_phan > 0 AndAlso iID_diem_tp >= 0 Then
                        clsDiem.Xoa_ESSDiemThanhPhan(iID_diem, iID_thanh_phan, iHoc_ky_thi, strNam_hoc_thi, blnKyPhu)
                    End If

                    If iID_diem_thi > 0 Then
                        clsDiem.Xoa_ESSDiemThi(iID_diem, iHoc_ky_thi, strNam_hoc_thi, iLan_thi, blnKyPhu)
                    End If

                    ' Reloading shows the grid without the deleted marks; it uses whatever code is
                    ' currently in txtMa_sv.
                    Load_BangDiem()
                    Thongbao("Bạn đã xóa điểm của sinh viên thành công.", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn hãy chọn điểm của sinh viên cần xóa.", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            Thongbao("Bạn hãy Chọn điểm của sinh viên cần xóa.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' Fills the subject combo from clsCTDT, which Load_BangDiem creates just before calling this.
    ''' The combo is refilled only when CompareData reports that the subject list differs from the
    ''' one already bound.
    ''' </summary>
    Private Sub Add_MonHoc()
        Try
            Dim dtData As DataTable
            Dim _iHoc_ky_thi As Integer = cmbHoc_ky_thi.SelectedValue
            Dim _strNam_hoc_thi As String = cmbNam_hoc_thi.Text
            Dim iID_nganh As Integer = 0
            If iID_nganh > 0 Then
                dtData = clsCTDT.DanhSachMonHoc(iID_nganh)
                If Not CompareData(dtData, cmbID_mon.DataSource) Then
                    FillCombo(cmbID_mon, dtData)
                End If
            Else
                dtData = clsCTDT.DanhSachMonHoc()
                If Not CompareData(dtData, cmbID_mon.DataSource) Then
                    FillCombo(cmbID_mon, dtData)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when both tables exist, have the same row count and hold the same ID_mon
    ''' at each position. For example, ids 3,5 against 3,5 match, but 3,5 against 5,3 do not. A
    ''' Nothing table, as before the first fill, gives False, so the combo is then filled.
    ''' </summary>
    Private Function CompareData(ByVal dt As DataTable, ByVal dt1 As DataTable) As Boolean
        If dt Is Nothing Or dt1 Is Nothing Then Return False
        If dt.Rows.Count <> dt1.Rows.Count Then Return False
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("ID_mon") <> dt1.Rows(i)("ID_mon") Then Return False
        Next
        Return True
    End Function
End Class
