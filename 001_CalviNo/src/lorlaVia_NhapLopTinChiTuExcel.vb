' Imports rows of an Excel worksheet into credit subjects, credit class sections and student
' enrolments for the registration term held by the MonTinChi_Bussines object passed to ShowDialog.
' ShowDialog stores that object before the form loads, and Load reads it, fills the combos and
' lookup tables, and finally sets Loader so the combo handlers start to respond. Opening a
' workbook lists its sheets through OLE DB; choosing a sheet copies its rows into a fixed
' seven-column table shown in grdViewDaTa, which cmdFontFile may convert in place. cmdSave walks
' that table in groups of subject, credits and section-name prefix, creating missing subjects,
' curriculum links, credit subjects and sections, then enrolling each student. Every subject and
' section created is inserted through mclsMonTC and also appended to its in-memory lists, so later
' rows of the same import find it instead of inserting it again.
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports ESS
Imports ESS.Bussines
Imports ESS.EnumNConst
Imports ESS.Objects
Imports CalviNo.mdlCommon
Public Class lorlaVia_NhapLopTinChiTuExcel
    ''' <summary>
    ''' Credit subjects of the current registration term, with their sections in dsLopTinChi. Its
    ''' Tim_idx, Tim_lop_tc_idx and Tim_lop_th_tc_idx lookups return -1 when nothing matches, and
    ''' the import code treats a negative index as "create it".
    ''' </summary>
    Private mclsMonTC As MonTinChi_Bussines
    Private mKy_dang_ky As Integer
    ''' <summary>
    ''' False until Load has finished, and cleared again while a sheet is being rebound. The sheet,
    ''' cohort and term combo handlers exit at once while it is False, so filling combos in code
    ''' does not start database reads.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Full path of the workbook picked in cmdOpen_Click. While it is blank, choosing a sheet reads
    ''' nothing.
    ''' </summary>
    Private xlsFileName As String = ""
    Private clsCTDT As ChuongTrinhDaoTao_Bussines
    Private clsDiem As New Diem_Bussines
    Private dt As DataTable
    Private clsMon As New MonHoc_Bussines
    ''' <summary>
    ''' Subject list loaded once in Load. cmdSave falls back to it through Tim_ID_mon when the
    ''' per-row database lookup returned no subject.
    ''' </summary>
    Private dtMon As DataTable
    Private clsPhong As New PhongHoc_Bussines
    Private dtPhong As DataTable
    Private clsGV As New GiaoVien_Bussines
    Private dtGiaoVien As DataTable
    ''' <summary>
    ''' Built in Load with the term's number. ThemMoi_ESSlop_tin_chi creates its own local
    ''' Scheduling_Bussines and does not use this field.
    ''' </summary>
    Private plan As Scheduling_Bussines
    ''' <summary>
    ''' Used by cmdSave to test whether a student is already in a section and to add the enrolment
    ''' row.
    ''' </summary>
    Private clsLTC As DanhSachLopTinChi_Bussines
    ''' <summary>
    ''' The form must be opened through this overload. The fields set here are read by the Load
    ''' handler, which runs inside MyBase.ShowDialog, after mclsMonTC has been assigned.
    ''' </summary>
    Public Sub ShowDialog(ByVal clsMonTC As MonTinChi_Bussines)
        mclsMonTC = clsMonTC
        dtpTu_ngay.Value = mclsMonTC.Tu_ngay
        dtpDen_ngay.Value = mclsMonTC.Den_ngay
        ' The term combo is filled only by cmbNam_hoc_SelectedIndexChanged once Loader is True, so
        ' this value is assigned before that combo has its term list.
        cmbKy_dang_ky.SelectedValue = mclsMonTC.Ky_dang_ky
        MyBase.ShowDialog()
    End Sub
    Private Sub lorlaVia_NhapDiemExcel_KeyDown(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.KeyEventArgs) _
                                             Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub
    Private Sub lorlaVia_NhapDiemExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                        Handles MyBase.Load
        ' These combos are filled while Loader is still False, so their SelectedIndexChanged
        ' handler returns without querying terms.
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        Dim clsDanhMuc As New DanhMuc_Bussines
        Dim dtCN As New DataTable
        ' The cohort column is selected twice under two names, which gives FillCombo a two-column
        ' table of distinct cohorts taken from classes with Tinh_chat = 0.
        dtCN = clsDanhMuc.LoadDanhMuc("SELECT DISTINCT Khoa_hoc,Khoa_hoc Khoa_hoc1 from  STU_Lop where Tinh_chat=0")
        FillCombo(cmbKhoa_hoc, dtCN)
        dtMon = clsMon.DanhSachMonHoc
        dtPhong = clsPhong.DanhSachPhongHoc
        dtGiaoVien = clsGV.DanhSachGiaoVien
        ' The scheduling object is tied to the term of the object given to ShowDialog. It
        ' therefore depends on mclsMonTC having been set first.
        plan = New Scheduling_Bussines(mclsMonTC.Ky_dang_ky)
        clsLTC = New DanhSachLopTinChi_Bussines
        getFont(cmbFont)

        SetQuyenTruyCap(Nothing, cmdSave, Nothing, Nothing)
        ' Set last, so that every selection event raised while the combos above were filled is
        ' ignored.
        Loader = True
    End Sub
    Private Sub lorlaVia_NhapDiemExcel_Paint(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.PaintEventArgs) _
                                           Handles MyBase.Paint
        ' A vertical gradient (90 degrees) from gBgColor1 to gBgColor2 covering the whole client
        ' size, redrawn on each paint. The brush is disposed right after the fill.
        Dim oBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush( _
                                        New Rectangle(0, 0, Width, Height), _
                                        gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(oBrush, 0, 0, Width, Height)
        oBrush.Dispose()
    End Sub
    Private Sub cmdOpen_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles cmdOpen.Click

        With dlgOpenFile
            .Filter = "Tệp Excel (*.xls, *.xlsx)|*.xls; *.xlsx"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            ' A failure to open the file is shown and leaves the sheet list empty.
            Try
                cmbChonFile.Items.Clear()
                ' The ACE OLE DB provider reads both .xls and .xlsx. HDR=YES makes the sheet's
                ' first row the column names, so the headings F_MASV, F_MAMH and the rest must be
                ' in row one.
                Dim ConnXLS As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;" & _
                          "Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
                ConnXLS.Open()
                ' The Tables schema returns one row per worksheet or named range. Its TABLE_NAME,
                ' for example a sheet name ending in "$", is used as both value and text, and is
                ' later put in square brackets in the SELECT.
                Dim tbl As DataTable = ConnXLS.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
                ' The connection is closed as soon as the sheet names are read. The sheet read
                ' later builds a new connection, and its data adapter opens and closes that
                ' connection itself.
                ConnXLS.Close()
                If tbl.Rows.Count > 0 Then
                    FillCombo(cmbChonFile, tbl, "TABLE_NAME", "TABLE_NAME")
                End If
                ' Selecting the first sheet raises SelectedIndexChanged, and with Loader True that
                ' handler loads the sheet straight away.
                If cmbChonFile.Items.Count > 0 Then cmbChonFile.SelectedIndex = 0
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) _
                                                 Handles cmbChonFile.SelectedIndexChanged
        If Not Loader Then Exit Sub
        If cmbChonFile.SelectedIndex < 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        If (xlsFileName.Trim <> "") Then
            Try
                ' Loader is cleared while the grid is rebound, so events raised meanwhile are
                ' ignored. It is set again when the read ends.
                Loader = False
                ' The grid is unbound first, so a failed read below leaves it empty instead of
                ' showing the previous sheet.
                grdViewDaTa.DataSource = Nothing
                Dim ConnXLS As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;" & _
                          "Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
                ' The sheet name comes from the combo text and is wrapped in brackets, because
                ' names such as "Sheet 1$" contain spaces or a dollar sign.
                Dim xlsDa As New OleDb.OleDbDataAdapter("SELECT * FROM [" & cmbChonFile.Text & "]", ConnXLS)
                Dim dtSrc As New DataTable
                xlsDa.Fill(dtSrc)
                Dim dtDes As New DataTable
                ' The destination schema is fixed. A sheet that lacks any of these seven headings
                ' throws in the loop below, the message is shown, and the grid stays empty.
                dtDes.Columns.Add("F_MASV", GetType(String))
                dtDes.Columns.Add("F_MAMH", GetType(String))
                dtDes.Columns.Add("F_SOTC", GetType(Double))
                dtDes.Columns.Add("F_TCHP", GetType(Double))
                dtDes.Columns.Add("F_MANH", GetType(String))
                dtDes.Columns.Add("F_PHNHKEM", GetType(String))
                dtDes.Columns.Add("TEN_LOP_TC", GetType(String))


                For i As Integer = 0 To dtSrc.Rows.Count - 1
                    Dim nRow As DataRow = dtDes.NewRow
                    nRow.Item("F_MASV") = dtSrc.Rows(i).Item("F_MASV").ToString.Trim
                    nRow.Item("F_MAMH") = dtSrc.Rows(i).Item("F_MAMH").ToString.Trim
                    ' CDbl on the trimmed text turns "3" into 3.0. A blank or non-numeric credit
                    ' cell throws, which aborts the whole sheet, not just that row.
                    nRow.Item("F_SOTC") = CDbl(dtSrc.Rows(i).Item("F_SOTC").ToString.Trim)
                    nRow.Item("F_TCHP") = CDbl(dtSrc.Rows(i).Item("F_TCHP").ToString.Trim)
                    nRow.Item("F_MANH") = dtSrc.Rows(i).Item("F_MANH").ToString.Trim
                    nRow.Item("F_PHNHKEM") = dtSrc.Rows(i).Item("F_PHNHKEM").ToString.Trim
                    nRow.Item("TEN_LOP_TC") = dtSrc.Rows(i).Item("TEN_LOP_TC").ToString.Trim
                    dtDes.Rows.Add(nRow)
                Next
                ' The rows are marked Unchanged so that the table starts with no pending edits.
                dtDes.AcceptChanges()
                Dim myView As DataView = dtDes.DefaultView
                ' The grid is bound to a DataView because cmdSave and cmdFontFile cast DataSource
                ' back to DataView to get at the rows.
                grdViewDaTa.DataSource = myView
                Loader = True
            Catch ex As Exception
                ' Loader is restored on failure too, otherwise every later sheet or combo
                ' selection would be ignored.
                Loader = True
                Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the distinct students of the chosen cohort, with their program and major codes, into
    ''' grdViewCN. SelectedValue is inserted unquoted, so the cohort is used as a number. Any error
    ''' is swallowed and the grid keeps its previous contents.
    ''' </summary>
    Private Sub cmbKhoa_hoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKhoa_hoc.SelectedIndexChanged
        Try
            If Loader AndAlso cmbKhoa_hoc.Text.Trim <> "" Then
                Dim clsDanhMuc As New DanhMuc_Bussines
                Dim dt As New DataTable
                dt = clsDanhMuc.LoadDanhMuc("SELECT DISTINCT hs.ID_sv,Ma_sv,l.ID_dt,cn.Ma_chuyen_nganh " & _
                    "FROM STU_HoSoSinhVien hs INNER JOIN STU_DanhSach ds ON hs.ID_sv=ds.ID_sv" & _
                    " INNER JOIN STU_Lop l ON ds.ID_lop=l.ID_lop" & _
                    " INNER JOIN STU_ChuyenNganh cn ON l.ID_chuyen_nganh=cn.ID_chuyen_nganh" & _
                    " where Khoa_hoc=" & cmbKhoa_hoc.SelectedValue)
                grdViewCN.DataSource = dt
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdFontFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFontFile.Click
        If cmbFont.Text <> "" Then
            If grdViewDaTa.DataSource IsNot Nothing Then
                Me.Cursor = Cursors.WaitCursor
                ' The table behind the bound view is handed to Convert_font, then rebound through
                ' a new DefaultView so the grid shows the converted text.
                Dim dtConvert As DataTable = CType(grdViewDaTa.DataSource, DataView).Table
                Convert_font(cmbFont.Text, dtConvert)
                grdViewDaTa.DataSource = dtConvert.DefaultView
                Me.Cursor = Cursors.Default
            Else
                Thongbao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            Thongbao("Bạn hãy chọn font chữ của file dữ liệu nguồn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbFont.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Turns timetable rows of dtSrc, starting at Row_start, into credit subjects and scheduled
    ''' sections. Rows with a blank Ky_hieu are skipped. The first exception stops all remaining
    ''' rows and shows its message. The lookup tables are reloaded locally here, shadowing the
    ''' form's fields of the same names.
    ''' </summary>
    Private Sub ChuyenDuLieuThoiKhoaBieu(ByVal Ky_dang_ky As Integer, _
                                           ByVal Tu_ngay As Date, ByVal Den_ngay As Date, _
                                           ByVal ID_he As Integer, ByVal khoa_hoc As Integer, _
                                           ByVal ID_khoa As Integer, ByVal ID_chuyen_nganh As Integer, _
                                           ByVal dtSrc As DataTable, ByVal Row_start As Integer)
        Try
            Dim clsMon As New MonHoc_Bussines
            Dim clsPhong As New PhongHoc_Bussines
            Dim dtMon As DataTable = clsMon.DanhSachMonHoc
            Dim dtPhong As DataTable = clsPhong.DanhSachPhongHoc
            Dim clsGV As New GiaoVien_Bussines
            Dim dtGiaoVien As DataTable = clsGV.DanhSachGiaoVien
            Dim idx_mon_tc As Integer
            For idx As Integer = Row_start To dtSrc.Rows.Count - 1
                If dtSrc.Rows(idx).Item("Ky_hieu").ToString <> "" Then
                    ' A negative index means the subject was neither in the term nor found in the
                    ' subject list, so no section is added for that row.
                    idx_mon_tc = ThemMoi_ESSmon_tin_chi(Ky_dang_ky, dtSrc.Rows(idx), dtMon, ID_he, khoa_hoc, ID_khoa, ID_chuyen_nganh)
                    If idx_mon_tc >= 0 Then
                        ThemMoi_ESSlop_tin_chi(dtSrc.Rows(idx), idx_mon_tc, Tu_ngay, Den_ngay, dtPhong, dtGiaoVien)
                    End If
                End If
            Next idx
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    'Tìm và thêm mới môn học, lớp tín chỉ nếu chưa có
    Private Function ThemMoi_ESSmon_tin_chi(ByVal Ky_dang_ky As Integer, ByVal drSrc As DataRow, ByVal dtMon As DataTable, ByVal ID_he As Integer, ByVal khoa_hoc As Integer, _
                                           ByVal ID_khoa As Integer, ByVal ID_chuyen_nganh As Integer) As Integer
        ' Returns the index of the row's credit subject in mclsMonTC. An existing entry matching
        ' symbol, section symbol and credits is reused. Otherwise a new one is created, but only
        ' when the symbol is found in dtMon. If any of the three cells is blank, or the subject is
        ' unknown, it returns -1 and nothing is written.
        Dim ESSMonTinChi As ESSMonTinChi
        Dim ESSPhamViDangKy As ESSPhamViDangKy
        Dim ID_mon As Integer = 0
        Dim idx_mon_tc As Integer = -1
        If drSrc.Item("Ky_hieu").ToString <> "" And drSrc.Item("Ky_hieu_lop_tc").ToString <> "" And drSrc.Item("So_hoc_trinh").ToString <> "" Then
            ' CInt rounds to the nearest even integer, so a cell of "2.5" is looked up as 2
            ' credits, while the new subject below stores 2.5 through CDbl.
            idx_mon_tc = mclsMonTC.Tim_idx(drSrc.Item("Ky_hieu").ToString, drSrc.Item("Ky_hieu_lop_tc").ToString, CInt(drSrc.Item("So_hoc_trinh").ToString))
            If idx_mon_tc >= 0 Then Return idx_mon_tc
            ESSMonTinChi = New ESSMonTinChi
            ESSMonTinChi.Ky_dang_ky = Ky_dang_ky
            ESSMonTinChi.Ky_hieu = drSrc.Item("Ky_hieu").ToString
            ESSMonTinChi.Ky_hieu_lop_tc = drSrc.Item("Ky_hieu_lop_tc").ToString
            ID_mon = Tim_ID_mon(drSrc.Item("Ky_hieu"), dtMon)
            ESSMonTinChi.ID_mon = ID_mon
            If drSrc.Item("So_hoc_trinh").ToString <> "" Then
                ESSMonTinChi.So_hoc_trinh = CDbl(drSrc.Item("So_hoc_trinh").ToString)
            End If
            ' Imported subjects start with factor 1 and zero theory and practice hours.
            ESSMonTinChi.He_so = 1
            ESSMonTinChi.Ly_thuyet = 0
            ESSMonTinChi.Thuc_hanh = 0
            If ID_mon > 0 Then
                ' The new database ID is copied onto the object before the object is added to the
                ' in-memory list, so sections created later can use ID_mon_tc.
                Dim id_mon_tc As Integer = mclsMonTC.ThemMoi_ESSMonTinChi(ESSMonTinChi)
                ESSMonTinChi.ID_mon_tc = id_mon_tc
                ESSPhamViDangKy = New ESSPhamViDangKy
                ESSPhamViDangKy.ID_mon_tc = id_mon_tc
                ESSPhamViDangKy.ID_he = ID_he
                ESSPhamViDangKy.Khoa_hoc = khoa_hoc
                ESSPhamViDangKy.ID_khoa = ID_khoa
                ESSPhamViDangKy.ID_chuyen_nganh = ID_chuyen_nganh
                ' The registration scope row records the system, cohort, faculty and major passed
                ' in by the caller for this subject.
                mclsMonTC.ThemMoi_ESSPhamViDangKy(ESSPhamViDangKy)

                mclsMonTC.Add(ESSMonTinChi)
                ' The code takes Count - 1 as the position of the entry just added, and that
                ' position is what the caller passes on to ThemMoi_ESSlop_tin_chi.
                idx_mon_tc = mclsMonTC.Count - 1
                Return idx_mon_tc
            End If
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Builds one section from a timetable row, inserts it if the term does not have it yet, and
    ''' then inserts one schedule event for it. Day and period are stored zero-based. Cells that are
    ''' not numeric leave the related values at 0.
    ''' </summary>
    Private Function ThemMoi_ESSlop_tin_chi(ByVal drSrc As DataRow, ByVal idx_mon_tc As Integer, _
                                ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal dtPhong As DataTable, _
                                ByVal dtGiaoVien As DataTable) As Integer
        Dim plan As New Scheduling_Bussines
        Dim ESSLopTinChi As New ESSLopTinChi
        Dim Su_kien As New ESSSu_kien
        Dim ID_thu As Integer
        Dim ID_tiet As Integer
        Dim ID_ca_hoc As Integer
        Dim So_tiet_lap_lich As Integer
        Dim tmp() As String
        If IsNumeric(drSrc.Item("Thu").ToString) Then
            ' The day number is shifted down by two, so a cell of 3 gives ID_thu 1 and a cell of 7
            ' gives 5.
            ID_thu = CInt(drSrc.Item("thu").ToString) - 2
        End If
        If IsNumeric(drSrc.Item("Tu_tiet").ToString) Then
            ' The start period becomes zero-based: a cell of 4 gives ID_tiet 3.
            ID_tiet = CInt(drSrc.Item("Tu_tiet").ToString) - 1
        End If
        If IsNumeric(drSrc.Item("Tu_tiet").ToString) And IsNumeric(drSrc.Item("Den_tiet").ToString) Then
            ' The period count is inclusive: Tu_tiet 4 and Den_tiet 6 give 3 periods. The
            ' subtraction works on the cell objects through late binding.
            So_tiet_lap_lich = drSrc.Item("Den_tiet") - drSrc.Item("Tu_tiet") + 1
        End If
        ' The three session texts are compared after upper-casing and trimming. Any other text
        ' makes the session depend on the last period. With So_ca_hoc = 5 and Den_tiet = 7, the
        ' check 7 <= 10 gives session 1.
        If drSrc.Item("Ca_hoc").ToString.ToUpper.Trim = "SÁNG" Then
            ID_ca_hoc = 0
        ElseIf drSrc.Item("Ca_hoc").ToString.ToUpper.Trim = "CHIỀU" Then
            ID_ca_hoc = 1
        ElseIf drSrc.Item("Ca_hoc").ToString.ToUpper.Trim = "TỐI" Then
            ID_ca_hoc = 2
        Else
            If drSrc.Item("Den_tiet") <= So_ca_hoc Then
                ID_ca_hoc = 0
            ElseIf drSrc.Item("Den_tiet") <= So_ca_hoc * 2 Then
                ID_ca_hoc = 1
            Else
                ID_ca_hoc = 2
            End If
        End If
        ' A room code must be written as "So_phong-Ten_nha". An unmatched room or teacher gives 0.
        Dim ID_phong As Integer = Tim_ID_phong(drSrc.Item("Ma_phong").ToString, dtPhong)
        Dim ID_cb As Integer = Tim_ID_cb(drSrc.Item("Ma_giao_vien").ToString, dtGiaoVien)
        Dim Loai_tiet As Integer = 0
        ' lap lich
        ESSLopTinChi = New ESSLopTinChi
        ESSLopTinChi.ID_lop_lt = 0
        ESSLopTinChi.ID_mon_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc).ID_mon_tc
        ' STT_lop "2" is lecture section 2. "2.1" splits into {"2","1"}: lecture section 2 becomes
        ' the parent, and this row's own section number is 1.
        tmp = Split(drSrc.Item("STT_lop").ToString, ".")
        If IsNumeric(tmp(0)) Then
            ESSLopTinChi.STT_lop = CInt(tmp(0))
        End If
        If IsNumeric(drSrc.Item("So_sv_min").ToString) Then
            ESSLopTinChi.So_sv_min = CInt(drSrc.Item("So_sv_min"))
        End If
        If IsNumeric(drSrc.Item("So_sv_max").ToString) Then
            ESSLopTinChi.So_sv_max = CInt(drSrc.Item("So_sv_max"))
        End If
        ESSLopTinChi.Tu_ngay = Tu_ngay
        ESSLopTinChi.Den_ngay = Den_ngay
        ESSLopTinChi.Ca_hoc = ID_ca_hoc
        ESSLopTinChi.So_tiet_tuan = So_tiet_lap_lich
        ESSLopTinChi.ID_phong = ID_phong
        ESSLopTinChi.ID_cb = ID_cb

        'Tìm lớp tín chỉ trong môn của môn TC
        Dim Idx As Integer
        Dim ID_lop_lt As Integer
        ' Only a value with exactly one dot is treated as a lab row. If the parent lecture section
        ' is not found, ID_lop_lt stays 0.
        If tmp.Length = 2 Then
            Idx = mclsMonTC.Tim_lop_tc_idx(idx_mon_tc, CInt(tmp(0)))
            If Idx >= 0 Then
                ID_lop_lt = mclsMonTC.ESSMonTinChi(idx_mon_tc).dsLopTinChi.ESSLopTinChi(Idx).ID_lop_tc
                ESSLopTinChi.ID_lop_lt = ID_lop_lt
            End If
            If IsNumeric(tmp(1)) Then
                ESSLopTinChi.STT_lop = CInt(tmp(1))
            End If
            ' Loai_tiet 1 marks the schedule event as belonging to a dotted section.
            Loai_tiet = 1
        End If
        ' Tiến hành sắp lịch
        Idx = mclsMonTC.Tim_lop_tc_idx(idx_mon_tc, ESSLopTinChi.STT_lop, ESSLopTinChi.ID_lop_lt)
        Dim ID_lop_tc As Integer
        ' A new section is inserted and then appended to the subject's list, so later rows for the
        ' same section reuse its ID instead of inserting it again.
        If Idx < 0 Then
            ID_lop_tc = mclsMonTC.ThemMoi_ESSLopTinChi(ESSLopTinChi)
            ESSLopTinChi.ID_lop_tc = ID_lop_tc
            mclsMonTC.ESSMonTinChi(idx_mon_tc).dsLopTinChi.Add(ESSLopTinChi)
        Else
            ID_lop_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc).dsLopTinChi.ESSLopTinChi(Idx).ID_lop_tc
        End If
        ' The event is stored as already scheduled, using the section ID found or created above.
        Su_kien.ID_lop_tc = ID_lop_tc
        Su_kien.ID_phong = ID_phong
        Su_kien.ID_cb = ID_cb
        Su_kien.Ca_hoc = ID_ca_hoc
        Su_kien.Thu = ID_thu
        Su_kien.Tiet = ID_tiet
        Su_kien.So_tiet = So_tiet_lap_lich
        Su_kien.Loai_tiet = Loai_tiet
        Su_kien.Da_xep_lich = True

        plan.SuKiensTinChi_InsertDB(Su_kien)
    End Function

    ''' <summary>
    ''' Linear search, trimmed and case-insensitive; the first matching row wins. A return of 0
    ''' means the symbol was not found, and callers test for ID_mon &gt; 0.
    ''' </summary>
    Private Function Tim_ID_mon(ByVal Ky_hieu As String, ByVal dtMon As DataTable) As Integer
        For i As Integer = 0 To dtMon.Rows.Count - 1
            If dtMon.Rows(i).Item("Ky_hieu").ToString.Trim.ToUpper = Ky_hieu.Trim.ToUpper Then
                Return dtMon.Rows(i).Item("ID_mon")
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' The key is built as room number, a dash, then building name, upper-cased. So_phong "101"
    ''' with Ten_nha "A" matches "101-a".
    ''' </summary>
    Private Function Tim_ID_phong(ByVal Ma_phong As String, ByVal dtPhong As DataTable) As Integer
        For i As Integer = 0 To dtPhong.Rows.Count - 1
            If dtPhong.Rows(i).Item("So_phong").ToString.Trim.ToUpper & "-" & dtPhong.Rows(i).Item("Ten_nha").ToString.Trim.ToUpper = Ma_phong.Trim.ToUpper Then
                Return dtPhong.Rows(i).Item("ID_phong")
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' A teacher matches on staff code or on full name, and the first matching row wins. No match
    ''' gives 0.
    ''' </summary>
    Private Function Tim_ID_cb(ByVal Ma_cb As String, ByVal dtGiaovien As DataTable) As Integer
        For i As Integer = 0 To dtGiaovien.Rows.Count - 1
            If dtGiaovien.Rows(i).Item("Ma_cb").ToString.Trim.ToUpper = Ma_cb.Trim.ToUpper _
                Or dtGiaovien.Rows(i).Item("Ho_ten").ToString.Trim.ToUpper = Ma_cb.Trim.ToUpper Then
                Return dtGiaovien.Rows(i).Item("ID_cb")
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Imports the loaded sheet. For each row it makes sure the subject and the curriculum link of
    ''' the student's program exist. Then, once per group of subject, credits and first four
    ''' section-name characters, it finds or creates the term's credit subject, its sections, and
    ''' one enrolment per student row. Unknown subjects and students are collected and shown at the
    ''' end. An unhandled error stops the import, and the message carries Loi.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim myPro As New ESSUtility.lorlaVia_ProgressBar
        Dim Loi As String = ""

        Dim dt As DataTable
        Dim clsDanhMuc As DanhMuc_Bussines
        Dim clsHosoSV As HoSo_Bussines
        Dim nHoc_ky As Integer
        Dim nNam_hoc As String

        Dim dtTemp As DataTable
        Dim dtDatView As DataView
        Dim Idx As Integer
        Dim ID_lop_tc As Integer
        Try
            Try
                ' Leaving here still runs the outer Finally, which closes the progress bar.
                If Not Check_valid() Then Exit Sub
                Me.Cursor = Cursors.Default
                clsDanhMuc = New DanhMuc_Bussines

                dtDatView = grdViewDaTa.DataSource
                nHoc_ky = cmbHoc_ky.SelectedValue
                nNam_hoc = cmbNam_hoc.Text
                dt = New DataTable

                Dim strLopTC As String = ""
                Dim strLySinhVienKhongCo As String = ""
                ' The sort applies to the view, so the rows that ToTable returns below come out in
                ' this order. dtTemp is a copy of the underlying table and keeps the sheet's row
                ' order.
                dtDatView.Sort = "F_MAMH,F_SOTC,F_MANH,Ten_lop_tc"
                dtTemp = dtDatView.Table.Copy
                myPro.Master_Max = dtTemp.Rows.Count

                Dim ChangesPrevious As String = ""
                For i As Integer = 0 To dtTemp.Rows.Count - 1

                    Dim Ma_sv_Previous As String = dtTemp.Rows(i).Item("F_MASV").ToString.Trim
                    Dim Ma_mon_Previous As String = dtTemp.Rows(i).Item("F_MAMH").ToString.Trim
                    ' CDbl throws on a blank credit or fee cell. The outer Catch then ends the
                    ' whole import.
                    Dim So_tin_chi_Previous As Double = CDbl(dtTemp.Rows(i).Item("F_SOTC").ToString.Trim)
                    Dim Tin_chi_hoc_phi_Previous As Double = CDbl(dtTemp.Rows(i).Item("F_TCHP").ToString.Trim)
                    Dim Ma_lop_Previous As String = dtTemp.Rows(i).Item("F_MANH").ToString.Trim
                    Dim Ten_lop_tc_Previous As String = dtTemp.Rows(i).Item("TEN_LOP_TC").ToString.Trim

                    Dim Ten_lop_tc_idx_mon_tc As String = ""
                    Dim dtMon1 As New DataTable
                    ' For a row with a subject code, the student's program ID_dt is read from
                    ' class membership. If the student is not in any class, dtMon1 stays empty and
                    ' the fallback below is used.
                    If Not Ma_mon_Previous = "" Then
                        Dim StrSQL As String
                        Dim ID_chuyen_nganh As Integer
                        StrSQL = "SELECT  distinct ID_dt FROM STU_Lop l inner join STU_DanhSach ds  on l.ID_lop = ds.ID_lop " & _
                        "inner join STU_HoSoSinhVien hs on ds.ID_sv= hs.ID_sv " & _
                        "where Ma_sv='" & Replace(Ma_sv_Previous, "'", "''") & "'"
                        ID_chuyen_nganh = 0
                        dt = clsDanhMuc.DanhMuc_Load(StrSQL)
                        If dt.Rows.Count > 0 Then
                            ' When the student belongs to several programs, the first returned
                            ' ID_dt is used.
                            ID_chuyen_nganh = dt.Rows(0).Item("ID_dt")
                            dtMon1 = clsDanhMuc.DanhMuc_Load("SELECT distinct ID_mon FROM Mark_MonHoc Where Ky_hieu='" & Replace(Ma_mon_Previous, "'", "''") & "'")
                            ' An unknown subject is inserted into both subject tables, with its
                            ' code as its name. It is then queried again to obtain the generated
                            ' ID_mon before the curriculum link is added with Ky_thu 0.
                            If dtMon1.Rows.Count = 0 Then
                                clsDanhMuc.DanhMuc_Insert("MARK_MONHOC", "Ky_hieu", Ma_mon_Previous, "Ten_mon", Ma_mon_Previous, "", "", "", "")
                                clsDanhMuc.DanhMuc_Insert("MARK_MONHOC_TEST", "Ky_hieu", Ma_mon_Previous, "Ten_mon", Ma_mon_Previous, "", "", "", "")
                                dtMon1 = clsDanhMuc.DanhMuc_Load("SELECT distinct ID_mon FROM Mark_MonHoc Where Ky_hieu='" & Replace(Ma_mon_Previous, "'", "''") & "'")
                                If dtMon1.Rows.Count > 0 Then
                                    clsDanhMuc.DanhMuc_Insert("PLAN_ChuongTrinhDaoTaoChiTiet", "ID_mon", dtMon1.Rows(0).Item("ID_mon"), "ID_dt", ID_chuyen_nganh, "So_hoc_trinh", So_tin_chi_Previous, "Ky_thu", "0")
                                End If
                            Else
                                ' For a subject that already exists, the link to this program is
                                ' checked and added if missing. dtMon1 is replaced by the join
                                ' result, so it still holds ID_mon for use below.
                                Dim dt_tesst As DataTable = clsDanhMuc.DanhMuc_Load("SELECT distinct mh.ID_mon FROM Mark_MonHoc mh inner join PLAN_ChuongTrinhDaoTaoChiTiet ctct on mh.ID_mon=ctct.ID_mon Where Ky_hieu='" & Replace(Ma_mon_Previous, "'", "''") & "' AND ID_dt=" & ID_chuyen_nganh)
                                If dt_tesst.Rows.Count = 0 Then
                                    clsDanhMuc.DanhMuc_Insert("PLAN_ChuongTrinhDaoTaoChiTiet", "ID_mon", dtMon1.Rows(0).Item("ID_mon"), "ID_dt", ID_chuyen_nganh, "So_hoc_trinh", So_tin_chi_Previous, "Ky_thu", "0")
                                    dt_tesst = clsDanhMuc.DanhMuc_Load("SELECT distinct mh.ID_mon FROM Mark_MonHoc mh inner join PLAN_ChuongTrinhDaoTaoChiTiet ctct on mh.ID_mon=ctct.ID_mon Where Ky_hieu='" & Replace(Ma_mon_Previous, "'", "''") & "' AND ID_dt=" & ID_chuyen_nganh)
                                End If
                                dtMon1 = dt_tesst
                            End If

                        End If
                    End If


                    ' Uses the non-short-circuit And, so every part is evaluated. For subject
                    ' MH01, section name "K15A.2" and 3 credits the key is "MH01-K15A-3". When
                    ' that key equals ChangesPrevious the row is skipped here.
                    If Not Ma_mon_Previous = "" _
                            And Not (Ma_mon_Previous & "-" & Mid(Ten_lop_tc_Previous, 1, 4) & "-" & So_tin_chi_Previous).ToUpper = ChangesPrevious.ToUpper _
                            And So_tin_chi_Previous > 0 _
                            And Not Ten_lop_tc_Previous = "" _
                            And Not Ma_lop_Previous = "" Then

                        Dim ID_mon_Previous As Integer = 0
                        Dim idx_mon_tc_Previous As Integer = -1
                        Try
                            If Ten_lop_tc_Previous.Length - 4 >= 0 Then
                                ' The section symbol of the credit subject is the subject code
                                ' plus the first four characters of the section name, for example
                                ' "MH01-K15A".
                                Ten_lop_tc_idx_mon_tc = Ma_mon_Previous & "-" & Ten_lop_tc_Previous.Substring(0, 4)
                            Else
                                Continue For
                            End If
                        Catch ex As Exception
                            Continue For
                        End Try

                        ' CInt rounding applies here as in Tim_idx elsewhere, so fractional
                        ' credits are matched on their rounded value.
                        idx_mon_tc_Previous = mclsMonTC.Tim_idx(Ma_mon_Previous, Ten_lop_tc_idx_mon_tc, CInt(So_tin_chi_Previous))

                        ' When the symbol is unknown both in the database and in dtMon, its code
                        ' is added to strLopTC, nothing is inserted, and idx_mon_tc_Previous stays
                        ' -1. The inner loop then enrols no one for this group.
                        If idx_mon_tc_Previous < 0 Then
                            ' Import Môn tín chỉ
                            Dim ESSMonTinChi As New ESSMonTinChi
                            ESSMonTinChi.Ky_dang_ky = mclsMonTC.Ky_dang_ky
                            ESSMonTinChi.Ky_hieu = Ma_mon_Previous
                            ESSMonTinChi.Ky_hieu_lop_tc = Ten_lop_tc_idx_mon_tc
                            If dtMon1.Rows.Count > 0 Then
                                ID_mon_Previous = dtMon1.Rows(0).Item("ID_mon")
                            Else
                                ID_mon_Previous = Tim_ID_mon(Ma_mon_Previous, dtMon)
                            End If

                            If ID_mon_Previous = 0 Then

                                strLopTC = strLopTC & Ma_mon_Previous & ","
                            End If
                            ESSMonTinChi.ID_mon = ID_mon_Previous

                            If So_tin_chi_Previous > 0 Then
                                ESSMonTinChi.So_hoc_trinh = So_tin_chi_Previous
                            End If
                            ' The factor takes the fee credits when they are positive and the
                            ' credits otherwise: F_TCHP 0 with F_SOTC 3 gives 3.
                            ESSMonTinChi.He_so = IIf(Tin_chi_hoc_phi_Previous > 0, Tin_chi_hoc_phi_Previous, So_tin_chi_Previous)
                            ESSMonTinChi.Ly_thuyet = 0
                            ESSMonTinChi.Thuc_hanh = 0


                            If ID_mon_Previous > 0 Then
                                'Them moi vao SQL
                                Dim id_mon_tc_Previous As Integer = mclsMonTC.ThemMoi_ESSMonTinChi(ESSMonTinChi)
                                ESSMonTinChi.ID_mon_tc = id_mon_tc_Previous
                                Dim ESSPhamViDangKy As New ESSPhamViDangKy
                                ESSPhamViDangKy.ID_mon_tc = id_mon_tc_Previous
                                ' Subjects created by this import get a fixed scope: system 1, and
                                ' cohort, faculty and major 0.
                                ESSPhamViDangKy.ID_he = 1
                                ESSPhamViDangKy.Khoa_hoc = 0
                                ESSPhamViDangKy.ID_khoa = 0
                                ESSPhamViDangKy.ID_chuyen_nganh = 0
                                mclsMonTC.ThemMoi_ESSPhamViDangKy(ESSPhamViDangKy)

                                mclsMonTC.Add(ESSMonTinChi)
                                idx_mon_tc_Previous = mclsMonTC.Count - 1
                            End If
                        End If

                        ' The filter keeps only subject and credits. Rows whose four-character
                        ' prefix differs are rejected one by one further down. The invariant
                        ' culture makes 2.5 appear as "2.5" in the filter expression.
                        dtDatView.RowFilter = "1=1"
                        dtDatView.RowFilter = "F_MAMH='" & Replace(Ma_mon_Previous, "'", "''") & "' AND F_SOTC=" & So_tin_chi_Previous.ToString(System.Globalization.CultureInfo.InvariantCulture)
                        ' ToTable follows both the filter and the sort set earlier.
                        dt = dtDatView.ToTable
                        If dt.Rows.Count > 0 Then
                            myPro.Slave_Max = dt.Rows.Count
                            For k As Integer = 0 To dt.Rows.Count - 1
                                Dim Ma_sv As String = dt.Rows(k).Item("F_MASV").ToString.Trim
                                Dim Ma_mon As String = dt.Rows(k).Item("F_MAMH").ToString.Trim
                                Dim So_tin_chi As Double = CDbl(dt.Rows(k).Item("F_SOTC").ToString.Trim)
                                Dim Tin_chi_hoc_phi As Double = CDbl(dtTemp.Rows(k).Item("F_TCHP").ToString.Trim)
                                Dim Ma_lop As String = dt.Rows(k).Item("F_MANH").ToString.Trim
                                Dim Ten_lop_tc As String = dt.Rows(k).Item("TEN_LOP_TC").ToString.Trim
                                ' Loi records the outer and inner positions, the student and the
                                ' subject of the row being processed, so an error message points
                                ' at that row.
                                Loi = i & "-" & k & "- MaSV: " & Ma_sv & "- Môn: " & Ma_mon & ";"
                                Dim Ten_lop_tc_idx_mon_tc_chi_tiet As String = ""
                                ' The same key is rebuilt for each filtered row. Names shorter
                                ' than four characters skip the row without updating
                                ' ChangesPrevious.
                                If Ten_lop_tc.Length - 4 >= 0 Then
                                    Ten_lop_tc_idx_mon_tc_chi_tiet = Ma_mon & "-" & Ten_lop_tc.Substring(0, 4)
                                Else
                                    Continue For
                                End If

                                If idx_mon_tc_Previous >= 0 AndAlso Ma_mon_Previous.ToUpper = Ma_mon.ToUpper AndAlso So_tin_chi_Previous = So_tin_chi AndAlso Ten_lop_tc_idx_mon_tc = Ten_lop_tc_idx_mon_tc_chi_tiet AndAlso Not Ma_lop = "" Then
                                    If Not Ma_lop = "" AndAlso Not Ten_lop_tc = "" Then
                                        ' lap lich mon tin chi
                                        Dim ESSLopTinChi As New ESSLopTinChi
                                        Dim Su_kien As New ESSSu_kien

                                        ESSLopTinChi = New ESSLopTinChi
                                        ESSLopTinChi.ID_lop_lt = 0
                                        ESSLopTinChi.ID_mon_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).ID_mon_tc
                                        ' F_MANH loses its first character and the rest must be an
                                        ' integer, so "N02" gives lecture section 2. A
                                        ' one-character or non-numeric code throws and stops the
                                        ' import.
                                        Dim tmp As Integer = CInt(Ma_lop.Substring(1))
                                        ESSLopTinChi.STT_lop = tmp
                                        ' Imported sections get fixed limits of 50 and 150
                                        ' students.
                                        ESSLopTinChi.So_sv_min = 50
                                        ESSLopTinChi.So_sv_max = 150
                                        ESSLopTinChi.Tu_ngay = mclsMonTC.Tu_ngay
                                        ESSLopTinChi.Den_ngay = mclsMonTC.Den_ngay
                                        ' These locals are never assigned, so sections created
                                        ' here carry session 0, 0 periods per week, and room and
                                        ' teacher ID 0.
                                        Dim ID_ca_hoc As Integer
                                        Dim So_tiet_tuan As Integer
                                        Dim ID_phong As Integer
                                        Dim ID_cb As Integer

                                        ESSLopTinChi.Ca_hoc = ID_ca_hoc
                                        ESSLopTinChi.So_tiet_tuan = So_tiet_tuan
                                        ESSLopTinChi.ID_phong = ID_phong
                                        ESSLopTinChi.ID_cb = ID_cb
                                        ' A dot in the section name marks a lab row. The student
                                        ' is enrolled in the lecture section numbered by F_MANH
                                        ' and also in a lab section under it, unless the lab
                                        ' number is 0. Without a dot, only the lecture section is
                                        ' used.
                                        If Not Ten_lop_tc.IndexOf(".") < 0 Then
                                            Dim So_thuc_hanh As Integer = 1
                                            Dim ID_lop_lt As Integer
                                            ' The lecture section is looked up by its number
                                            ' alone. If it is missing it is created with ID_lop_lt
                                            ' 0 and added to the subject's list.
                                            Idx = mclsMonTC.Tim_lop_tc_idx(idx_mon_tc_Previous, tmp)
                                            If Idx >= 0 Then
                                                ID_lop_lt = mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).dsLopTinChi.ESSLopTinChi(Idx).ID_lop_tc
                                                ESSLopTinChi.ID_lop_lt = ID_lop_lt
                                            Else
                                                ESSLopTinChi.ID_lop_lt = 0
                                                ID_lop_lt = mclsMonTC.ThemMoi_ESSLopTinChi(ESSLopTinChi)
                                                ESSLopTinChi.ID_lop_tc = ID_lop_lt
                                                mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).dsLopTinChi.Add(ESSLopTinChi)
                                            End If
                                            Dim ID_sv1 As Integer = 0
                                            Dim Ma_sv1 As String = ""
                                            clsHosoSV = New HoSo_Bussines
                                            Ma_sv1 = Ma_sv
                                            ' A blank student code skips the rest of this row,
                                            ' including the progress update and ChangesPrevious.
                                            If Ma_sv1.Trim = "" Then
                                                Continue For
                                            Else
                                                ID_sv1 = clsHosoSV.GetID_SV(Trim(Ma_sv1))
                                                If ID_sv1 <= 0 Then
                                                    strLySinhVienKhongCo = strLySinhVienKhongCo & Ma_sv1 & ","
                                                End If
                                            End If
                                            ' The existence check keeps a student from being
                                            ' enrolled twice in the same lecture section across
                                            ' rows and across runs.
                                            If ID_sv1 > 0 And ID_lop_lt > 0 And Not clsLTC.KiemTraTonTai_ESSDanhSachLopTinChi_Import(ID_sv1, ID_lop_lt) Then
                                                Dim ESSDanhSachLopTinChi_lt As New ESSDanhSachLopTinChi
                                                ESSDanhSachLopTinChi_lt.ID_sv = ID_sv1
                                                ESSDanhSachLopTinChi_lt.ID_lop_tc = ID_lop_lt
                                                ESSDanhSachLopTinChi_lt.Hoc_lai = 0
                                                ESSDanhSachLopTinChi_lt.Huy_dang_ky = False
                                                ESSDanhSachLopTinChi_lt.Ly_do = ""
                                                ESSDanhSachLopTinChi_lt.Rut_bot_hoc_phan = False
                                                ESSDanhSachLopTinChi_lt.Chuyen_nganh2 = False
                                                clsLTC.ThemMoi_ESSDanhSachLopTinChi_Import(ESSDanhSachLopTinChi_lt)
                                            End If

                                            Try

                                                ' The lab number is the character second from the
                                                ' end of the section name: "AB.3X" gives 3. When
                                                ' that character is not a digit, So_thuc_hanh stays
                                                ' 1. Any exception here skips the row.
                                                If Ten_lop_tc.Length - 2 >= 1 And IsNumeric(Ten_lop_tc.Substring(Ten_lop_tc.Length - 2, 1)) Then
                                                    So_thuc_hanh = CInt(Ten_lop_tc.Substring(Ten_lop_tc.Length - 2, 1))
                                                End If
                                                If So_thuc_hanh > 0 Then
                                                    ' Lab sections are looked up by lab number under
                                                    ' this lecture section. A missing one is created
                                                    ' with ID_lop_lt pointing at the lecture section.
                                                    Idx = mclsMonTC.Tim_lop_th_tc_idx(idx_mon_tc_Previous, So_thuc_hanh, ID_lop_lt)
                                                    If Idx < 0 Then
                                                        ESSLopTinChi = New ESSLopTinChi
                                                        ESSLopTinChi.ID_lop_lt = 0
                                                        ESSLopTinChi.ID_mon_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).ID_mon_tc
                                                        ESSLopTinChi.STT_lop = So_thuc_hanh
                                                        ESSLopTinChi.So_sv_min = 50
                                                        ESSLopTinChi.So_sv_max = 150
                                                        ESSLopTinChi.Tu_ngay = mclsMonTC.Tu_ngay
                                                        ESSLopTinChi.Den_ngay = mclsMonTC.Den_ngay
                                                        ESSLopTinChi.Ca_hoc = ID_ca_hoc
                                                        ESSLopTinChi.So_tiet_tuan = So_tiet_tuan
                                                        ESSLopTinChi.ID_phong = ID_phong
                                                        ESSLopTinChi.ID_cb = ID_cb
                                                        ESSLopTinChi.ID_lop_lt = ID_lop_lt
                                                        ID_lop_tc = mclsMonTC.ThemMoi_ESSLopTinChi(ESSLopTinChi)
                                                        ESSLopTinChi.ID_lop_tc = ID_lop_tc
                                                        mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).dsLopTinChi.Add(ESSLopTinChi)
                                                    Else
                                                        ID_lop_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).dsLopTinChi.ESSLopTinChi(Idx).ID_lop_tc
                                                    End If
                                                Else
                                                    ' With lab number 0, ID_lop_tc falls back to the
                                                    ' lecture section.
                                                    ID_lop_tc = ID_lop_lt
                                                End If
                                            Catch ex As Exception
                                                Continue For
                                            End Try
                                        Else
                                            ' Tiến hành sắp lịch
                                            Idx = mclsMonTC.Tim_lop_tc_idx(idx_mon_tc_Previous, ESSLopTinChi.STT_lop)
                                            If Idx < 0 Then
                                                ID_lop_tc = mclsMonTC.ThemMoi_ESSLopTinChi(ESSLopTinChi)
                                                ESSLopTinChi.ID_lop_tc = ID_lop_tc
                                                mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).dsLopTinChi.Add(ESSLopTinChi)
                                            Else
                                                ID_lop_tc = mclsMonTC.ESSMonTinChi(idx_mon_tc_Previous).dsLopTinChi.ESSLopTinChi(Idx).ID_lop_tc
                                            End If
                                        End If
                                        Dim ID_sv As Integer = 0
                                        Dim Ma_svi As String = ""
                                        clsHosoSV = New HoSo_Bussines
                                        Ma_svi = Ma_sv
                                        If Ma_svi.Trim = "" Then
                                            Continue For
                                        Else
                                            ID_sv = clsHosoSV.GetID_SV(Trim(Ma_svi))
                                            If ID_sv <= 0 Then
                                                strLySinhVienKhongCo = strLySinhVienKhongCo & Ma_svi & ","
                                            End If
                                        End If
                                        ' ID_lop_tc is the lab section on the dotted path with a
                                        ' lab number above 0 and the lecture section otherwise.
                                        If ID_sv > 0 And ID_lop_tc > 0 And Not clsLTC.KiemTraTonTai_ESSDanhSachLopTinChi_Import(ID_sv, ID_lop_tc) Then
                                            Dim ESSDanhSachLopTinChi As New ESSDanhSachLopTinChi
                                            ESSDanhSachLopTinChi.ID_sv = ID_sv
                                            ESSDanhSachLopTinChi.ID_lop_tc = ID_lop_tc
                                            ESSDanhSachLopTinChi.Hoc_lai = 0
                                            ESSDanhSachLopTinChi.Huy_dang_ky = False
                                            ESSDanhSachLopTinChi.Ly_do = ""
                                            ESSDanhSachLopTinChi.Rut_bot_hoc_phan = False
                                            ESSDanhSachLopTinChi.Chuyen_nganh2 = False
                                            clsLTC.ThemMoi_ESSDanhSachLopTinChi_Import(ESSDanhSachLopTinChi)
                                        End If
                                    End If
                                End If
                                ' The progress bar shows the outer and inner positions.
                                myPro.Show(i, k, "Tiến trình thực hiện")
                                ' ChangesPrevious ends up holding the subject, 4-character key and
                                ' credits the inner loop just handled. The check above then skips
                                ' the following outer rows of that group, whose rows have already
                                ' been enrolled, until a row of another group comes up.
                                ChangesPrevious = Ten_lop_tc_idx_mon_tc & "-" & So_tin_chi_Previous
                            Next
                        End If
                    Else
                        ' Rows rejected by the group check still move the progress bar forward.
                        myPro.Show(i, 0, "Tiến trình thực hiện")
                    End If
                Next
                ' Shows the unknown subject codes, a dash, then the student codes not found, each
                ' list comma-separated. The message is shown even when both lists are empty.
                Thongbao(strLopTC & "-" & strLySinhVienKhongCo, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            Catch ex As Exception
                Thongbao(ex.Message & " " & Loi, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        Finally
            ' The progress bar is closed on every exit, whether the import succeeds, fails or is
            ' stopped by validation.
            myPro.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Marks each missing input with ErrorProvider1 and focuses the first control that failed. The
    ''' ratio box fails only when it is blank or exactly "0", so text such as "0.0" passes. Returns
    ''' True only if all four checks pass.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim Ctrl As Control = Nothing
        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()
        If cmbHoc_ky.SelectedIndex < 0 Then
            SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn phải chọn học kỳ", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbHoc_ky
        End If
        If cmbNam_hoc.SelectedIndex < 0 Then
            SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn phải chọn năm học", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbNam_hoc
        End If
        If cmbChonFile.SelectedIndex < 0 Then
            SetErrPro(cmbChonFile, ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = cmbChonFile
        End If

        If txtTy_le.Text.Trim = "" Or txtTy_le.Text.Trim = "0" Then
            SetErrPro(txtTy_le, ErrorProvider1, "Bạn hãy nhập tỷ lệ thành phần môn", ErrorIconAlignment.MiddleLeft)
            If Ctrl Is Nothing Then Ctrl = txtTy_le
        End If
        If Ctrl IsNot Nothing Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            Check_valid = False
            Ctrl.Focus()
            Exit Function
        End If
        Check_valid = True
    End Function

    ''' <summary>
    ''' Handles both the semester and the year combo. When both are chosen, it lists the terms for
    ''' them that have credit subjects. If there are none, or either combo is blank, it lists every
    ''' term, so the term combo is never left without options while any term exists.
    ''' </summary>
    Private Sub cmbNam_hoc_SelectedIndexChanged(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged
        If Loader = False Then Exit Sub
        Dim dt As New DataTable
        Dim strSQL As String = ""
        Dim clsDanhMuc As New DanhMuc_Bussines

        If cmbHoc_ky.Text.Trim <> "" And cmbNam_hoc.Text.Trim <> "" Then
            strSQL = "SELECT DISTINCT a.Ky_dang_ky, Dot FROM PLAN_HocKyDangKy_TC a INNER JOIN PLan_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky" _
            & " WHERE Hoc_ky=" & cmbHoc_ky.SelectedValue.ToString & " AND Nam_hoc='" & Replace(cmbNam_hoc.Text.Trim, "'", "''") & "'"
            dt = clsDanhMuc.DanhMuc_Load(strSQL)
            If dt.Rows.Count > 0 Then
                dt = clsDanhMuc.DanhMuc_Load(strSQL)
            Else
                strSQL = "SELECT Ky_dang_ky, Dot FROM PLAN_HocKyDangKy_TC"
                dt = clsDanhMuc.DanhMuc_Load(strSQL)
            End If
        Else
            strSQL = "SELECT Ky_dang_ky, Dot FROM PLAN_HocKyDangKy_TC"
            dt = clsDanhMuc.DanhMuc_Load(strSQL)
        End If
        FillCombo(cmbKy_dang_ky, dt)
    End Sub

End Class
