' Windows form that reports student survey evaluation results, either for one credit class or for
' a whole faculty over a chosen date range, and can save each result grid to an Excel file. For
' the class report the combos cascade: choosing a year or semester loads the education systems,
' choosing a system loads the registration periods, and choosing a period builds clsMonTC and
' loads its credit classes. The first two steps select their first row when rows come back, which
' fires the next handler. Both reports share clsMonTC, mHoc_ky and mNam_hoc and overwrite them.
' The export buttons pass their grid's table to ExportToExcel, which writes it through Excel
' interop and then releases the COM objects.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Public Class lorlaVia_ThongKeKhaoSat
    Dim clsDM As New ESS.Bussines.DanhMuc_Bussines
    ''' <summary>
    ''' Stays False until FillComboe has finished, so the period handler ignores selection changes
    ''' raised while the combos are being filled on load.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Assigned either by period selection (bound to that period) or by cmdThongKeKhoa
    ''' (parameterless); cmdThongKeLop uses whichever instance was assigned last.
    ''' </summary>
    Private clsMonTC As ESS.Bussines.MonTinChi_Bussines
    ''' <summary>
    ''' Taken first from the period's object, then overwritten from the combos whenever a report
    ''' button runs.
    ''' </summary>
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private Sub lorlaVia_ThongKeKhaoSat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboe()
        Loader = True
    End Sub
    ''' <summary>
    ''' Fills two separate semester/year pairs, one for the class report and one for the faculty
    ''' report, plus the faculty list from dmKhoa as ID_khoa with Ten_khoa.
    ''' </summary>
    Private Sub FillComboe()
        Call Add_Hocky(cmbHoc_ky)
        Call Add_Namhoc(cmbNam_hoc)
        Call Add_Hocky(cmbHocKyKhoa)
        Call Add_Namhoc(cmbNamKhoa)
        Dim dtKhoa As DataTable = clsDM.LoadDanhMuc("SELECT ID_khoa,Ten_khoa FROM dmKhoa")
        FillCombo(cmbKhoa, dtKhoa)
    End Sub

    Private Sub cmbKy_dang_ky_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKy_dang_ky.SelectedIndexChanged
        ' Skips the change events raised during form load, before the other combos have been
        ' filled.
        If Loader Then
            Dim Kydangky As Integer = cmbKy_dang_ky.SelectedValue
            ' Only a positive period builds a new clsMonTC; otherwise the class combo keeps
            ' whatever it last held.
            If Kydangky > 0 Then
                clsMonTC = New ESS.Bussines.MonTinChi_Bussines(Kydangky)
                mHoc_ky = clsMonTC.Hoc_ky
                mNam_hoc = clsMonTC.Nam_hoc


                Dim dtList As DataTable = clsMonTC.DanhSachMonLopTinChi_All()
                Call FillCombo(cmbLopTinChi, dtList, "ID_lop_tc", "Ten_lop_tc_mon")

            End If

        End If
    End Sub

    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged
        Try
            ' Stops if any of the three combos is empty; Or evaluates all three tests.
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Or cmbID_he.Text = "" Then Exit Sub
            Dim clsDanhMuc As New ESS.Bussines.DanhMuc_Bussines
            Dim dt As New DataTable
            Dim sql As String
            If cmbID_he.Text.Trim <> "" Then
                ' Distinct registration periods whose credit subjects have scope rows for the
                ' chosen system in the chosen semester and year; hoc_ky is inserted as an unquoted
                ' number and Nam_hoc as a quoted string.
                sql = "SELECT DISTINCT a.Ky_dang_ky,Dot AS Ten_dot_dk " & _
                                 "FROM PLAN_HocKyDangKy_TC a INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky " & _
                                 "INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc " & _
                                 "WHERE ID_he=" & cmbID_he.SelectedValue & " AND hoc_ky=" & cmbHoc_ky.Text & " AND Nam_hoc='" & cmbNam_hoc.Text & "'"
            Else
                sql = "SELECT Ky_dang_ky, Dot  AS Ten_dot_dk FROM PLAN_HocKyDangKy_TC"
            End If

            dt = clsDanhMuc.DanhMuc_Load(sql)
            mdlCommon.FillCombo(Me.cmbKy_dang_ky, dt)
            ' Setting index 0 raises cmbKy_dang_ky's change event, which loads the credit classes;
            ' with no rows the cascade stops here.
            If dt.Rows.Count > 0 Then
                cmbKy_dang_ky.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdThongKeLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThongKeLop.Click
        Try
            ' Uses the clsMonTC set by the period step or by the faculty report, together with the
            ' class ID and the two date pickers.
            If cmbLopTinChi.Text <> "" Then
                Dim ID_Lop As Integer = cmbLopTinChi.SelectedValue
                mHoc_ky = cmbHoc_ky.SelectedValue
                mNam_hoc = cmbNam_hoc.Text
                Dim TuNgay As Date = dtpTuNgay.Value
                Dim DenNgay As Date = dtpDenNgay.Value
                Dim dt As DataTable = clsMonTC.TONGHOP_KETQUA_DANHGIA_SINHVIEN_LOP_TC(mHoc_ky, mNam_hoc, ID_Lop, TuNgay, DenNgay)
                DataGridView1.DataSource = dt
            End If
        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both year and semester combos, so changing either one restarts the cascade.
    ''' </summary>
    Private Sub cmbNam_hoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged
        Try
            If cmbNam_hoc.Text = "" Or cmbHoc_ky.Text = "" Then Exit Sub
            Dim clsDanhMuc As New ESS.Bussines.DanhMuc_Bussines
            Dim dt As New DataTable
            ' Distinct systems that have registration scope in the chosen semester and year,
            ' joined to dmHe for their names.
            Dim sql As String = "SELECT DISTINCT  c.ID_he,Ten_he FROM PLAN_HocKyDangKy_TC a " & _
                                 " INNER JOIN PLAN_MonTinChi_TC b ON a.Ky_dang_ky=b.Ky_dang_ky" & _
                                 " INNER JOIN PLAN_PhamViDangKy_TC c ON b.ID_mon_tc=c.ID_mon_tc" & _
                                 " INNER JOIN dmHe d ON c.ID_he=d.ID_he" & _
                                 " WHERE hoc_ky=" & cmbHoc_ky.Text & " AND Nam_hoc='" & cmbNam_hoc.Text & "'"

            dt = clsDanhMuc.DanhMuc_Load(sql)
            mdlCommon.FillCombo(Me.cmbID_he, dt)
            ' Selecting the first system raises cmbID_he's change event and continues the cascade
            ' to the periods.
            If dt.Rows.Count > 0 Then
                cmbID_he.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub ExportToExcel(ByVal dtTemp As DataTable, ByVal filepath As String, ByVal TenFile As String)
        Dim MyStr As String = filepath
        ' If the file exists, Yes deletes it before Excel is started; No returns without starting
        ' Excel or showing any message.
        If System.IO.File.Exists(MyStr) Then
            If MessageBox.Show("Đã tồn tại tên file! Bạn muốn thay thế file đã tồn tài không?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(MyStr)
            Else
                Exit Sub
            End If
        End If
        Dim ExcelApp As New Excel.Application
        Dim MyBook As Excel.Workbook = Nothing
        Dim MySheet As Excel.Worksheet = Nothing
        Try
        MyBook = ExcelApp.Workbooks.Add
        MySheet = CType(MyBook.ActiveSheet, Excel.Worksheet)
        'Tạo ra bảng nào
        Dim dTable As DataTable = dtTemp
        Dim col As DataColumn
        Dim row As DataRow
        Dim i As Integer = 0
        Dim j As Integer = 0
        ' Excel cells are 1-based and row 1 holds the headers; for example 3 columns and 2 rows
        ' fill A1:C1 with names and rows 2 and 3 with data.
        For Each col In dTable.Columns
            i = i + 1
            MySheet.Cells(1, i) = col.ColumnName
        Next

        For Each row In dTable.Rows
            j = j + 1
            i = 0
            For Each col In dTable.Columns
                i = i + 1
                ' j + 1 shifts each data row below the header row.
                MySheet.Cells(j + 1, i) = row(col.ColumnName)
            Next
        Next
        MySheet.Columns.AutoFit()
        MyBook.SaveAs(MyStr)
        Finally
            ' Runs on success or failure: the sheet is released first, the already saved book is
            ' closed without saving again, then Excel is quit and released, and GC.Collect lets
            ' the runtime wrappers be reclaimed.
            If MySheet IsNot Nothing Then ReleaseObject(MySheet)
            If MyBook IsNot Nothing Then
                MyBook.Close(False)
                ReleaseObject(MyBook)
            End If
            ExcelApp.Quit()
            ReleaseObject(ExcelApp)
            GC.Collect()
        End Try
        ' Reached only when the Try block finishes without an exception.
        Thongbao("Xuất file excel thành công (File được lưu tại ổ D với tên " & TenFile & ")!", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
    End Sub
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            ' ReleaseComObject returns the remaining reference count, so the loop repeats until it
            ' reaches zero; any exception is caught and ignored.
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        If DataGridView1.DataSource Is Nothing Then Exit Sub

        Dim dt As DataTable = DataGridView1.DataSource

        If dt.Rows.Count > 0 Then
            DataGridView1.DataSource = dt
            DataGridView1.Refresh()
            ' Name is the prefix, the selected class ID, then the day, month and year digits
            ' joined without separators or padding; the file goes to the root of drive D with an
            ' .xls extension.
            Dim TenFile As String = "DanhSachSinhVienDanhGia_LopTinChi_" & cmbLopTinChi.SelectedValue & Date.Now.Day.ToString & Date.Now.Month.ToString & Date.Now.Year.ToString
            ExportToExcel(DataGridView1.DataSource, "D:\" & TenFile & ".xls", TenFile)
            Call Thongbao("Đã thực hiện tổng hợp thành công.", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            lblThucHien.Text = "Đã thực hiện xong"
        Else
            Thongbao("Không có bản ghi nào!", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            lblThucHien.Text = "Không có bản ghi nào!"
        End If
    End Sub

    Private Sub cmdThongKeKhoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThongKeKhoa.Click
        Try
            If cmbKhoa.Text <> "" Then
                Dim ID_Khoa As Integer = cmbKhoa.SelectedValue
                mHoc_ky = cmbHocKyKhoa.SelectedValue
                mNam_hoc = cmbNamKhoa.Text
                Dim TuNgay As Date = dtpTuNgay1.Value
                Dim DenNgay As Date = dtpDenNgay1.Value
                ' A parameterless instance replaces any period-bound clsMonTC, so a later class
                ' report also uses this one.
                clsMonTC = New ESS.Bussines.MonTinChi_Bussines
                Dim dt As DataTable = clsMonTC.TONGHOP_KETQUA_DANHGIA_SINHVIEN(mHoc_ky, mNam_hoc, ID_Khoa, TuNgay, DenNgay)
                DataGridView2.DataSource = dt
            End If
        Catch ex As Exception
            Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExportK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportK.Click
        If DataGridView2.DataSource Is Nothing Then Exit Sub

        Dim dt As DataTable = DataGridView2.DataSource

        If dt.Rows.Count > 0 Then
            DataGridView2.DataSource = dt
            DataGridView2.Refresh()
            ' Uses the faculty name from cmbKhoa.Text rather than its ID, unlike the class export,
            ' which uses the selected ID.
            Dim TenFile As String = "DanhSachSinhVienDanhGia_Khoa_" & cmbKhoa.Text & Date.Now.Day.ToString & Date.Now.Month.ToString & Date.Now.Year.ToString
            ExportToExcel(DataGridView2.DataSource, "D:\" & TenFile & ".xls", TenFile)
            Call Thongbao("Đã thực hiện tổng hợp thành công.", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        Else
            Thongbao("Không có bản ghi nào!", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            lblThucHien.Text = "Không có bản ghi nào!"
        End If
    End Sub
End Class
