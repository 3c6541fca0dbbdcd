' Reads graduate records from one worksheet of an Excel workbook the user picks, shows them in a
' grid with a tick column, and prints diplomas or a graduation certificate for the ticked rows.
' Two open-and-select pairs share the workbook path, the Loader flag and the grid: cmdOpen lists
' sheets into cmbChonFile, whose selection reads the sheet and fills in the English name and date
' columns, while cmdOpen1 and cmbChonFile1 read a sheet without that fill-in. Both print handlers
' take the grid's DataView, filter it on f_chon and pass the result to a report class.
Imports System.Math
Imports ESS.Bussines
Imports System.IO
Imports ESS.Objects
Imports ESSUtility
Imports ESS.Database


Public Class frmEDU_InBangChungChi
    ''' <summary>
    ''' Stays False until Load has run and while a sheet is being read, so selection events raised
    ''' during setup or during a load are ignored.
    ''' </summary>
    Dim Loader As Boolean = False

    ''' <summary>
    ''' Path of the last workbook opened by either button; both select handlers read from it, so
    ''' opening through one pair changes what the other combo reads.
    ''' </summary>
    Dim xlsFileName As String = ""

    Dim clsCTDT As ChuongTrinhDaoTao_Bussines
    Dim clsDiem As New Diem_Bussines
    Dim mKy_dang_ky As Integer = 0
    Dim dt As DataTable

    Private Sub lorlaVia_NhapDiemExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    Private Sub lorlaVia_NhapDiemExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getFont(cmbFont)
        Loader = True
    End Sub

    Private Sub lorlaVia_NhapDiemExcel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A 90 degree angle runs the gradient top to bottom over the whole form; the brush is
        ' disposed straight after the fill because one is created on every paint.
        Dim brush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Me.Width, Me.Height)
        brush.Dispose()
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        With dlgOpenFile
            .Filter = "Tệp Excel (*.xls, *.xlsx)|*.xls; *.xlsx"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName

            Dim dbConnect As Data.OleDb.OleDbConnection = Nothing
            Try
                cmbChonFile.Items.Clear()
                ' HDR=YES makes the first sheet row the column names, so that row must hold names
                ' such as f_hotenvn that the select handler looks up.
                dbConnect = New Data.OleDb.OleDbConnection( _
                    "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                    "Data Source=" & xlsFileName & ";" & _
                    "Extended Properties=""Excel 12.0;HDR=YES;""")
                dbConnect.Open()
                Dim dt As DataTable
                ' Each worksheet or named range comes back as one row whose TABLE_NAME, for
                ' example Sheet1$, is what the SELECT later puts in brackets.
                dt = dbConnect.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, Nothing)
                If dt.Rows.Count > 0 Then
                    FillCombo(cmbChonFile, dt, "TABLE_NAME", "TABLE_NAME")
                End If
                If cmbChonFile.Items.Count > 0 Then
                    ' Setting the index raises SelectedIndexChanged, and since Loader is True
                    ' after Load, the first sheet is read at once; the handler opens its own
                    ' connection, so this one can be disposed below.
                    cmbChonFile.SelectedIndex = 0
                End If
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Finally
                ' Runs on failure as well, so a workbook that fails to open does not stay locked
                ' by this connection.
                If dbConnect IsNot Nothing Then dbConnect.Dispose()
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If Not Loader Then Return
        If cmbChonFile.SelectedIndex < 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Nothing can be read until a workbook has been opened.
        If xlsFileName.Trim <> "" Then
            Try
                Loader = False
                grvSinhVienTN.DataSource = Nothing

                Dim dbConnect As Data.OleDb.OleDbConnection
                Dim dbDataAdapter As Data.OleDb.OleDbDataAdapter
                dbConnect = New Data.OleDb.OleDbConnection( _
                    "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                    "Data Source=" & xlsFileName & ";" & _
                    "Extended Properties=""Excel 12.0;HDR=YES;""")
                ' The adapter opens and closes the connection itself during Fill; the brackets are
                ' needed because sheet names end in $.
                dbDataAdapter = New Data.OleDb.OleDbDataAdapter("SELECT * FROM [" & cmbChonFile.Text & "]", dbConnect)

                Dim dt As New DataTable
                dbDataAdapter.Fill(dt)
                ' The tick column is added after Fill and set False on every row, so the print
                ' filter f_chon='True' matches nothing until the user ticks rows.
                dt.Columns.Add("f_chon", GetType(Boolean))

                For i As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(i).Item("f_chon") = False
                    ' The sheet must contain f_hotenta, f_hotenvn, f_phaita, f_ngaysinhta and
                    ' f_ngaysinh; a missing one makes Item throw, the Catch shows the message and
                    ' the grid stays empty. An English name is built only when it is blank and a
                    ' Vietnamese name exists, prefixed by f_phaita and a space when chkTienTo is
                    ' ticked.
                    If dt.Rows(i).Item("f_hotenta").ToString = "" AndAlso dt.Rows(i).Item("f_hotenvn").ToString <> "" Then
                        dt.Rows(i).Item("f_hotenta") = IIf(chkTienTo.Checked, dt.Rows(i).Item("f_phaita").ToString & " " & ChuyenSangKhongDau(dt.Rows(i).Item("f_hotenvn").ToString), ChuyenSangKhongDau(dt.Rows(i).Item("f_hotenvn").ToString))
                    Else
                        ' Rewriting the value as a string turns a DBNull into an empty string, so
                        ' the column holds no nulls afterwards.
                        dt.Rows(i).Item("f_hotenta") = dt.Rows(i).Item("f_hotenta").ToString
                    End If
                    If dt.Rows(i).Item("f_ngaysinhta").ToString = "" AndAlso dt.Rows(i).Item("f_ngaysinh").ToString <> "" Then
                        ' Uses the current culture's month name with two spaces before the year,
                        ' so 7 March 1995 becomes 07 March  1995 under an English culture; a value
                        ' CDate cannot parse throws and ends the whole load.
                        dt.Rows(i).Item("f_ngaysinhta") = Format(CDate(dt.Rows(i).Item("f_ngaysinh")), "dd MMMM  yyyy")
                    Else
                        dt.Rows(i).Item("f_ngaysinhta") = dt.Rows(i).Item("f_ngaysinhta").ToString
                    End If
                Next

                ' Both print handlers and chkAll cast DataSource back to DataView, so the grid
                ' must stay bound to a view rather than the table.
                grvSinhVienTN.DataSource = dt.DefaultView
                Loader = True
            Catch ex As Exception
                ' Restores the gate after a failure so a later sheet choice is still handled.
                Loader = True
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdFontFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFontFile.Click
        If cmbFont.Text <> "" Then
            If Not grvSinhVienTN.DataSource Is Nothing Then
                Me.Cursor = Cursors.WaitCursor
                Convert_font(cmbFont.Text, grvSinhVienTN.DataSource)
                Me.Cursor = Cursors.Default
            Else
                Thongbao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            Thongbao("Bạn hãy chọn font chữ của file dữ liệu nguồn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbFont.Focus()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim objForm As New lorlaVia_ProgressBar
        With objForm
            Try
                ' Stops when no sheet is chosen or no blank type is picked, after marking the
                ' offending controls.
                If Check_valid() = False Then
                    Exit Sub
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' If no sheet has been loaded, the cast gives Nothing and dv.Table below throws;
                ' the Catch shows that message.
                Dim dv As DataView = CType(grvSinhVienTN.DataSource, DataView)
                ' Only the ticked rows are printed; the grid keeps showing every row.
                dv = New DataView(dv.Table, "f_chon='True'", dv.Sort, DataViewRowState.CurrentRows)
                If dv.Count = 0 Then
                    Thongbao("Bạn hãy chọn sinh viên cần In bằng.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
                ' The blank type's index picks one of six report layouts; since Check_valid only
                ' checks that the text is not empty, any index outside 0 to 5 prints nothing and
                ' shows no message.
                Select Case cmdPhoi_bang.SelectedIndex
                    Case 0
                        Dim rpt As New rpt_InBangTotNghiep1(dv)
                        PrintXtraReport(rpt, False)
                    Case 1
                        Dim rpt As New rpt_InBangTotNghiep2(dv)
                        PrintXtraReport(rpt, False)
                    Case 2
                        Dim rpt As New rpt_InBangTotNghiep3(dv)
                        PrintXtraReport(rpt, False)
                    Case 3
                        Dim rpt As New rpt_InBangTotNghiep4(dv)
                        PrintXtraReport(rpt, False)
                    Case 4
                        Dim rpt As New rpt_InBangTotNghiep5(dv)
                        PrintXtraReport(rpt, False)
                    Case 5
                        Dim rpt As New rpt_InBangTotNghiep5_BanSao(dv)
                        PrintXtraReport(rpt, False)
                End Select
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Finally
                objForm.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when a sheet and a blank type are both chosen; each failing control gets
    ''' an error icon, and the first one found takes the focus.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim ctrl As Control = Nothing
        If Not ErrorProvider1 Is Nothing Then
            ' Clears icons left over from a previous check before the controls are tested again.
            ErrorProvider1.Dispose()
        End If

        If cmbChonFile.SelectedIndex < 0 Then
            ' ctrl keeps the first failing control only, so focus goes to the sheet combo when
            ' both checks fail.
            SetErrPro(cmbChonFile, ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft) : If ctrl Is Nothing Then ctrl = cmbChonFile
        End If
        If cmdPhoi_bang.Text = "" Then
            SetErrPro(cmdPhoi_bang, ErrorProvider1, "Bạn phải chọn loại phôi cần in ", ErrorIconAlignment.MiddleLeft) : If ctrl Is Nothing Then ctrl = cmdPhoi_bang
        End If

        If Not ctrl Is Nothing Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Thông báo", ContentAlignment.MiddleCenter)
            ctrl.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPhoi_bang.SelectedIndexChanged, cmbFont.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Prints the certificate for the ticked rows without calling Check_valid; with no sheet
    ''' loaded, the same null view error is caught and shown.
    ''' </summary>
    Private Sub cmdPrint_GCN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint_GCN.Click
        Try
            Dim dv As DataView = CType(grvSinhVienTN.DataSource, DataView)
            ' Only the ticked rows are printed, the same as the diploma print does.
            dv = New DataView(dv.Table, "f_chon='True'", dv.Sort, DataViewRowState.CurrentRows)
            If dv.Count = 0 Then
                Thongbao("Bạn hãy chọn sinh viên cần quyết định.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim itemPrint As New rpt_TORSATRA_GiayChungNhan_TotNghiep(dv)
            PrintXtraReport(itemPrint, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shares xlsFileName with cmdOpen, so a workbook opened here replaces the path cmbChonFile
    ''' reads from as well.
    ''' </summary>
    Private Sub cmdOpen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen1.Click
        With dlgOpenFile
            .Filter = "Tệp Excel (*.xls, *.xlsx)|*.xls; *.xlsx"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName

            Dim dbConnect As Data.OleDb.OleDbConnection = Nothing
            Try
                cmbChonFile1.Items.Clear()
                dbConnect = New Data.OleDb.OleDbConnection( _
                    "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                    "Data Source=" & xlsFileName & ";" & _
                    "Extended Properties=""Excel 12.0;HDR=YES;""")
                dbConnect.Open()
                Dim dt As DataTable
                dt = dbConnect.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, Nothing)
                If dt.Rows.Count > 0 Then
                    FillCombo(cmbChonFile1, dt, "TABLE_NAME", "TABLE_NAME")
                End If
                If cmbChonFile1.Items.Count > 0 Then
                    cmbChonFile1.SelectedIndex = 0
                End If
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Finally
                If dbConnect IsNot Nothing Then dbConnect.Dispose()
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Unlike cmbChonFile's handler, it only adds the tick column and fills in no names or dates,
    ''' so the sheet needs none of those columns.
    ''' </summary>
    Private Sub cmbChonFile1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChonFile1.SelectedIndexChanged
        If Not Loader Then Return
        If cmbChonFile1.SelectedIndex < 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If xlsFileName.Trim <> "" Then
            Try
                ' Gate closed while the grid is rebound, matching the other select handler.
                Loader = False
                grvSinhVienTN.DataSource = Nothing

                Dim dbConnect As Data.OleDb.OleDbConnection
                Dim dbDataAdapter As Data.OleDb.OleDbDataAdapter
                dbConnect = New Data.OleDb.OleDbConnection( _
                    "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                    "Data Source=" & xlsFileName & ";" & _
                    "Extended Properties=""Excel 12.0;HDR=YES;""")
                dbDataAdapter = New Data.OleDb.OleDbDataAdapter("SELECT * FROM [" & cmbChonFile1.Text & "]", dbConnect)

                Dim dt As New DataTable
                dbDataAdapter.Fill(dt)
                dt.Columns.Add("f_chon", GetType(Boolean))

                For i As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(i).Item("f_chon") = False
                Next

                grvSinhVienTN.DataSource = dt.DefaultView
                Loader = True
            Catch ex As Exception
                Loader = True
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' Nothing is bound before a sheet has been read, so the tick-all box does nothing until
        ' then.
        Dim dv As DataView = CType(grvSinhVienTN.DataSource, DataView)
        If dv Is Nothing Then Exit Sub
        Dim Row As Integer = dv.Count - 1
        ' Only rows visible in the view are set; rows hidden by the view's filter keep their
        ' current tick.
        For i As Integer = 0 To Row
            dv.Item(i).Item("f_chon") = chkAll.Checked
        Next

        ' Re-binding the same view leaves the grid on a DataView, which the print handlers rely
        ' on.
        grvSinhVienTN.DataSource = dv
    End Sub
End Class
