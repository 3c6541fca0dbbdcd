' Imports a list of students from an Excel .xls sheet as graduation registrations. Opening a file
' lists its worksheets in cmbChonFile, and picking one loads the rows into the grid and lists its
' columns in cmbCot_ma. An optional step converts the grid text from the chosen source font.
' Saving looks up each code in the chosen column and adds a registration for every student found,
' then closes the form with Tag set to 1 on success or 0 on failure. The Loader flag is shared
' between the open and selection handlers, so SelectedIndexChanged does nothing while the combo
' lists are being rebuilt.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports ESS.Bussines
Public Class lorlaVia_NhapDanhSachDangKyTotNghiep_NhapExcel
    ''' <summary>
    ''' When False, cmbChonFile_SelectedIndexChanged returns at once; it becomes True after Load and
    ''' again after every load attempt, including failed ones.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Stays empty until a file is picked; the selection handler skips loading while it is blank.
    ''' </summary>
    Dim xlsFileName As String = ""
    ''' <summary>
    ''' Shared business object that cmdSave_Click uses to add each registration.
    ''' </summary>
    Dim cls As New DanhSachLuanVanThiNoTotNghiep_Bussines
    Dim dt As DataTable
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub lorlaVia_NhapDiemExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then Call HandleCombo_Delkey(Me)
    End Sub

    Private Sub lorlaVia_NhapDanhSachLopTinChi_NhapExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call getFont(cmbFont)
        Call SetQuyenTruyCap(Nothing, cmdSave, Nothing, Nothing)
        ' Loader is set last, so any selection events raised while the form is being set up are
        ' ignored.
        Loader = True
    End Sub

    Private Sub lorlaVia_NhapDiemExcel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Draws a gradient from gBgColor1 to gBgColor2 at a 90 degree angle over the whole form;
        ' the brush is disposed after each paint.
        Dim br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        br.Dispose()
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        With dlgOpenFile
            .InitialDirectory = Application.StartupPath
            .Filter = "Tệp Excel|*.xls"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            ' Takes the last three characters of the trimmed, lower-cased path, so
            ' "C:\Data\DS.XLS" gives "xls".
            Dim fileExt As String = xlsFileName.Trim.ToLower.Substring(xlsFileName.Trim.Length - 3, 3)
            If fileExt = "xls" Then
                ' Cleared so that emptying and refilling cmbChonFile does not start a sheet load
                ' partway through.
                Loader = False
                Try
                    ' Kết nối tới CSDL là tập tin xls (Excel)
                    Me.cmbChonFile.Items.Clear()

                    Dim conn As ADODB.Connection
                    conn = New ADODB.Connection
                    Dim rsSheet As ADODB.Recordset
                    rsSheet = New ADODB.Recordset
                    ' HDR=YES makes Jet treat the first row of each sheet as column names.
                    conn.Open("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                              "Data Source=" & xlsFileName & ";" & _
                              "Extended Properties=""Excel 8.0;HDR=YES;""", "", "", -1)

                    ' The table schema lists worksheets and named ranges; the filter keeps only
                    ' names ending in "$", which is how Jet reports worksheets, so "Sheet1$" is
                    ' kept and a range named "Ds" is dropped.
                    rsSheet = conn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
                    While Not rsSheet.EOF
                        If rsSheet.Fields("TABLE_NAME").Value.ToString.Length > 0 AndAlso rsSheet.Fields("TABLE_NAME").Value.ToString.Substring(rsSheet.Fields("TABLE_NAME").Value.ToString.Length - 1, 1) = "$" Then
                            Me.cmbChonFile.Items.Add(rsSheet.Fields("TABLE_NAME").Value)
                        End If
                        rsSheet.MoveNext()
                    End While
                    rsSheet.Close()
                    conn.Close()
                    ' Loader is restored before index 0 is selected, so that assignment fires
                    ' SelectedIndexChanged and loads the first sheet straight away.
                    Loader = True
                    If Me.cmbChonFile.Items.Count > 0 Then
                        Me.cmbChonFile.SelectedIndex = 0
                    End If
                Catch ex As Exception
                    ' Reset on failure as well, or every later selection would be ignored.
                    Loader = True
                    ThongBao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                End Try
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If Loader = False Then Exit Sub
        If cmbChonFile.SelectedIndex >= 0 Then
            Cursor = Cursors.WaitCursor
            If xlsFileName.Trim <> "" Then
                Try
                    ' Loader stays False while the sheet loads, so clearing cmbCot_ma and
                    ' rebinding the grid do not re-enter this handler.
                    Loader = False
                    ' The grid and the column list are cleared first, so a failed load leaves both
                    ' empty instead of showing the previous sheet.
                    grdViewDanhSach.DataSource = Nothing
                    Me.cmbCot_ma.Items.Clear()
                    Dim MyConnection As System.Data.OleDb.OleDbConnection
                    Dim MyCommand As System.Data.OleDb.OleDbDataAdapter
                    ' Kết nối tới CSDL là tập tin xls (Excel)
                    MyConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 8.0;HDR=YES;""")

                    'Đọc dữ liệu từ một Sheet được chọn trong danh sách
                    MyCommand = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM [" & cmbChonFile.Text & "]", MyConnection)
                    Dim dtSource As New DataTable
                    MyCommand.Fill(dtSource)
                    Me.grdViewDanhSach.DataSource = dtSource
                    ' Each newly loaded sheet re-enables font conversion; cmdFontFile_Click turns
                    ' it off after one run, so a sheet is converted at most once per load.
                    cmdFontFile.Enabled = True
                    If dtSource.Columns.Count > 0 Then
                        Dim iCol As Integer
                        For iCol = 0 To dtSource.Columns.Count - 1
                            ' With HDR=YES these are the header texts from the sheet's first row;
                            ' the user picks the student code column from them.
                            Me.cmbCot_ma.Items.Add(dtSource.Columns.Item(iCol).ColumnName)
                            ' Cleared so that Convert_font can rewrite the cell values in place.
                            dtSource.Columns(iCol).ReadOnly = False
                        Next
                    End If
                    Loader = True
                Catch ex As Exception
                    Loader = True
                    ThongBao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                End Try
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdFontFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFontFile.Click
        If cmbFont.Text <> "" Then
            If grdViewDanhSach.DataSource IsNot Nothing Then
                Cursor = Cursors.WaitCursor
                ' Converts the DataTable that is bound to the grid, so the save step reads the
                ' converted text.
                Convert_font(cmbFont.Text, grdViewDanhSach.DataSource)
                cmdFontFile.Enabled = False
                Cursor = Cursors.Default
            Else
                ThongBao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            ThongBao("Bạn hãy chọn font chữ của file dữ liệu nguồn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbFont.Focus()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Only the column choice is checked here.
        If cmbCot_ma.Text = "" Then
            ThongBao("Bạn hạy chọn cột mã sinh viên trong file Excel", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Try
            Try
                Dim iIDSV As Integer = 0
                Dim sMa_SV As String = ""
                Dim col_ma As String = cmbCot_ma.Text

                Dim cls_Hs As New HoSo_Bussines
                ' If no sheet has been loaded this is Nothing, and the exception from tbl.Rows is
                ' handled by the inner Catch, which reports failure and sets Tag to 0.
                Dim tbl As DataTable = grdViewDanhSach.DataSource

                For i As Integer = 0 To tbl.Rows.Count - 1
                    ' DBNull cells become "", and those rows and whitespace-only codes are skipped
                    ' on the next line.
                    sMa_SV = IIf(IsDBNull(tbl.Rows(i)(col_ma)), "", tbl.Rows(i)(col_ma))
                    If sMa_SV.Trim = "" Then Continue For
                    ' Rows whose code gives an ID of 0 or less are skipped without any message, so
                    ' the success message can appear even when no student was added.
                    iIDSV = cls_Hs.GetID_SV(Trim(sMa_SV))
                    If iIDSV > 0 Then
                        Dim objsv As New ESS.Objects.ESSDanhSachLuanVanThiNoTotNghiep()
                        objsv.ID_sv = iIDSV
                        ' Both approval flags are set for every imported student.
                        objsv.CoVan_duyet = True
                        objsv.SinhVien_duyet = True
                        cls.CapNhat_XetTotNghiep_DangKy_Them(objsv)
                    End If
                Next
                ' Tag tells the caller the outcome: 1 after all rows are processed, 0 if an
                ' exception stopped the loop.
                Me.Tag = 1
                ThongBao("Nhập dữ liệu sinh viên đăng ký xét tốt nghiệp thành công", MsgBoxStyle.Information, "Nhập dữ liệu sinh viên đăng ký xét tốt nghiệp", ContentAlignment.MiddleCenter)
            Catch ex As Exception
                ThongBao("Lỗi nhập dữ liệu sinh viên lớp tín chỉ", MsgBoxStyle.Information, "Nhập dữ liệu sinh viên lớp tín chỉ", ContentAlignment.MiddleCenter)
                Me.Tag = 0
            End Try
        Finally
            ' The form closes after a save attempt whether it succeeded or failed.
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Marks each combo that has nothing selected, then focuses the first one marked and returns
    ''' False; returns True when a sheet and a code column are both chosen.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim ctl As Control = Nothing
        ' Disposing the provider removes the error icons from the previous check before the new
        ' one runs.
        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()

        If Me.cmbChonFile.SelectedIndex < 0 Then
            SetErrPro(Me.cmbChonFile, ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft)
            ' ctl keeps only the first invalid control, so focus goes to the sheet combo before
            ' the column combo.
            If ctl Is Nothing Then ctl = Me.cmbChonFile
        End If
        If Me.cmbCot_ma.SelectedIndex < 0 Then
            SetErrPro(Me.cmbCot_ma, ErrorProvider1, "Bạn phải chọn cột mã sinh viên", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = Me.cmbCot_ma
        End If

        If Not (ctl Is Nothing) Then
            Beep()
            ThongBao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            Check_valid = False
            ctl.Focus()
        Else
            Check_valid = True
        End If
    End Function

End Class
