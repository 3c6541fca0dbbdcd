' Lists the students registered in credit classes picked in the trvLopTinChi tree, lets staff
' remove or move them, exports and prints the list in several layouts, and lets admin users
' recompute registration flags. Selecting a tree node copies its values into the m-prefixed fields
' and loads the grid. Most commands then read either the grid's bound DataView or the tree's
' comma-separated lists of checked classes. The optView_DKDThi option decides whether rows whose
' ID_bien_lai is not above zero are kept. Print handlers copy rows into a new table, add report
' columns filled from the tree, and pass it to a report viewer.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports ESS.Bussines
Imports TorvoLor
Imports ESSUtility

''' <summary>
''' Form state lives in the fields below. trvLopTinChi_Select refreshes them and the grid, and the
''' delete, move and import commands call it again afterwards so the grid matches the database.
''' </summary>
Public Class lorlaVia_DanhSachSinhVien_LopTinChi
    ''' <summary>
    ''' Set to True only at the end of the Load handler. It keeps optView_DKDThi_CheckedChanged from
    ''' loading the grid before the form has finished loading.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' mHoc_ky through mPhong_hoc are copied from the tree in trvLopTinChi_Select. The single-class
    ''' print and delete handlers read these copies rather than the tree, so they reflect the node
    ''' that was last loaded.
    ''' </summary>
    Dim mHoc_ky As Integer = 0
    Dim mNam_hoc As String = ""
    Dim mLan_thi As Integer = 1
    Dim mID_mon_tc As Integer = 0
    Dim mID_lop_tc As Integer = 0
    Dim mID_mon As Integer = 0
    Dim mTen_mon As String = ""
    Dim mSo_tc As Integer = 0
    Dim mTen_lop_tc As String = ""
    Dim mPhong_hoc As String = ""
    ''' <summary>
    ''' Used only to read DanhSachThanhPhanChon in cmdPrint_KQTT_ItemClick.
    ''' </summary>
    Dim clsDiem As New Diem_Bussines
    ''' <summary>
    ''' Shared business object. trvLopTinChi_Select replaces it for the selected class, and each
    ''' multi-class print loop replaces it once per checked class. Delete, move and export therefore
    ''' use whichever instance was assigned last; before any assignment it is Nothing.
    ''' </summary>
    Dim clsLopTC As DanhSachLopTinChi_Bussines


    Private Sub lorlaVia_DanhSachSinhVienLopTinChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--Phân quyền sử dụng
        SetQuyenTruyCap(Nothing, Nothing, Nothing, cmdDelete)
        ' The name is upper-cased before comparing, so "admin" and "Admin" also reveal cmdZ, the
        ' flag recomputation command.
        If gobjUser.UserName.ToUpper = "ADMIN" Or gobjUser.UserName.ToUpper = "SUPPORT" Then
            cmdZ.Visible = True
        Else
            cmdZ.Visible = False
        End If
        Loader = True
    End Sub
    Private Sub lorlaVia_DanhSachSinhVienLopTinChi_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The angle of 90 degrees makes the gradient run vertically, from gBgColor1 at the top to
        ' gBgColor2 at the bottom of the whole client area. The brush is disposed straight after
        ' filling because each repaint creates a new one.
        Dim mgr As Brush = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(mgr, 0, 0, Me.Width, Me.Height)
        mgr.Dispose()
    End Sub
    ''' <summary>
    ''' Raised by the tree whenever a node is selected, and called directly after deletes, class
    ''' moves, imports and option changes to reload the grid.
    ''' </summary>
    Private Sub trvLopTinChi_Select() Handles trvLopTinChi.TreeNodeSelected_
        Me.Cursor = Cursors.WaitCursor
        Try
            mHoc_ky = trvLopTinChi.Hoc_ky
            mNam_hoc = trvLopTinChi.Nam_hoc
            mID_mon_tc = trvLopTinChi.ID_mon_tc
            mID_lop_tc = trvLopTinChi.ID_lop_tc
            mTen_mon = trvLopTinChi.Ten_mon
            mTen_lop_tc = trvLopTinChi.Ten_lop_tc
            mSo_tc = trvLopTinChi.So_hoc_trinh
            mPhong_hoc = trvLopTinChi.Phong_hoc
            ' A node without a credit subject id, for example a grouping node, clears the grid and
            ' shows a count of 0 instead of querying.
            If mID_mon_tc > 0 Then
                Dim ID_dv_khoa As String = gobjUser.ID_dv
                Dim Ky_phu As String = ""
                ' A new business object is built for each selection, keyed by subject and class id
                ' plus the user name and department. Danh_sach_sinh_vien on it returns the student
                ' table for that pair.
                clsLopTC = New DanhSachLopTinChi_Bussines(mID_mon_tc, mID_lop_tc, gobjUser.UserName, gobjUser.ID_phong)
                Dim dt As DataTable = clsLopTC.Danh_sach_sinh_vien()
                ' When the option is off, only rows with ID_bien_lai above zero stay visible. The
                ' filter sits on the table's DefaultView, which is the object bound below, so the
                ' grid and every handler that reads grvDanhSach.DataSource see the same filtered
                ' rows.
                If Not optView_DKDThi.Checked Then dt.DefaultView.RowFilter = "ID_bien_lai>0"
                grcDanhSach.DataSource = dt.DefaultView
                ' RowCount is read after binding, so the caption counts filtered rows. For
                ' example, 40 registrations of which 32 have ID_bien_lai above zero give "TỔNG SỐ
                ' SINH VIÊN: 32" while the option is off.
                grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSach.RowCount.ToString
            Else
                grcDanhSach.DataSource = Nothing
                grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the single-class student list: the grid's rows plus faculty, course and term columns,
    ''' rendered with the rptPLAN_DanhSachLopTinChi layout.
    ''' </summary>
    Private Sub cmdPrint_DanhSach_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DanhSach.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dtv As DataView
            ' The grid's DataSource is cast back to the DataView set in trvLopTinChi_Select. If
            ' nothing is bound, the Count call throws and the Catch shows the message.
            dtv = grvDanhSach.DataSource
            If dtv.Count = 0 Then Exit Sub
            Dim sTieude As String = "DANH SÁCH SINH VIÊN"
            Dim dmDanhMuc As New DanhMuc_Bussines
            ' Looks up the faculty linked through ID_khoa_nhap_diem of the tree's current subject.
            ' A subject with no match leaves Ten_khoa empty, and the rows keep their own Ten_khoa
            ' values.
            Dim SQL As String = "SELECT ID_mon,ID_khoa,sk.Ten_khoa FROM MARK_MonHoc mh LEFT JOIN STU_Khoa sk ON mh.ID_khoa_nhap_diem=sk.ID_khoa WHERE ID_mon=" & trvLopTinChi.ID_mon.ToString
            Dim dtTmp As DataTable = dmDanhMuc.DanhMuc_Load(SQL)
            Dim Ten_khoa As String = ""
            If dtTmp.Rows.Count > 0 Then Ten_khoa = dtTmp.Rows(0)("Ten_khoa").ToString
            Dim dt As New DataTable
            ' ToTable copies only the rows the view currently shows, so the columns added next go
            ' to a private copy and never reach the grid's table.
            dt = dtv.ToTable
            dt.Columns.Add("Khoa_hoc", GetType(Integer))
            dt.Columns.Add("Ten_mon", GetType(String))
            dt.Columns.Add("Ky_hieu", GetType(String))
            dt.Columns.Add("So_hoc_trinh", GetType(Double))
            dt.Columns.Add("Ten_lop_tc", GetType(String))
            dt.Columns.Add("Hoc_ky", GetType(String))
            dt.Columns.Add("Nam_hoc", GetType(String))
            For i = 0 To dt.Rows.Count - 1
                ' Assumes the student table already has a Ten_khoa column; only the added columns
                ' are created here.
                If Ten_khoa <> "" Then dt.Rows(i)("Ten_khoa") = Ten_khoa
                dt.Rows(i)("Khoa_hoc") = trvLopTinChi.Khoa_hoc
                ' Ten_mon from the tree holds three "|"-separated parts: name, code and credits.
                ' For "Name|CODE|3" the rows get "Name", "CODE" and 3. A value with fewer than
                ' three parts makes GetValue throw, and the Catch reports it.
                dt.Rows(i)("Ten_mon") = trvLopTinChi.Ten_mon.Split("|").GetValue(0)
                dt.Rows(i)("Ky_hieu") = trvLopTinChi.Ten_mon.Split("|").GetValue(1)
                dt.Rows(i)("So_hoc_trinh") = trvLopTinChi.Ten_mon.Split("|").GetValue(2)
                dt.Rows(i)("Ten_lop_tc") = trvLopTinChi.Ten_lop_tc
                dt.Rows(i)("Hoc_ky") = trvLopTinChi.Hoc_ky
                dt.Rows(i)("Nam_hoc") = trvLopTinChi.Nam_hoc
            Next
            ' The Using block disposes the viewer after its modal dialog closes. The trailing
            ' empty strings are unused subtitle slots for this layout.
            Using Rep As New lorlaVia_ReportView(gobjUser, "rptPLAN_DanhSachLopTinChi", dt.DefaultView, sTieude, "", "", "", "", "", "", False)
                Rep.ShowDialog(False, Nothing)
            End Using
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdExport_Click(sender As System.Object, e As System.EventArgs) Handles cmdExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The check is on the grid view's DataSource. After a node without a subject it is
            ' Nothing, and the message is shown instead of exporting.
            If grvDanhSach.DataSource IsNot Nothing Then
                ExportToExcel(grcDanhSach)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub FormatDataView_Main()
        Try
            grdDiemMain.Columns.Clear()
            ' The first column is an image column with no DataPropertyName, so it is unbound and
            ' stays empty unless filled elsewhere.
            Dim colTT As New DataGridViewImageColumn
            With colTT
                .Name = "imgLock"
                .HeaderText = "TT"
                .Width = 30
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colTT)

            Dim colNhom As New DataGridViewTextBoxColumn
            With colNhom
                .Name = "Nhom"
                .DataPropertyName = "Nhom"
                .HeaderText = "Nhóm"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' NullValue set to an empty string shows DBNull cells as blank rather than as the
                ' default null text. All columns are also read-only.
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colNhom)

            Dim colKy_hieu As New DataGridViewTextBoxColumn
            With colKy_hieu
                .Name = "Ky_hieu"
                .DataPropertyName = "Ky_hieu"
                .HeaderText = "Mã HP"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colKy_hieu)

            Dim colSo_tin_chi As New DataGridViewTextBoxColumn
            With colSo_tin_chi
                .Name = "So_tin_chi"
                .DataPropertyName = "So_tin_chi"
                .HeaderText = "Số TC"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colSo_tin_chi)

            Dim colMa_sv As New DataGridViewTextBoxColumn
            With colMa_sv
                .Name = "Ma_sv"
                .DataPropertyName = "Ma_sv"
                .HeaderText = "Mã SV"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colMa_sv)

            Dim colHoDem As New DataGridViewTextBoxColumn
            With colHoDem
                .Name = "Ho_dem"
                .DataPropertyName = "Ho_dem"
                .HeaderText = "Họ đệm"
                .Width = 130
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colHoDem)

            Dim colTen As New DataGridViewTextBoxColumn
            With colTen
                .Name = "Ten"
                .DataPropertyName = "Ten"
                .HeaderText = "Tên"
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colTen)

            Dim colNgay_sinh As New DataGridViewTextBoxColumn
            With colNgay_sinh
                .Name = "Ngay_sinh"
                .DataPropertyName = "Ngay_sinh"
                .HeaderText = "Ngày sinh"
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colNgay_sinh)

            Dim colTen_lop As New DataGridViewTextBoxColumn
            With colTen_lop
                .Name = "Ten_lop"
                .DataPropertyName = "Ten_lop"
                .HeaderText = "Lớp"
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colTen_lop)


            Dim colChuyen_nganh As New DataGridViewTextBoxColumn
            With colChuyen_nganh
                .Name = "Chuyen_nganh"
                .DataPropertyName = "Chuyen_nganh"
                .HeaderText = "Ngành"
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDiemMain.Columns.Add(colChuyen_nganh)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the attendance sheet for the class currently selected in the tree, using the
    ''' rpt_TORSATRA_MARK_BangDiemDanh layout.
    ''' </summary>
    Private Sub cmdPrint_DSDiemDanh_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSDiemDanh.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSach.DataSource IsNot Nothing Then
                ' A subject node can load a grid with a class id of 0. Printing needs a specific
                ' class, so the handler stops and resets the cursor itself, because Exit Sub skips
                ' the cursor reset at the end.
                If trvLopTinChi.ID_lop_tc = 0 Then
                    Thongbao("Bạn hãy chọn vào lớp cần in", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim sTieude As String = ""
                Dim sHe_DT As String = ""
                sTieude = "BẢNG ĐIỂM DANH"
                Dim dt As DataTable
                Dim dtv As DataView
                dtv = grvDanhSach.DataSource
                ' This sets the filter on the grid's own bound view, so it also changes what the
                ' grid shows. ToTable then copies only the kept rows.
                If Not optView_DKDThi.Checked Then dtv.RowFilter = "ID_bien_lai>0"
                dt = dtv.ToTable
                dt.Columns.Add("Ten_mon", GetType(String))
                dt.Columns.Add("Ky_hieu", GetType(String))
                dt.Columns.Add("So_tin_chi", GetType(String))
                dt.Columns.Add("Ten_lop_tc", GetType(String))
                dt.Columns.Add("Nhom", GetType(String))
                dt.Columns.Add("Ten_he", GetType(String))
                ' With no rows left after filtering, no report is opened and no message is shown.
                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        dt.Rows(i)("Ten_mon") = trvLopTinChi.Ten_mon.Split("|").GetValue(0)
                        dt.Rows(i)("Ky_hieu") = trvLopTinChi.Ten_mon.Split("|").GetValue(1)
                        dt.Rows(i)("So_tin_chi") = trvLopTinChi.Ten_mon.Split("|").GetValue(2)
                        dt.Rows(i)("Ten_lop_tc") = trvLopTinChi.Ten_lop_tc
                        ' Nhom is left empty in the single-class layout. The multi-class version
                        ' derives it from the class name.
                        dt.Rows(i)("Nhom") = ""
                        dt.Rows(i)("Ten_he") = trvLopTinChi.Ten_he
                    Next
                    ' Builds a title such as "BẢNG ĐIỂM DANH ĐỢT <period text> - HỌC PHẦN <subject
                    ' name> - LỚP <CLASS NAME>", then upper-cases all of it on the next line.
                    sTieude &= " ĐỢT " & trvLopTinChi.cmbKy_dang_ky.Text & " - HỌC PHẦN " & trvLopTinChi.Ten_mon.Split("|").GetValue(0) & " - LỚP " & trvLopTinChi.Ten_lop_tc.ToUpper
                    sTieude = sTieude.ToUpper
                    Using Rep As New lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_BangDiemDanh", dt.DefaultView, sTieude, sHe_DT, "", "", "", "", "", False)
                        Rep.ShowDialog(False, Nothing)
                    End Using
                End If
            Else
                Thongbao("Bạn phải chọn học phần trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prints the internship result sheet for the selected class with the
    ''' rpt_VELREREX_MARK_KetQuaThucTap layout, passing a title, a term label and five empty text
    ''' slots.
    ''' </summary>
    Private Sub cmdPrint_KQTT_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_KQTT.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grvDanhSach.DataSource IsNot Nothing Then
                If trvLopTinChi.ID_lop_tc = 0 Then
                    Thongbao("Bạn hãy chọn vào lớp cần in", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Dim sTieude As String, sThoi_gian As String, sChu_tri As String, sThu_ky As String, sHien_dien As String, sKhong_hien_dien As String, sVang_mat_cp As String
                If trvLopTinChi.ID_lop_tc.ToString <> "" Then
                    sTieude = "KẾT QUẢ THỰC TẬP"
                    ' When Ky_phu is set and Hoc_ky is 2, Nam_hoc is read as two four-digit years
                    ' at positions 0 and 5, and each is raised by one. A value "Y1-Y2" becomes
                    ' "(Y1+1)-(Y2+1)". IIf evaluates both branches, so these Substring calls run
                    ' even when Hoc_ky is not 2, and a Nam_hoc shorter than nine characters throws
                    ' either way.
                    If trvLopTinChi.Ky_phu Then
                        sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 2, "Học kỳ IA - Năm học: " & (CDbl(trvLopTinChi.Nam_hoc.Substring(0, 4)) + 1).ToString & "-" & (CDbl(trvLopTinChi.Nam_hoc.Substring(5, 4)) + 1).ToString, "Học kỳ IA - Năm học " & trvLopTinChi.Nam_hoc)
                    Else
                        ' Outside Ky_phu, a Hoc_ky of 1 gives "Học kỳ I" and any other value gives
                        ' "Học kỳ II", each followed by the school year unchanged.
                        sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 1, "Học kỳ I", "Học kỳ II") + " - Năm học " + trvLopTinChi.Nam_hoc
                    End If

                    sChu_tri = ""
                    sThu_ky = ""
                    sHien_dien = ""
                    sKhong_hien_dien = ""
                    sVang_mat_cp = ""
                Else
                    sTieude = "KẾT QUẢ THỰC TẬP"
                    If trvLopTinChi.Ky_phu Then
                        sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 2, "Học kỳ IA - Năm học: " & (CDbl(trvLopTinChi.Nam_hoc.Substring(0, 4)) + 1).ToString & "-" & (CDbl(trvLopTinChi.Nam_hoc.Substring(5, 4)) + 1).ToString, "Học kỳ IA - Năm học " & trvLopTinChi.Nam_hoc)
                    Else
                        sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 1, "Học kỳ I", "Học kỳ II") + " - Năm học " + trvLopTinChi.Nam_hoc
                    End If
                    sChu_tri = ""
                    sThu_ky = ""
                    sHien_dien = ""
                    sKhong_hien_dien = ""
                    sVang_mat_cp = ""
                End If


                Dim dtPoint As DataTable = clsDiem.DanhSachThanhPhanChon

                Dim dtv As DataView
                Dim dt As DataTable
                dtv = grvDanhSach.DataSource
                If Not optView_DKDThi.Checked Then dtv.RowFilter = "ID_bien_lai>0"
                ' As in the attendance print, the filter set here also stays on the grid's view
                ' after printing.
                dt = dtv.ToTable

                dt.Columns.Add("Khoa_hoc", GetType(String))
                dt.Columns.Add("Ten_mon", GetType(String))
                dt.Columns.Add("Ky_hieu", GetType(String))
                dt.Columns.Add("So_hoc_trinh", GetType(String))
                dt.Columns.Add("Ten_phong", GetType(String))
                dt.Columns.Add("Ngay_thi", GetType(String))
                dt.Columns.Add("Tong_tiet", GetType(String))
                dt.Columns.Add("Ngay_cham", GetType(String))
                dt.Columns.Add("Tong_SV", GetType(String))
                For i = 0 To dt.Rows.Count - 1
                    dt.Rows(i)("Khoa_hoc") = trvLopTinChi.Khoa_hoc.ToString
                    ' The subject cell combines name and code, for example "Name(CODE)" from
                    ' "Name|CODE|3". The code also goes in its own column.
                    dt.Rows(i)("Ten_mon") = trvLopTinChi.Ten_mon.Split("|").GetValue(0) & "(" & trvLopTinChi.Ten_mon.Split("|").GetValue(1) & ")"
                    dt.Rows(i)("Ky_hieu") = trvLopTinChi.Ten_mon.Split("|").GetValue(1)
                    dt.Rows(i)("So_hoc_trinh") = trvLopTinChi.Ten_mon.Split("|").GetValue(2)
                    dt.Rows(i)("Ten_phong") = ""
                    dt.Rows(i)("Ngay_thi") = ""
                    dt.Rows(i)("Tong_tiet") = ""
                    dt.Rows(i)("Ngay_cham") = ""
                    ' Every row carries the same total, taken from the filtered copy. Five kept
                    ' rows give "Tổng số sinh viên: 5" on each row.
                    dt.Rows(i)("Tong_SV") = "Tổng số sinh viên: " & dt.Rows.Count.ToString
                Next
                ' Clears any filter on the copy's DefaultView, so the report receives every row
                ' that was copied.
                dt.DefaultView.RowFilter = ""
                Using Rep As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_KetQuaThucTap", dt.DefaultView, sTieude, sThoi_gian, sChu_tri, sThu_ky, sHien_dien, sKhong_hien_dien, sVang_mat_cp, False)
                    Rep.ShowDialog(False, Nothing)
                End Using
            Else
                Thongbao("Bạn phải chọn học phần trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prints one internship result section per checked class and sends them together to a single
    ''' report viewer.
    ''' </summary>
    Private Sub cmdPrint_KQTT_Chon_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_KQTT_Chon.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If trvLopTinChi.dsID_lop_tc_checked <> "" Then
                ' The five checked-lists are split in parallel, and index i is expected to name
                ' the same class in each one. The loop runs over the class-id list, so a shorter
                ' companion list makes the indexing throw, which the Catch reports.
                Dim dsID_lop_tc() As String = Split(trvLopTinChi.dsID_lop_tc_checked, ",")
                Dim dsID_mon_tc() As String = Split(trvLopTinChi.dsID_mon_tc_checked, ",")
                Dim dsTen_lop_tc() As String = Split(trvLopTinChi.dsTen_lop_tc_checked, ",")
                Dim dsID_mon() As String = Split(trvLopTinChi.dsID_mon_checked, ",")
                Dim dsTen_mon() As String = Split(trvLopTinChi.dsTen_mon_checked, ",")
                Dim dt As DataTable
                Dim sTieude As String = ""
                Dim sThoi_gian As String = ""
                Dim sChu_tri As String = ""
                Dim sThu_ky As String = ""
                Dim sVang_mat_cp As String = ""
                Dim sHien_dien As String = ""
                Dim sKhong_hien_dien As String = ""
                Dim sNo_hoc_phi As String = ""
                Dim sTen_mon As String = ""
                Dim sTen_lop_tc As String = ""
                Dim dssTieude As New ArrayList
                Dim dssThoi_gian As New ArrayList
                Dim dssChu_tri As New ArrayList
                Dim dssThu_ky As New ArrayList
                Dim dssHien_dien As New ArrayList
                Dim dssKhong_hien_dien As New ArrayList
                Dim dssVang_mat_cp As New ArrayList
                Dim dssNo_hoc_phi As New ArrayList
                For i = 0 To dsID_lop_tc.Length - 1
                    ' Each checked class gets a fresh business object and a fresh student table.
                    ' This also replaces the shared clsLopTC, which later delete and move commands
                    ' reuse.
                    clsLopTC = New DanhSachLopTinChi_Bussines(dsID_mon_tc(i), dsID_lop_tc(i), gobjUser.UserName, gobjUser.ID_phong)
                    dt = clsLopTC.Danh_sach_sinh_vien()
                    If CDbl(dsID_lop_tc(i)) > 0 Then
                        sTieude = "KẾT QUẢ THỰC TẬP"
                        If trvLopTinChi.Ky_phu Then
                            ' Same term label rule as the single-class print, built from the
                            ' tree's term values rather than from the class being processed.
                            sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 2, "Học kỳ IA - Năm học: " & (CDbl(trvLopTinChi.Nam_hoc.Substring(0, 4)) + 1).ToString & "-" & (CDbl(trvLopTinChi.Nam_hoc.Substring(5, 4)) + 1).ToString, "Học kỳ IA - Năm học " & trvLopTinChi.Nam_hoc)
                        Else
                            sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 1, "Học kỳ I", "Học kỳ II") + " - Năm học " + trvLopTinChi.Nam_hoc
                        End If
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    Else
                        sTieude = "KẾT QUẢ THỰC TẬP"
                        If trvLopTinChi.Ky_phu Then
                            sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 2, "Học kỳ IA - Năm học: " & (CDbl(trvLopTinChi.Nam_hoc.Substring(0, 4)) + 1).ToString & "-" & (CDbl(trvLopTinChi.Nam_hoc.Substring(5, 4)) + 1).ToString, "Học kỳ IA - Năm học " & trvLopTinChi.Nam_hoc)
                        Else
                            sThoi_gian = IIf(trvLopTinChi.Hoc_ky = 1, "Học kỳ I", "Học kỳ II") + " - Năm học " + trvLopTinChi.Nam_hoc
                        End If
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    End If

                    Dim dv As DataView = dt.DefaultView
                    ' The filter goes on the freshly loaded table's view, not on the grid, so this
                    ' loop leaves the screen unchanged.
                    If Not optView_DKDThi.Checked Then dv.RowFilter = "ID_bien_lai>0"
                    dt = dv.ToTable
                    dt.Columns.Add("Khoa_hoc", GetType(String))
                    dt.Columns.Add("Ten_mon", GetType(String))
                    dt.Columns.Add("Ky_hieu", GetType(String))
                    dt.Columns.Add("So_hoc_trinh", GetType(String))
                    dt.Columns.Add("Ten_phong", GetType(String))
                    dt.Columns.Add("Ngay_thi", GetType(String))
                    dt.Columns.Add("Tong_tiet", GetType(String))
                    dt.Columns.Add("Ngay_cham", GetType(String))
                    dt.Columns.Add("Tong_SV", GetType(String))
                    For j = 0 To dt.Rows.Count - 1
                        dt.Rows(j)("Khoa_hoc") = trvLopTinChi.Khoa_hoc.ToString
                        ' In the multi-class layout the subject cell joins name and code with " -
                        ' ". For "Name|CODE|3" this gives "Name - CODE".
                        dt.Rows(j)("Ten_mon") = dsTen_mon(i).Split("|").GetValue(0) & " - " & dsTen_mon(i).Split("|").GetValue(1)
                        dt.Rows(j)("Ky_hieu") = dsTen_mon(i).Split("|").GetValue(1)
                        dt.Rows(j)("So_hoc_trinh") = dsTen_mon(i).Split("|").GetValue(2)
                        dt.Rows(j)("Ten_phong") = ""
                        dt.Rows(j)("Ngay_thi") = ""
                        dt.Rows(j)("Tong_tiet") = ""
                        dt.Rows(j)("Ngay_cham") = ""
                        dt.Rows(j)("Tong_SV") = "Tổng số sinh viên: " & dt.Rows.Count.ToString
                    Next
                    dt.DefaultView.RowFilter = ""
                    ' The ArrayLists are positional and are read by lorlaVia_ReportView in argument
                    ' order. The first receives the per-class views, the second the titles, the
                    ' third the time labels, and so on, one entry per class, whatever the list
                    ' names say.
                    dssTieude.Add(dt.DefaultView)
                    dssThoi_gian.Add(sTieude)
                    dssChu_tri.Add(sThoi_gian)
                    dssThu_ky.Add(sChu_tri)
                    dssHien_dien.Add(sThu_ky)
                    ' The last three lists receive empty strings so that every list has the same
                    ' number of entries as the view list.
                    dssKhong_hien_dien.Add("")
                    dssVang_mat_cp.Add("")
                    dssNo_hoc_phi.Add("")
                Next
                ' Only zero entries are checked here. The split of a non-empty string gives at
                ' least one element, so normally at least one class is present.
                If dssTieude.Count > 0 Then
                    Using Rep As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_KetQuaThucTap", dssTieude, dssThoi_gian, dssChu_tri, dssThu_ky, dssHien_dien, dssKhong_hien_dien, dssVang_mat_cp, dssNo_hoc_phi, False)
                        Rep.ShowDialog(False, Nothing)
                    End Using
                Else
                    Exit Sub
                End If
            Else
                Thongbao("Bạn phải chọn học phần trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prints attendance sheets for all checked classes into one rpt_TORSATRA_MARK_BangDiemDanh
    ''' report, each with its own title built from that class's subject and class name.
    ''' </summary>
    Private Sub cmdPrint_Chon_BTD_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_Chon_BTD.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If trvLopTinChi.dsID_lop_tc_checked <> "" Then
                Dim dsID_lop_tc() As String = Split(trvLopTinChi.dsID_lop_tc_checked, ",")
                Dim dsID_mon_tc() As String = Split(trvLopTinChi.dsID_mon_tc_checked, ",")
                Dim dsTen_lop_tc() As String = Split(trvLopTinChi.dsTen_lop_tc_checked, ",")
                Dim dsID_mon() As String = Split(trvLopTinChi.dsID_mon_checked, ",")
                Dim dsTen_mon() As String = Split(trvLopTinChi.dsTen_mon_checked, ",")
                Dim dt As DataTable
                Dim sTieude As String = ""
                Dim sThoi_gian As String = ""
                Dim sChu_tri As String = ""
                Dim sThu_ky As String = ""
                Dim sVang_mat_cp As String = ""
                Dim sHien_dien As String = ""
                Dim sKhong_hien_dien As String = ""
                Dim sNo_hoc_phi As String = ""
                Dim sTen_mon As String = ""
                Dim sTen_lop_tc As String = ""
                Dim dssTieude As New ArrayList
                Dim dssThoi_gian As New ArrayList
                Dim dssChu_tri As New ArrayList
                Dim dssThu_ky As New ArrayList
                Dim dssHien_dien As New ArrayList
                Dim dssKhong_hien_dien As New ArrayList
                Dim dssVang_mat_cp As New ArrayList
                Dim dssNo_hoc_phi As New ArrayList
                For i = 0 To dsID_lop_tc.Length - 1
                    clsLopTC = New DanhSachLopTinChi_Bussines(dsID_mon_tc(i), dsID_lop_tc(i), gobjUser.UserName, gobjUser.ID_phong)
                    dt = clsLopTC.Danh_sach_sinh_vien()
                    If CDbl(dsID_lop_tc(i)) > 0 Then
                        sTieude = "BẢNG ĐIỂM DANH"
                        ' Unlike the single-class title, only the class name is upper-cased here
                        ' and the whole title is not.
                        sTieude = sTieude & " ĐỢT " & trvLopTinChi.cmbKy_dang_ky.Text & " - HỌC PHẦN " & dsTen_mon(i).Split("|").GetValue(0) & " - LỚP " & dsTen_lop_tc(i).ToUpper
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    Else
                        sTieude = "BẢNG ĐIỂM DANH"
                        sTieude = sTieude & " ĐỢT " & trvLopTinChi.cmbKy_dang_ky.Text & " - HỌC PHẦN " & dsTen_mon(i).Split("|").GetValue(0) & " - LỚP " & dsTen_lop_tc(i).ToUpper
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    End If
                    Dim dv As DataView = dt.DefaultView
                    If Not optView_DKDThi.Checked Then dv.RowFilter = "ID_bien_lai>0"
                    dt = dv.ToTable
                    dt.Columns.Add("Ten_mon", GetType(String))
                    dt.Columns.Add("Ky_hieu", GetType(String))
                    dt.Columns.Add("So_tin_chi", GetType(String))
                    dt.Columns.Add("Ten_lop_tc", GetType(String))
                    dt.Columns.Add("Nhom", GetType(String))
                    dt.Columns.Add("Ten_he", GetType(String))
                    If dt.Rows.Count > 0 Then
                        For j = 0 To dt.Rows.Count - 1
                            dt.Rows(j)("Ten_mon") = dsTen_mon(i).Split("|").GetValue(0) & " - " & dsTen_mon(i).Split("|").GetValue(1)
                            dt.Rows(j)("Ky_hieu") = dsTen_mon(i).Split("|").GetValue(1)
                            dt.Rows(j)("So_tin_chi") = dsTen_mon(i).Split("|").GetValue(2)
                            dt.Rows(j)("Ten_lop_tc") = dsTen_lop_tc(i)
                            ' Nhom is the three characters that end one before the last character
                            ' of the class name. For a ten-character name this is Substring(6, 3),
                            ' positions 6 to 8. A class name shorter than four characters makes
                            ' Substring throw.
                            dt.Rows(j)("Nhom") = dsTen_lop_tc(i).Substring(dsTen_lop_tc(i).Length - 4, 3)
                            dt.Rows(j)("Ten_he") = trvLopTinChi.Ten_he
                        Next
                    End If
                    dssTieude.Add(dt.DefaultView)
                    dssThoi_gian.Add(sTieude)
                    dssChu_tri.Add(sThoi_gian)
                    dssThu_ky.Add(sChu_tri)
                    dssHien_dien.Add(sThu_ky)
                    dssKhong_hien_dien.Add("")
                    dssVang_mat_cp.Add("")
                    dssNo_hoc_phi.Add("")
                Next
                If dssTieude.Count > 0 Then
                    Using Rep As New lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_BangDiemDanh", dssTieude, dssThoi_gian, dssChu_tri, dssThu_ky, dssHien_dien, dssKhong_hien_dien, dssVang_mat_cp, dssNo_hoc_phi, False)
                        Rep.ShowDialog(False, Nothing)
                    End Using
                Else
                    Exit Sub
                End If
            Else
                Thongbao("Bạn hãy tích chọn các nhóm học phần.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes the checked students' registrations from the class loaded into mID_lop_tc, logs
    ''' their codes, and reloads the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If grvDanhSach.DataSource Is Nothing Then Exit Sub
        Dim sMa_sv As String = ""
        Dim dtv As DataView
        dtv = grvDanhSach.DataSource
        Dim bChon As Boolean = False

        For i = 0 To dtv.Count - 1
            ' Only rows visible in the filtered view are considered. Chon is the grid's check
            ' column, and optAll can set it for every visible row.
            If dtv(i)("Chon") Then
                ' Each deletion is a separate call with no confirmation prompt. A failure in one
                ' call leaves earlier rows deleted, and because this handler has no Catch the
                ' exception propagates.
                clsLopTC.Xoa_ESSDanhSachLopTinChi_Mon(dtv(i)("ID_sv").ToString, mID_lop_tc)
                ' Codes are collected as "A, B, " with a trailing separator, which is kept in the
                ' log text.
                sMa_sv &= dtv(i)("Ma_sv").ToString & ", "
                bChon = True
            End If
        Next
        If Not bChon Then
            Thongbao("Bạn hay chọn sinh viên cần xóa.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        If sMa_sv.Length > 0 Then
            sMa_sv = "Người dùng: " & gobjUser.UserName & "- Xóa đăng ký của sinh viên khỏi lớp TC: " & trvLopTinChi.Ten_lop_tc & ": " & sMa_sv
            SaveLog(LoaiSuKien.Them, sMa_sv)
        End If
        ' Reloads from the database so the deleted rows disappear and the caption count is
        ' updated.
        trvLopTinChi_Select()
    End Sub
    ''' <summary>
    ''' Sets Chon on every row of the current view to match optAll. Rows hidden by the ID_bien_lai
    ''' filter are left unchanged.
    ''' </summary>
    Private Sub optAll_CheckedChanged(sender As Object, e As EventArgs) Handles optAll.CheckedChanged
        Dim dtv As DataView
        dtv = grvDanhSach.DataSource
        If dtv IsNot Nothing Then
            For i = 0 To dtv.Count - 1
                dtv(i)("Chon") = optAll.Checked
            Next
        End If
    End Sub

    ''' <summary>
    ''' Exports the students of all checked classes to Excel through grdDiemMain, showing a
    ''' three-step progress bar. The outer Finally hides the bar and resets the cursor on every
    ''' path, including the early Exit Sub and errors.
    ''' </summary>
    Private Sub cmdExport_DSChon_Click(sender As System.Object, e As System.EventArgs) Handles cmdExport_DSChon.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Try
                If trvLopTinChi.dsID_lop_tc_checked <> "" Then
                    process_bar.Minimum = 0
                    process_bar.Maximum = 3
                    process_bar.Visible = True
                    ' One call returns the students of all checked classes for the tree's
                    ' registration period, using the comma-separated id list as it stands.
                    Dim dtLopTC_Chon = clsLopTC.HienThi_ESSDanhSachSinhVienLopTinChi_DanhSach_Chon(trvLopTinChi.Ky_dang_ky, trvLopTinChi.dsID_lop_tc_checked)
                    process_bar.Value = 1
                    If dtLopTC_Chon.Rows.Count > 0 Then
                        grdDiemMain.DataSource = dtLopTC_Chon.DefaultView
                        ' Bind first, then format: FormatDataView_Main clears whatever columns
                        ' binding produced and adds the bound columns that define the sheet's
                        ' layout.
                        FormatDataView_Main()
                        Dim gExcel As New ExportCommon
                        Dim lstHeader As New ArrayList
                        ' The two XlsCommon entries describe title rows 2 and 3, each spanning
                        ' cells A to H. The second row combines the term, the school year and the
                        ' selected value of the period combo.
                        Dim v = New XlsCommon("A2", "H2", "DANH SÁCH SINH VIÊN ĐĂNG KÝ HỌC PHẦN", New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular), Color.Black)
                        lstHeader.Add(v)
                        v = New XlsCommon("A3", "H3", "HỌC KỲ " & trvLopTinChi.Hoc_ky.ToString & " NĂM HỌC " & trvLopTinChi.Nam_hoc & " ĐỢT: " & trvLopTinChi.cmbKy_dang_ky.SelectedValue, New System.Drawing.Font("Times New Roman", 12, FontStyle.Regular), Color.Black)
                        lstHeader.Add(v)
                        process_bar.Value = 2
                        gExcel.ExportFromDataGridViewToExcel(grdDiemMain, lstHeader, 5, 1, "Arial", 10)
                        process_bar.Value = 3
                    Else
                        process_bar.Visible = False
                        Exit Sub
                    End If
                Else
                    Thongbao("Bạn hãy tích chọn các nhóm học phần.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        Finally
            process_bar.Visible = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid when the registration filter option changes, but only after Load has set
    ''' Loader.
    ''' </summary>
    Private Sub optView_DKDThi_CheckedChanged(sender As Object, e As EventArgs) Handles optView_DKDThi.CheckedChanged
        If Loader Then
            trvLopTinChi_Select()
        End If
    End Sub
    ''' <summary>
    ''' Prints the practice-group list for the loaded class through TorvoLor.ReportModel, with seven
    ''' columns whose widths sum to 495.
    ''' </summary>
    Private Sub cmdPrint_DS_TH_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DS_TH.ItemClick
        Try
            If grvDanhSach.DataSource Is Nothing Then Exit Sub
            Dim dtv As DataView
            dtv = grvDanhSach.DataSource
            If dtv.Count <= 0 Then Exit Sub
            Dim sTieude As String = ""
            Dim sThuchien As String = ""
            Dim sBoMon As String = ""
            Dim sMonHoc As String = ""
            ' With a class loaded the title names the group and sBoMon carries "LỚP TH :" plus the
            ' class name. Otherwise the title is generic and sBoMon stays empty.
            If mID_lop_tc > 0 Then
                sTieude = "DANH SÁCH SINH VIÊN NHÓM THỰC HÀNH TÍN CHỈ"
                sBoMon = "LỚP TH :" + trvLopTinChi.Ten_lop_tc.ToUpper
            Else
                sTieude = "DANH SÁCH SINH VIÊN HỌC PHẦN "
            End If

            If trvLopTinChi.Ky_phu Then
                sThuchien = IIf(trvLopTinChi.Hoc_ky = 2, "Học kỳ IA - Năm học: " & (CDbl(trvLopTinChi.Nam_hoc.Substring(0, 4)) + 1).ToString & "-" & (CDbl(trvLopTinChi.Nam_hoc.Substring(5, 4)) + 1).ToString, "Học kỳ IA - Năm học " & trvLopTinChi.Nam_hoc)
            Else
                sThuchien = IIf(trvLopTinChi.Hoc_ky = 1, "Học kỳ I", "Học kỳ II") + " - Năm học " + trvLopTinChi.Nam_hoc
            End If
            ' For mTen_mon "Name|CODE|3", mSo_tc 3 and no room, the text is "HP: NAME - MÃ HP:
            ' CODE - SỐ TC: 3 - " followed by sBoMon. With no class loaded, the line therefore
            ' ends in " - ".
            sMonHoc = ("HP: " + mTen_mon.Split("|").GetValue(0).ToString + " - Mã HP: " + mTen_mon.Split("|").GetValue(1).ToString + " - Số TC: " & mSo_tc & IIf(mPhong_hoc.Length > 0, " - Phòng: " & mPhong_hoc, "")).ToString.ToUpper + " - " + sBoMon.ToUpper

            ' The filter is applied to the grid's own view, so it stays on screen after printing.
            If Not optView_DKDThi.Checked Then dtv.RowFilter = "ID_bien_lai>0"
            ' The header is fetched for the user's unit and id, then Init runs, and only after
            ' that are the column cells added to HeaderTable. Each CellReport gives a caption, a
            ' width, the bound field and an optional format string.
            TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
            TorvoLor.ReportModel.Init()
            TorvoLor.ReportModel.HeaderTable.Add("STT", New TorvoLor.CellReport("STT", 30, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ma_sv", New TorvoLor.CellReport("Mã SV", 50, "Ma_sv", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ho_ten", New TorvoLor.CellReport("Họ và tên", 140, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            ' Birth dates are formatted as day/month/four-digit year. The STT and Ghi_chu cells
            ' have an empty field name.
            TorvoLor.ReportModel.HeaderTable.Add("Ngay_sinh", New TorvoLor.CellReport("Ngày sinh", 65, "Ngay_sinh", "{0:dd/MM/yyyy}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Gioi_tinh", New TorvoLor.CellReport("Giới tính", 80, "Gioi_tinh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ten_lop", New TorvoLor.CellReport("Lớp", 90, "Ten_lop", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ghi_chu", New TorvoLor.CellReport("Ghi chú", 40, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            Dim pageA4 As New TorvoLor.GarviLin_Report_Complex(PaperKind.A4, False, New Margins(45, 30, 30, 30), 40, sTieude, sThuchien, sMonHoc, sMonHoc, "", True, 9, 9, "", "")
            ' The report binds directly to the grid's filtered view, so it prints exactly the rows
            ' the grid shows.
            pageA4.DataSource = dtv
            TorvoLor.ReportModel.PrintXtraReport(pageA4, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the credit-class list with an extra major column, giving eight cells whose widths sum
    ''' to 645. The second header line names a supplementary exam session derived from today's
    ''' month.
    ''' </summary>
    Private Sub cmdPrint_DanhSach_TL_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DanhSach_TL.ItemClick
        Try
            If grvDanhSach.DataSource Is Nothing Then Exit Sub
            Dim dtv As DataView
            dtv = grvDanhSach.DataSource
            If dtv.Count <= 0 Then Exit Sub
            Dim sTieude As String = ""
            Dim sThuchien As String = ""
            Dim sBoMon As String = ""
            Dim sMonHoc As String = ""
            If mID_lop_tc > 0 Then
                sTieude = "DANH SÁCH SINH VIÊN LỚP TÍN CHỈ"
                sBoMon = "LỚP TÍN CHỈ :" + trvLopTinChi.Ten_lop_tc.ToUpper
            Else
                sTieude = "DANH SÁCH SINH VIÊN HỌC PHẦN "
            End If
            ' Months 5 to 10 give "10/" plus the current year, and any other month gives "4/" plus
            ' the current year. In month 7 this is "10/" plus this year; in months 11, 12 and 1 to
            ' 4 it is "4/" plus this year.
            sThuchien = "Kỳ thi phụ " & IIf(Date.Now.Month > 4 And Date.Now.Month <= 10, "10/" & Date.Now.Year.ToString, "4/" & Date.Now.Year.ToString)
            ' Unlike the practice-group print, the full mTen_mon string is used here, "|"
            ' separators included, and the code comes from the tree's Ky_hieu.
            sMonHoc = ("Học phần: " + mTen_mon + "         Mã HP: " + trvLopTinChi.Ky_hieu + "          Số tín chỉ: " & mSo_tc & IIf(mPhong_hoc.Length > 0, "-Phòng học: " & mPhong_hoc, "")).ToString

            If Not optView_DKDThi.Checked Then dtv.RowFilter = "ID_bien_lai>0"
            TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
            TorvoLor.ReportModel.Init()
            TorvoLor.ReportModel.HeaderTable.Add("STT", New TorvoLor.CellReport("STT", 30, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ma_sv", New TorvoLor.CellReport("Mã SV", 50, "Ma_sv", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ho_ten", New TorvoLor.CellReport("Họ và tên", 140, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ngay_sinh", New TorvoLor.CellReport("Ngày sinh", 65, "Ngay_sinh", "{0:dd/MM/yyyy}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Gioi_tinh", New TorvoLor.CellReport("Giới tính", 80, "Gioi_tinh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ten_lop", New TorvoLor.CellReport("Lớp", 90, "Ten_lop", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Chuyen_nganh", New TorvoLor.CellReport("C.Ngành", 150, "Chuyen_nganh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ghi_chu", New TorvoLor.CellReport("Ghi chú", 40, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            Dim pageA4 As New TorvoLor.GarviLin_Report_Complex(PaperKind.A4, False, New Margins(45, 30, 30, 30), 40, sTieude, sThuchien, sBoMon, sMonHoc, "", True, 9, 9, "", "")
            pageA4.DataSource = dtv
            TorvoLor.ReportModel.PrintXtraReport(pageA4, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as the credit-class list print, except that the title and the sBoMon label name
    ''' a practice group.
    ''' </summary>
    Private Sub cmdPrint_DS_TH_TL_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DS_TH_TL.ItemClick
        Try
            If grvDanhSach.DataSource Is Nothing Then Exit Sub
            Dim dtv As DataView
            dtv = grvDanhSach.DataSource
            If dtv.Count <= 0 Then Exit Sub
            Dim sTieude As String = ""
            Dim sThuchien As String = ""
            Dim sBoMon As String = ""
            Dim sMonHoc As String = ""
            If mID_lop_tc > 0 Then
                sTieude = "DANH SÁCH SINH VIÊN NHÓM THỰC HÀNH TÍN CHỈ"
                sBoMon = "NHÓM THỰC HÀNH :" + trvLopTinChi.Ten_lop_tc.ToUpper
            Else
                sTieude = "DANH SÁCH SINH VIÊN HỌC PHẦN "
            End If
            sThuchien = "Kỳ thi phụ " & IIf(Date.Now.Month > 4 And Date.Now.Month <= 10, "10/" & Date.Now.Year.ToString, "4/" & Date.Now.Year.ToString)
            sMonHoc = ("Học phần: " + mTen_mon + "         Mã HP: " + trvLopTinChi.Ky_hieu + "          Số tín chỉ: " & mSo_tc & IIf(mPhong_hoc.Length > 0, "-Phòng học: " & mPhong_hoc, "")).ToString

            If Not optView_DKDThi.Checked Then dtv.RowFilter = "ID_bien_lai>0"
            TorvoLor.ReportModel.GetReportHeader(gobjUser.ID_dv, gobjUser.UserID)
            TorvoLor.ReportModel.Init()
            TorvoLor.ReportModel.HeaderTable.Add("STT", New TorvoLor.CellReport("STT", 30, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ma_sv", New TorvoLor.CellReport("Mã SV", 50, "Ma_sv", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ho_ten", New TorvoLor.CellReport("Họ và tên", 140, "Ho_ten", "", DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ngay_sinh", New TorvoLor.CellReport("Ngày sinh", 65, "Ngay_sinh", "{0:dd/MM/yyyy}", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Gioi_tinh", New TorvoLor.CellReport("Giới tính", 80, "Gioi_tinh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ten_lop", New TorvoLor.CellReport("Lớp", 90, "Ten_lop", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Chuyen_nganh", New TorvoLor.CellReport("C.Ngành", 150, "Chuyen_nganh", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            TorvoLor.ReportModel.HeaderTable.Add("Ghi_chu", New TorvoLor.CellReport("Ghi chú", 40, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All, 0))
            Dim pageA4 As New TorvoLor.GarviLin_Report_Complex(PaperKind.A4, False, New Margins(45, 30, 30, 30), 40, sTieude, sThuchien, sBoMon, sMonHoc, "", True, 9, 9, "", "")
            pageA4.DataSource = dtv
            TorvoLor.ReportModel.PrintXtraReport(pageA4, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Multi-class internship result print whose term label is the supplementary exam session
    ''' computed from today's month instead of the tree's school year.
    ''' </summary>
    Private Sub cmdPrint_KQTT_Chon_TL_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_KQTT_Chon_TL.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If trvLopTinChi.dsID_lop_tc_checked <> "" Then
                Dim dsID_lop_tc() As String = Split(trvLopTinChi.dsID_lop_tc_checked, ",")
                Dim dsID_mon_tc() As String = Split(trvLopTinChi.dsID_mon_tc_checked, ",")
                Dim dsTen_lop_tc() As String = Split(trvLopTinChi.dsTen_lop_tc_checked, ",")
                Dim dsID_mon() As String = Split(trvLopTinChi.dsID_mon_checked, ",")
                Dim dsTen_mon() As String = Split(trvLopTinChi.dsTen_mon_checked, ",")
                Dim dt As DataTable
                Dim sTieude As String = ""
                Dim sThoi_gian As String = ""
                Dim sChu_tri As String = ""
                Dim sThu_ky As String = ""
                Dim sVang_mat_cp As String = ""
                Dim sHien_dien As String = ""
                Dim sKhong_hien_dien As String = ""
                Dim sNo_hoc_phi As String = ""
                Dim sTen_mon As String = ""
                Dim sTen_lop_tc As String = ""
                Dim dssTieude As New ArrayList
                Dim dssThoi_gian As New ArrayList
                Dim dssChu_tri As New ArrayList
                Dim dssThu_ky As New ArrayList
                Dim dssHien_dien As New ArrayList
                Dim dssKhong_hien_dien As New ArrayList
                Dim dssVang_mat_cp As New ArrayList
                Dim dssNo_hoc_phi As New ArrayList
                For i = 0 To dsID_lop_tc.Length - 1
                    clsLopTC = New DanhSachLopTinChi_Bussines(dsID_mon_tc(i), dsID_lop_tc(i), gobjUser.UserName, gobjUser.ID_phong)
                    dt = clsLopTC.Danh_sach_sinh_vien()
                    If CDbl(dsID_lop_tc(i)) > 0 Then
                        sTieude = "KẾT QUẢ THỰC TẬP"
                        ' The session label depends only on the current month, so every class in
                        ' one run gets the same text.
                        sThoi_gian = "Kỳ thi phụ " & IIf(Date.Now.Month > 4 And Date.Now.Month <= 10, "10/" & Date.Now.Year.ToString, "4/" & Date.Now.Year.ToString)
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    Else
                        sTieude = "KẾT QUẢ THỰC TẬP"
                        sThoi_gian = "Kỳ thi phụ " & IIf(Date.Now.Month > 4 And Date.Now.Month <= 10, "10/" & Date.Now.Year.ToString, "4/" & Date.Now.Year.ToString)
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    End If

                    Dim dv As DataView = dt.DefaultView
                    If Not optView_DKDThi.Checked Then dv.RowFilter = "ID_bien_lai>0"
                    dt = dv.ToTable
                    dt.Columns.Add("Khoa_hoc", GetType(String))
                    dt.Columns.Add("Ten_mon", GetType(String))
                    dt.Columns.Add("Ky_hieu", GetType(String))
                    dt.Columns.Add("So_hoc_trinh", GetType(String))
                    dt.Columns.Add("Ten_phong", GetType(String))
                    dt.Columns.Add("Ngay_thi", GetType(String))
                    dt.Columns.Add("Tong_tiet", GetType(String))
                    dt.Columns.Add("Ngay_cham", GetType(String))
                    dt.Columns.Add("Tong_SV", GetType(String))
                    For j = 0 To dt.Rows.Count - 1
                        dt.Rows(j)("Khoa_hoc") = trvLopTinChi.Khoa_hoc.ToString
                        dt.Rows(j)("Ten_mon") = dsTen_mon(i).Split("|").GetValue(0) & " - " & dsTen_mon(i).Split("|").GetValue(1)
                        dt.Rows(j)("Ky_hieu") = dsTen_mon(i).Split("|").GetValue(1)
                        dt.Rows(j)("So_hoc_trinh") = dsTen_mon(i).Split("|").GetValue(2)
                        dt.Rows(j)("Ten_phong") = ""
                        dt.Rows(j)("Ngay_thi") = ""
                        dt.Rows(j)("Tong_tiet") = ""
                        dt.Rows(j)("Ngay_cham") = ""
                        dt.Rows(j)("Tong_SV") = "Tổng số sinh viên: " & dt.Rows.Count.ToString
                    Next
                    dt.DefaultView.RowFilter = ""
                    dssTieude.Add(dt.DefaultView)
                    dssThoi_gian.Add(sTieude)
                    dssChu_tri.Add(sThoi_gian)
                    dssThu_ky.Add(sChu_tri)
                    dssHien_dien.Add(sThu_ky)
                    dssKhong_hien_dien.Add("")
                    dssVang_mat_cp.Add("")
                    dssNo_hoc_phi.Add("")
                Next
                If dssTieude.Count > 0 Then
                    Using Rep As New lorlaVia_ReportView(gobjUser, "rpt_VELREREX_MARK_KetQuaThucTap", dssTieude, dssThoi_gian, dssChu_tri, dssThu_ky, dssHien_dien, dssKhong_hien_dien, dssVang_mat_cp, dssNo_hoc_phi, False)
                        Rep.ShowDialog(False, Nothing)
                    End Using
                Else
                    Exit Sub
                End If
            Else
                Thongbao("Bạn phải chọn học phần trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Multi-class attendance print in which each whole title is upper-cased, and the slot after
    ''' the title is set to an empty string for each class.
    ''' </summary>
    Private Sub cmdPrint_Chon_BTD_TL_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_Chon_BTD_TL.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If trvLopTinChi.dsID_lop_tc_checked <> "" Then
                Dim dsID_lop_tc() As String = Split(trvLopTinChi.dsID_lop_tc_checked, ",")
                Dim dsID_mon_tc() As String = Split(trvLopTinChi.dsID_mon_tc_checked, ",")
                Dim dsTen_lop_tc() As String = Split(trvLopTinChi.dsTen_lop_tc_checked, ",")
                Dim dsID_mon() As String = Split(trvLopTinChi.dsID_mon_checked, ",")
                Dim dsTen_mon() As String = Split(trvLopTinChi.dsTen_mon_checked, ",")
                Dim dt As DataTable
                Dim sTieude As String = ""
                Dim sThoi_gian As String = ""
                Dim sChu_tri As String = ""
                Dim sThu_ky As String = ""
                Dim sVang_mat_cp As String = ""
                Dim sHien_dien As String = ""
                Dim sKhong_hien_dien As String = ""
                Dim sNo_hoc_phi As String = ""
                Dim sTen_mon As String = ""
                Dim sTen_lop_tc As String = ""
                Dim dssTieude As New ArrayList
                Dim dssThoi_gian As New ArrayList
                Dim dssChu_tri As New ArrayList
                Dim dssThu_ky As New ArrayList
                Dim dssHien_dien As New ArrayList
                Dim dssKhong_hien_dien As New ArrayList
                Dim dssVang_mat_cp As New ArrayList
                Dim dssNo_hoc_phi As New ArrayList
                For i = 0 To dsID_lop_tc.Length - 1

                    clsLopTC = New DanhSachLopTinChi_Bussines(dsID_mon_tc(i), dsID_lop_tc(i), gobjUser.UserName, gobjUser.ID_phong)
                    dt = clsLopTC.Danh_sach_sinh_vien()
                    If CDbl(dsID_lop_tc(i)) > 0 Then
                        sTieude = "BẢNG ĐIỂM DANH"
                        sTieude = sTieude & " ĐỢT " & trvLopTinChi.cmbKy_dang_ky.Text & " - HỌC PHẦN " & dsTen_mon(i).Split("|").GetValue(0) & " - LỚP " & dsTen_lop_tc(i)
                        sTieude = sTieude.ToUpper
                        sThoi_gian = ""
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    Else
                        sTieude = "BẢNG ĐIỂM DANH"
                        sTieude = sTieude & " ĐỢT " & trvLopTinChi.cmbKy_dang_ky.Text & " - HỌC PHẦN " & dsTen_mon(i).Split("|").GetValue(0) & " - LỚP " & dsTen_lop_tc(i)
                        sTieude = sTieude.ToUpper
                        sThoi_gian = ""
                        sChu_tri = ""
                        sThu_ky = ""
                        sHien_dien = ""
                        sKhong_hien_dien = ""
                        sVang_mat_cp = ""
                    End If
                    Dim dv As DataView = dt.DefaultView
                    If Not optView_DKDThi.Checked Then dv.RowFilter = "ID_bien_lai>0"
                    dt = dv.ToTable
                    dt.Columns.Add("Ten_mon", GetType(String))
                    dt.Columns.Add("Ky_hieu", GetType(String))
                    dt.Columns.Add("So_tin_chi", GetType(String))
                    dt.Columns.Add("Ten_lop_tc", GetType(String))
                    dt.Columns.Add("Nhom", GetType(String))
                    dt.Columns.Add("Ten_he", GetType(String))
                    If dt.Rows.Count > 0 Then
                        For j = 0 To dt.Rows.Count - 1
                            dt.Rows(j)("Ten_mon") = dsTen_mon(i).Split("|").GetValue(0) & " - " & dsTen_mon(i).Split("|").GetValue(1)
                            dt.Rows(j)("Ky_hieu") = dsTen_mon(i).Split("|").GetValue(1)
                            dt.Rows(j)("So_tin_chi") = dsTen_mon(i).Split("|").GetValue(2)
                            dt.Rows(j)("Ten_lop_tc") = dsTen_lop_tc(i)
                            ' Same three-character group rule as the other attendance print: the
                            ' characters end one before the last character of the class name.
                            dt.Rows(j)("Nhom") = dsTen_lop_tc(i).Substring(dsTen_lop_tc(i).Length - 4, 3)
                            dt.Rows(j)("Ten_he") = trvLopTinChi.Ten_he
                        Next
                    End If
                    dssTieude.Add(dt.DefaultView)
                    dssThoi_gian.Add(sTieude)
                    dssChu_tri.Add(sThoi_gian)
                    dssThu_ky.Add(sChu_tri)
                    dssHien_dien.Add(sThu_ky)
                    dssKhong_hien_dien.Add("")
                    dssVang_mat_cp.Add("")
                    dssNo_hoc_phi.Add("")
                Next
                If dssTieude.Count > 0 Then
                    Using Rep As New lorlaVia_ReportView(gobjUser, "rpt_TORSATRA_MARK_BangDiemDanh", dssTieude, dssThoi_gian, dssChu_tri, dssThu_ky, dssHien_dien, dssKhong_hien_dien, dssVang_mat_cp, dssNo_hoc_phi, False)
                        Rep.ShowDialog(False, Nothing)
                    End Using
                Else
                    Exit Sub
                End If
            Else
                Thongbao("Bạn hãy tích chọn các nhóm học phần.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Moves the checked students to other classes: it collects their ids, opens
    ''' lorlaVia_DanhSachLopTinChi_New, and on success cancels their registration in the current
    ''' class.
    ''' </summary>
    Private Sub cmdChuyen_lop_Click(sender As System.Object, e As System.EventArgs) Handles cmdChuyen_lop.Click
        If grvDanhSach.DataSource Is Nothing Then Exit Sub
        Dim sMa_sv As String = ""
        Dim dtv As DataView
        dtv = grvDanhSach.DataSource
        Dim bChon As Boolean = False
        Dim sDS_ID_sv As String = ""
        Dim dtLop_Chon As DataTable = trvLopTinChi.dtLopTC_Chon
        ' Clears Chon on the tree's class table before it is handed to the dialog. The dialog
        ' receives the table itself, not a copy.
        If Not dtLop_Chon Is Nothing Then
            For i = 0 To dtLop_Chon.Rows.Count - 1
                dtLop_Chon.Rows(i)("Chon") = False
            Next
        End If
        For i = 0 To dtv.Count - 1
            If dtv(i)("Chon") Then
                sDS_ID_sv &= dtv(i)("ID_sv").ToString & ","
                sMa_sv &= dtv(i)("Ma_sv").ToString & ", "
                bChon = True
            End If
        Next
        If Not bChon Then
            Thongbao("Bạn hãy chọn sinh viên cần chuyển lớp.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' Drops the trailing comma, so "12,34," becomes "12,34". At least one id exists here,
        ' because the handler already exited when none were checked.
        sDS_ID_sv = sDS_ID_sv.Substring(0, sDS_ID_sv.Length - 1)
        Dim frm As New lorlaVia_DanhSachLopTinChi_New(sDS_ID_sv, dtLop_Chon)
        frm.ShowDialog()
        ' The dialog signals success by setting Tag to 1. Any other value leaves the current
        ' registrations in place, but the grid is still reloaded below.
        If frm.Tag = 1 Then
            'Thực hiện hủy đăng ký của SV trong ds lớp tín chỉ
            For i = 0 To sDS_ID_sv.Split(",").Length - 1
                ' Each id is converted with CInt and cancelled in mID_lop_tc, the class loaded
                ' into the grid, with the flag True.
                clsLopTC.CapNhat_HuyDangKyHocPhan(CInt(sDS_ID_sv.Split(",").GetValue(i)), mID_lop_tc, True)
            Next
            If sMa_sv.Length > 0 Then
                sMa_sv = "Người dùng: " & gobjUser.UserName & "- Chuyển đăng ký của SV từ lớp TC: " & trvLopTinChi.Ten_lop_tc & ": " & sMa_sv
                SaveLog(LoaiSuKien.Them, sMa_sv)
            End If
            Thongbao("Chuyển lớp tín chỉ thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
        trvLopTinChi_Select()
    End Sub
    ''' <summary>
    ''' Prints one student-list section per checked class in the rptPLAN_DanhSachLopTinChi layout.
    ''' </summary>
    Private Sub cmdPrint_DSLTC_Multi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint_DSLTC_Multi.ItemClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If trvLopTinChi.dsID_lop_tc_checked <> "" Then
                Dim dsID_lop_tc() As String = Split(trvLopTinChi.dsID_lop_tc_checked, ",")
                Dim dsID_mon_tc() As String = Split(trvLopTinChi.dsID_mon_tc_checked, ",")
                Dim dsTen_lop_tc() As String = Split(trvLopTinChi.dsTen_lop_tc_checked, ",")
                Dim dsID_mon() As String = Split(trvLopTinChi.dsID_mon_checked, ",")
                Dim dsTen_mon() As String = Split(trvLopTinChi.dsTen_mon_checked, ",")
                Dim dt As DataTable
                Dim sTieude As String = ""
                Dim sThoi_gian As String = ""
                Dim sChu_tri As String = ""
                Dim sThu_ky As String = ""
                Dim sVang_mat_cp As String = ""
                Dim sHien_dien As String = ""
                Dim sKhong_hien_dien As String = ""
                Dim sNo_hoc_phi As String = ""
                Dim sTen_mon As String = ""
                Dim sTen_lop_tc As String = ""
                Dim dssTieude As New ArrayList
                Dim dssThoi_gian As New ArrayList
                Dim dssChu_tri As New ArrayList
                Dim dssThu_ky As New ArrayList
                Dim dssHien_dien As New ArrayList
                Dim dssKhong_hien_dien As New ArrayList
                Dim dssVang_mat_cp As New ArrayList
                Dim dssNo_hoc_phi As New ArrayList
                For i = 0 To dsID_lop_tc.Length - 1
                    clsLopTC = New DanhSachLopTinChi_Bussines(dsID_mon_tc(i), dsID_lop_tc(i), gobjUser.UserName, gobjUser.ID_phong)
                    dt = clsLopTC.Danh_sach_sinh_vien()

                    Dim dt_ As New DataTable
                    ' Copy keeps every loaded row. This print applies no ID_bien_lai filter, so
                    ' optView_DKDThi does not affect it.
                    dt_ = dt.Copy
                    dt_.Columns.Add("Khoa_hoc", GetType(String))
                    dt_.Columns.Add("Ten_mon", GetType(String))
                    dt_.Columns.Add("Ky_hieu", GetType(String))
                    ' So_hoc_trinh is typed Double here, so the credits part of each subject
                    ' string is converted when assigned, and a non-numeric part throws.
                    dt_.Columns.Add("So_hoc_trinh", GetType(Double))
                    dt_.Columns.Add("Ten_lop_tc", GetType(String))
                    dt_.Columns.Add("Hoc_ky", GetType(String))
                    dt_.Columns.Add("Nam_hoc", GetType(String))
                    For j = 0 To dt_.Rows.Count - 1
                        dt_.Rows(j)("Khoa_hoc") = trvLopTinChi.Khoa_hoc.ToString
                        dt_.Rows(j)("Ten_mon") = dsTen_mon(i).Split("|").GetValue(0)
                        dt_.Rows(j)("Ky_hieu") = dsTen_mon(i).Split("|").GetValue(1)
                        dt_.Rows(j)("So_hoc_trinh") = dsTen_mon(i).Split("|").GetValue(2)
                        dt_.Rows(j)("Ten_lop_tc") = dsTen_lop_tc(i).ToString
                        dt_.Rows(j)("Hoc_ky") = trvLopTinChi.Hoc_ky
                        dt_.Rows(j)("Nam_hoc") = trvLopTinChi.Nam_hoc
                    Next

                    sTieude = "DANH SÁCH SINH VIÊN"
                    sThoi_gian = ""
                    sChu_tri = ""
                    sThu_ky = ""
                    sHien_dien = ""
                    sKhong_hien_dien = ""
                    sVang_mat_cp = ""
                    dt_.DefaultView.RowFilter = ""
                    dssTieude.Add(dt_.DefaultView)
                    dssThoi_gian.Add(sTieude)
                    dssChu_tri.Add(sThoi_gian)
                    dssThu_ky.Add(sChu_tri)
                    dssHien_dien.Add(sThu_ky)
                    dssKhong_hien_dien.Add("")
                    dssVang_mat_cp.Add("")
                    dssNo_hoc_phi.Add("")
                Next
                If dssTieude.Count > 0 Then
                    Using Rep As New lorlaVia_ReportView(gobjUser, "rptPLAN_DanhSachLopTinChi", dssTieude, dssThoi_gian, dssChu_tri, dssThu_ky, dssHien_dien, dssKhong_hien_dien, dssVang_mat_cp, dssNo_hoc_phi, False)
                        Rep.ShowDialog(False, Nothing)
                    End Using
                Else
                    Exit Sub
                End If
            Else
                Thongbao("Bạn phải chọn học phần trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdImport_Click(sender As System.Object, e As System.EventArgs) Handles cmdImport.Click
        ' Import needs a specific class. After the import dialog reports success through Tag = 1,
        ' the grid is reloaded.
        If trvLopTinChi.ID_lop_tc > 0 Then
            Dim frm As New lorlaVia_NhapDanhSachLopTinChi_NhapExcel(trvLopTinChi.ID_lop_tc, trvLopTinChi.Ky_dang_ky)
            frm.ShowDialog()
            If frm.Tag = 1 Then

                trvLopTinChi_Select()
            End If
        Else
            Thongbao("Bạn hãy chọn lớp tín chỉ cần nhập danh sách", MsgBoxStyle.Information, "Nhập dữ liệu sinh viên lớp tín chỉ", ContentAlignment.MiddleCenter)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes Hoc_lai, Cai_thien and Mien_giam_hp for every active registration of the selected
    ''' registration period, using earlier score rows and earlier registrations of the same subject.
    ''' </summary>
    Private Sub cmdZ_Click(sender As System.Object, e As System.EventArgs) Handles cmdZ.Click
        Dim frm As New ESSUtility.lorlaVia_ProgressBar
        Try
            ' The period comes from the combo's selected value. Single quotes in Nam_hoc are
            ' doubled so the text fits inside the SQL literals below.
            Dim Ky_dang_ky As Integer = CInt(trvLopTinChi.cmbKy_dang_ky.SelectedValue)
            Dim sNam_hoc As String = Replace(trvLopTinChi.Nam_hoc, "'", "''")
            ' Returns one row per active registration in the period, meaning Rut_bot_hoc_phan and
            ' Huy_dang_ky are both 0. Dem is the number of active registrations the same student
            ' had for the same subject in earlier periods, or 0 when there were none.
            Dim Sql As String = "select distinct ID,mtc.ID_mon,ds.ID_sv, isnull(Ky_cu.Dem,0) Dem " & _
            " from PLAN_MonTinChi_TC mtc " & _
            " INNER JOIN PLAN_LopTinChi_TC ltc ON mtc.ID_mon_tc = ltc.ID_mon_tc " & _
            " INNER JOIN STU_DanhSachLopTinChi ds ON ltc.ID_lop_tc = ds.ID_lop_tc " & _
            " LEFT JOIN " & _
            " ( " & _
            "    select mtc.ID_mon,ds.ID_sv,count(ID) Dem " & _
            " from PLAN_MonTinChi_TC mtc " & _
            "    INNER JOIN PLAN_LopTinChi_TC ltc ON mtc.ID_mon_tc = ltc.ID_mon_tc " & _
            "    INNER JOIN STU_DanhSachLopTinChi ds ON ltc.ID_lop_tc = ds.ID_lop_tc " & _
            "    where(Rut_bot_hoc_phan = 0 And Huy_dang_ky = 0 And Ky_dang_ky < " & Ky_dang_ky & ") " & _
            "   GROUP BY ID_mon,ds.ID_sv " & _
            " ) Ky_cu on Ky_cu.ID_sv = ds.ID_sv and Ky_cu.ID_mon = mtc.ID_mon " & _
            " where Rut_bot_hoc_phan =0 and Huy_dang_ky =0 and Ky_dang_ky = " & Ky_dang_ky
            Dim dmDanhMuc As New DanhMuc_Bussines
            Dim dt As DataTable = dmDanhMuc.LoadDanhMuc(Sql)
            ' Both progress bar maxima equal the row count. Show receives the processed count and
            ' the remaining count on each pass.
            frm.Master_Max = dt.Rows.Count
            frm.Slave_Max = dt.Rows.Count
            Dim dsChuaHoanThanh As String = "#"
            For i = 0 To dt.Rows.Count - 1
                Dim sql_Kiem_Tra As String = "select ID_diem  from MARK_Diem_TC d " & _
              " where ((Hoc_ky=1 and Nam_hoc ='" & sNam_hoc & "') or Nam_hoc <'" & sNam_hoc & "') "
                ' When Hoc_ky is 2, earlier score rows are those from semester 1 of the same
                ' school year or from an earlier school year. Otherwise any row with a school year
                ' up to and including this one counts. Both tests compare Nam_hoc as text.
                If trvLopTinChi.Hoc_ky = 2 Then
                    sql_Kiem_Tra = "select ID_diem from MARK_Diem_TC d " & _
               " where ((Hoc_ky=1 and Nam_hoc ='" & sNam_hoc & "') or Nam_hoc <'" & sNam_hoc & "') "
                Else
                    'Giảm bớt điều kiện trả điểm đúng hạn cho SV
                    sql_Kiem_Tra = "select ID_diem from MARK_Diem_TC d " & _
             " where  (Nam_hoc <='" & sNam_hoc & "') "

                End If
                ' The score check is narrowed to this row's subject and student.
                sql_Kiem_Tra += " AND ID_mon=" & dt.Rows(i)("ID_mon") & " AND ID_sv=" & dt.Rows(i)("ID_sv")
                Dim dtKT As DataTable = dmDanhMuc.LoadDanhMuc(sql_Kiem_Tra)
                frm.Show(i, dt.Rows.Count - i, "Tiến trình thực hiện")
                ' With an earlier score row, Hoc_lai is set to 1. Without one, Dem above zero
                ' still sets Hoc_lai to 1 and records the registration id. With neither,
                ' Mien_giam_hp is set to 1. Cai_thien is set to 0 in all three cases.
                If dtKT.Rows.Count > 0 Then
                    dmDanhMuc.Execute("update STU_DanhSachLopTinChi set Hoc_lai = 1,Cai_thien = 0,Mien_giam_hp=0 WHERE ID=" & dt.Rows(i)("ID"))
                Else
                    If dt.Rows(i)("Dem") > 0 Then
                        dmDanhMuc.Execute("update STU_DanhSachLopTinChi set Hoc_lai = 1,Cai_thien = 0,Mien_giam_hp=0 WHERE ID=" & dt.Rows(i)("ID"))
                        ' Ids are collected between "#" marks, so ids 15 and 27 give "#15#27#".
                        ' The string is shown only when at least one id was added.
                        dsChuaHoanThanh &= dt.Rows(i)("ID") & "#"
                    Else
                        dmDanhMuc.Execute("update STU_DanhSachLopTinChi set Hoc_lai=0,Cai_thien = 0,Mien_giam_hp=1 WHERE ID=" & dt.Rows(i)("ID"))
                    End If
                End If
            Next
            frm.Close()
            If dsChuaHoanThanh <> "#" Then
                Thongbao(dsChuaHoanThanh, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Thongbao("Lỗi " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
