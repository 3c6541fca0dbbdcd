' Stand-in for System.Data.OleDb (Microsoft ACE/Jet reading Excel workbooks): Mono's own OleDb
' throws "OleDb is not implemented", even from its finalizer. These types, compiled into CalviNo,
' win over System.Data's and read the workbook's sheets through NPOI, as the Excel provider does:
' the schema lists each sheet as TABLE_NAME "Sheet1$", and "SELECT * FROM [Sheet1$]" fills a
' DataTable whose column names come from the first row when HDR=YES.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbConnection
        Private mWorkbook As IWorkbook

        Public Property ConnectionString As String
        Public ReadOnly Property DataSource As String
        Friend ReadOnly Property HDR As Boolean

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
            Dim b As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            If b.ContainsKey("Data Source") Then DataSource = CStr(b("Data Source"))
            HDR = True
            If b.ContainsKey("Extended Properties") Then
                Dim m As Match = Regex.Match(CStr(b("Extended Properties")), "HDR\s*=\s*(\w+)", RegexOptions.IgnoreCase)
                If m.Success Then HDR = m.Groups(1).Value.ToUpper = "YES"
            End If
        End Sub

        Public Sub Open()
            ' A second Open does nothing here, where a real OleDbConnection that is already open
            ' throws InvalidOperationException.
            If mWorkbook IsNot Nothing Then Exit Sub
            Using fs As New FileStream(DataSource, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                mWorkbook = WorkbookFactory.Create(fs)
            End Using
        End Sub

        ''' <summary>Lets the workbook go; a later Open reads the file again.</summary>
        Public Sub Close()
            If mWorkbook Is Nothing Then Exit Sub
            mWorkbook.Close()
            mWorkbook = Nothing
        End Sub

        ''' <summary>
        ''' Dispose is a plain method here; the real class implements IDisposable.
        ''' </summary>
        Public Sub Dispose()
            Close()
        End Sub

        Friend ReadOnly Property Workbook As IWorkbook
            Get
                ' Opening on first use lets GetOleDbSchemaTable run on a closed connection, where
                ' the real class throws InvalidOperationException.
                Open()
                Return mWorkbook
            End Get
        End Property

        ''' <summary>Each worksheet as a table named "Sheet$" (quoted when the name has spaces), sorted by name.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' Only the Tables schema is served, the restrictions are ignored, and of the
            ' provider's columns only these four are filled.
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException(schema.ToString)
            Dim dt As New DataTable("Tables")
            For Each c As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim names As New List(Of String)
            For i As Integer = 0 To Workbook.NumberOfSheets - 1
                Dim ten As String = Workbook.GetSheetName(i) & "$"
                If Regex.IsMatch(ten, "[^\w$]") Then ten = "'" & ten & "'"
                names.Add(ten)
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            For Each ten As String In names
                dt.Rows.Add(DBNull.Value, DBNull.Value, ten, "TABLE")
            Next
            Return dt
        End Function

        ''' <summary>Reads the sheet named in "SELECT * FROM [Sheet$]" into dt; returns the rows added.</summary>
        Friend Function DocSheet(ByVal sql As String, ByVal dt As DataTable) As Integer
            Dim m As Match = Regex.Match(sql, "^\s*SELECT\s+\*\s+FROM\s+\[?'?(.+?)\$'?\]?\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New NotSupportedException(sql)
            Dim sheet As ISheet = Workbook.GetSheet(m.Groups(1).Value)
            If sheet Is Nothing Then Throw New InvalidOperationException("'" & m.Groups(1).Value & "$' is not a valid name.")

            ' The used rows, blank rows left out.
            Dim rows As New List(Of IRow)
            Dim so_cot As Integer = 0
            For r As Integer = sheet.FirstRowNum To sheet.LastRowNum
                Dim row As IRow = sheet.GetRow(r)
                If row Is Nothing OrElse row.LastCellNum <= 0 Then Continue For
                If Not row.Cells.Any(Function(c) c.CellType <> CellType.Blank AndAlso GiaTri(c) IsNot Nothing) Then Continue For
                rows.Add(row)
                so_cot = Math.Max(so_cot, row.LastCellNum)
            Next
            If rows.Count = 0 Then Return 0
            Dim header As IRow = If(HDR, rows(0), Nothing)
            If HDR Then rows.RemoveAt(0)

            ' A column is typed from its values, as the provider does: all numbers Double, all dates
            ' DateTime, all booleans Boolean, anything else String.
            Dim names As New List(Of String)
            For c As Integer = 0 To so_cot - 1
                Dim ten As String = ""
                If header IsNot Nothing AndAlso header.GetCell(c) IsNot Nothing Then ten = Convert.ToString(GiaTri(header.GetCell(c))).Trim
                If ten = "" OrElse names.Contains(ten, StringComparer.OrdinalIgnoreCase) Then ten = "F" & (c + 1).ToString
                names.Add(ten)
                Dim kieu As Type = Nothing
                For Each row As IRow In rows
                    Dim v As Object = GiaTri(row.GetCell(c))
                    If v Is Nothing Then Continue For
                    If kieu Is Nothing Then
                        kieu = v.GetType
                    ElseIf kieu IsNot v.GetType Then
                        kieu = GetType(String)
                    End If
                Next
                If Not dt.Columns.Contains(ten) Then dt.Columns.Add(ten, If(kieu, GetType(String)))
            Next

            For Each row As IRow In rows
                Dim dr As DataRow = dt.NewRow
                For c As Integer = 0 To so_cot - 1
                    Dim v As Object = GiaTri(row.GetCell(c))
                    If v Is Nothing Then Continue For
                    Dim col As DataColumn = dt.Columns(names(c))
                    dr(col) = If(col.DataType Is GetType(String), Convert.ToString(v), v)
                Next
                dt.Rows.Add(dr)
            Next
            Return rows.Count
        End Function

        Private Shared Function GiaTri(ByVal cell As ICell) As Object
            If cell Is Nothing Then Return Nothing
            Dim kieu As CellType = cell.CellType
            If kieu = CellType.Formula Then kieu = cell.CachedFormulaResultType
            Select Case kieu
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return cell.DateCellValue
                    Return cell.NumericCellValue
                Case CellType.Boolean
                    Return cell.BooleanCellValue
                Case CellType.String
                    Dim s As String = cell.StringCellValue
                    Return If(s = "", Nothing, s)
                Case Else
                    Return Nothing
            End Select
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly mSql As String
        Private ReadOnly mConnection As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            mSql = selectCommandText
            mConnection = selectConnection
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Only SELECT * FROM a sheet is understood, and the connection stays open afterwards,
            ' while the real Fill closes again a connection it had to open.
            Return mConnection.DocSheet(mSql, dataTable)
        End Function
    End Class

End Namespace
