Imports System.Data.OleDb
Imports ESS.Bussines

''' <summary>
''' Nhập sinh viên vào một lớp tín chỉ từ tệp Excel: chọn tệp, trang tính và cột mã sinh viên;
''' Lưu đăng ký những sinh viên chưa có trong lớp. Tag = 1 khi đã nhập.
''' </summary>
Public Class lorlaVia_NhapDanhSachLopTinChi_NhapExcel
    Inherits Form

    ''' <summary>
    ''' The credit class that every imported student is registered into, passed in by the caller.
    ''' </summary>
    Private mID_lop_tc As Integer
    Private mKy_dang_ky As Integer
    Private xlsFileName As String = ""
    ''' <summary>
    ''' Stays False while MoTep refills the sheet list, so SelectedIndexChanged events raised by
    ''' Items.Clear are ignored; it becomes True just before the first sheet is selected, so that
    ''' selection does load the grid.
    ''' </summary>
    Private Loader As Boolean = False
    Friend WithEvents cmdOpen As New Button With {.Text = "Mở tệp...", .AutoSize = True}
    Friend WithEvents cmbChonFile As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    Friend cmbCot_ma As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    Friend grdViewDanhSach As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents cmdSave As New Button With {.Text = "Lưu", .AutoSize = True}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .AutoSize = True}
    Friend dlgOpenFile As New OpenFileDialog With {.Filter = "Tệp Excel|*.xls;*.xlsx"}

    Public Sub New(ByVal ID_lop_tc As Integer, ByVal Ky_dang_ky As Integer)
        mID_lop_tc = ID_lop_tc
        mKy_dang_ky = Ky_dang_ky
        Text = "NHẬP SINH VIÊN LỚP TÍN CHỈ"
        Size = New Size(760, 480)
        StartPosition = FormStartPosition.CenterParent
        Tag = 0
        Dim pn As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        pn.Controls.AddRange(New Control() {cmdOpen, New Label With {.Text = "Trang tính", .AutoSize = True}, cmbChonFile,
                                            New Label With {.Text = "Cột mã sinh viên", .AutoSize = True}, cmbCot_ma, cmdSave, cmdClose})
        Controls.Add(grdViewDanhSach) : Controls.Add(pn)
    End Sub

    ''' <summary>Mở một tệp đã biết (không hỏi tên tệp).</summary>
    Public Sub MoTep(ByVal FileName As String)
        xlsFileName = FileName
        Loader = False
        cmbChonFile.Items.Clear()
        ' HDR=YES makes the first row of each sheet supply the column names that later appear in
        ' cmbCot_ma.
        Dim cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
        For Each r As DataRow In cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing).Rows
            ' Each schema row's TABLE_NAME is later used verbatim, in brackets, as the source of
            ' the SELECT.
            cmbChonFile.Items.Add(r("TABLE_NAME").ToString)
        Next
        cn.Close()
        Loader = True
        ' With Loader already True, selecting index 0 raises cmbChonFile_SelectedIndexChanged,
        ' which loads the first sheet; a workbook with no tables leaves the grid as it was.
        If cmbChonFile.Items.Count > 0 Then cmbChonFile.SelectedIndex = 0
    End Sub

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        If dlgOpenFile.ShowDialog = DialogResult.OK Then
            Try
                ' Any error while reading the workbook is reported, and the form stays open with
                ' whatever was loaded before.
                MoTep(dlgOpenFile.FileName)
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
    End Sub

    Private Sub cmbChonFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If Not Loader Or cmbChonFile.SelectedIndex < 0 Then Exit Sub
        Try
            Dim cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
            Dim dt As New DataTable
            ' Fill opens and closes the connection itself; the name is wrapped in brackets because
            ' sheet names can contain spaces or $.
            Call New OleDbDataAdapter("SELECT * FROM [" & cmbChonFile.Text & "]", cn).Fill(dt)
            cn.Close()
            ' The grid is bound to this DataTable, and cmdSave reads its rows back through
            ' DataSource rather than through the grid cells.
            grdViewDanhSach.DataSource = dt
            cmbCot_ma.Items.Clear()
            For Each c As DataColumn In dt.Columns
                cmbCot_ma.Items.Add(c.ColumnName)
            Next
            ' Defaults to the first column, so cmdSave's empty-column check only stops the import
            ' when no sheet has been loaded.
            If cmbCot_ma.Items.Count > 0 Then cmbCot_ma.SelectedIndex = 0
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If cmbCot_ma.Text = "" Or grdViewDanhSach.DataSource Is Nothing Then
                Thongbao("Bạn hạy chọn cột mã sinh viên trong file Excel", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim cls_Hs As New HoSo_Bussines
            Dim clsLTC As New DanhSachLopTinChi_Bussines
            Dim so_sv As Integer = 0, sLoi As String = ""
            For Each r As DataRow In CType(grdViewDanhSach.DataSource, DataTable).Rows
                ' The chosen column is read by name and trimmed, so padded codes still match;
                ' blank cells are skipped and not reported.
                Dim sMa_sv As String = r(cmbCot_ma.Text).ToString.Trim
                If sMa_sv = "" Then Continue For
                Dim ID_sv As Integer = cls_Hs.GetID_SV(sMa_sv)
                ' A 0 from GetID_SV is treated as an unknown code; such codes are collected in
                ' sLoi for the final message, so the import does not stop.
                If ID_sv = 0 Then
                    sLoi &= sMa_sv & ", "
                ElseIf Not clsLTC.KiemTraTonTai_ESSDanhSachLopTinChi_Import(ID_sv, mID_lop_tc) Then
                    clsLTC.ThemMoi_ESSDanhSachLopTinChi_Import(New ESS.Objects.ESSDanhSachLopTinChi With {.ID_sv = ID_sv, .ID_lop_tc = mID_lop_tc, .Ly_do = ""})
                    so_sv += 1
                End If
            Next
            ' Tag becomes 1 once the loop finishes, even when so_sv is 0. An exception partway
            ' through leaves Tag at 0, although the rows before it are already saved.
            Tag = 1
            ' For example, with two students added and unknown codes A1 and B2 the message reports
            ' 2 and lists "A1, B2, ", keeping the trailing separator.
            Thongbao("Đã nhập " & so_sv & " sinh viên vào lớp tín chỉ." & IIf(sLoi = "", "", vbCrLf & "Không có mã sinh viên: " & sLoi), MsgBoxStyle.Information, "Nhập dữ liệu sinh viên lớp tín chỉ", ContentAlignment.MiddleCenter)
            Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
