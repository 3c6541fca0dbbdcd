' Stand-in for DevExpress XtraGrid's export: the shown columns and rows written to a real workbook with NPOI.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace DevExpress.XtraGrid.Views.Grid

    Partial Public Class GridView

        Public Sub ExportToXls(ByVal path As String)
            WriteWorkbook(New HSSFWorkbook, path)
        End Sub

        ''' <summary>options (XlsxExportOptions) only set the look.</summary>
        Public Sub ExportToXlsx(ByVal path As String, Optional ByVal options As Object = Nothing)
            WriteWorkbook(New XSSFWorkbook, path)
        End Sub

        ''' <summary>Captions in bold, then one line per row as the grid shows it (lookups by their text).</summary>
        Private Sub WriteWorkbook(ByVal book As IWorkbook, ByVal path As String)
            Dim sheet As ISheet = book.CreateSheet("Sheet1")
            ' Grouped columns are written as plain leading columns with each data row on one line
            ' and no group header rows, unlike the XtraGrid export, which writes a row for each
            ' group.
            Dim cols As List(Of GridColumn) = Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).Concat(ShownColumns).ToList
            Dim bold As ICellStyle = book.CreateCellStyle
            Dim font As IFont = book.CreateFont
            font.Boldweight = CShort(FontBoldWeight.Bold)
            bold.SetFont(font)
            Dim dateStyle As ICellStyle = book.CreateCellStyle
            dateStyle.DataFormat = book.CreateDataFormat.GetFormat("dd/MM/yyyy")
            Dim header As IRow = sheet.CreateRow(0)
            For c As Integer = 0 To cols.Count - 1
                Dim cell As ICell = header.CreateCell(c)
                cell.SetCellValue(cols(c).ToString)
                cell.CellStyle = bold
                sheet.SetColumnWidth(c, Math.Min(255, Math.Max(8, cols(c).Width \ 7)) * 256)
            Next
            For h As Integer = 0 To RowCount - 1
                Dim line As IRow = sheet.CreateRow(h + 1)
                For c As Integer = 0 To cols.Count - 1
                    Dim value As Object = GetRowCellValue(h, cols(c))
                    Dim cell As ICell = line.CreateCell(c)
                    Dim lookup As RepositoryItemLookUpEdit = TryCast(cols(c).ColumnEdit, RepositoryItemLookUpEdit)
                    If lookup IsNot Nothing Then value = LookupText(lookup, value)
                    If value Is Nothing OrElse IsDBNull(value) Then
                        Continue For
                    ElseIf TypeOf value Is Boolean Then
                        cell.SetCellValue(CBool(value))
                    ElseIf TypeOf value Is Date Then
                        cell.SetCellValue(CDate(value))
                        cell.CellStyle = dateStyle
                    ElseIf TypeOf value Is String OrElse Not IsNumeric(value) Then
                        cell.SetCellValue(value.ToString)
                    Else
                        cell.SetCellValue(CDbl(value))
                    End If
                Next
            Next
            Using file As New IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.Write)
                book.Write(file)
            End Using
        End Sub

        Private Shared Function LookupRows(ByVal lookup As RepositoryItemLookUpEdit) As IEnumerable(Of DataRowView)
            Dim list As DataView = TryCast(lookup.DataSource, DataView)
            If list Is Nothing AndAlso TypeOf lookup.DataSource Is DataTable Then list = DirectCast(lookup.DataSource, DataTable).DefaultView
            If list Is Nothing OrElse Not list.Table.Columns.Contains(lookup.ValueMember) OrElse Not list.Table.Columns.Contains(lookup.DisplayMember) Then Return {}
            Return list.Cast(Of DataRowView)
        End Function

        Private Shared Function LookupText(ByVal lookup As RepositoryItemLookUpEdit, ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return value
            For Each r As DataRowView In LookupRows(lookup)
                If Object.Equals(r(lookup.ValueMember).ToString, value.ToString) Then Return r(lookup.DisplayMember)
            Next
            Return value
        End Function

    End Class

End Namespace
