' Stand-in for Microsoft.Office.Interop.Excel: the workbook, sheet, cell and range members the
' files call. Cells keep their values and fonts in memory; SaveAs writes a real .xls (or .xlsx)
' workbook through NPOI.
Imports System.Drawing
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        ''' <summary>
        ''' Quit does nothing here; in Excel it closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property ActiveSheet As Object = New Worksheet

        ''' <summary>
        ''' Only the file name is used: a name ending in .xlsx gives an .xlsx file and any other
        ''' name a binary .xls, while Excel takes the format from its FileFormat argument.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As Object)
            Dim ws As Worksheet = ActiveSheet
            Dim wb As IWorkbook = If(CStr(Filename).ToLower.EndsWith(".xlsx"), CType(New XSSFWorkbook, IWorkbook), New HSSFWorkbook)
            Dim sh As ISheet = wb.CreateSheet("Sheet1")
            Dim kieu As New Dictionary(Of String, ICellStyle)
            For Each o As KeyValuePair(Of Point, CellData) In ws.Data
                Dim row As IRow = If(sh.GetRow(o.Key.Y - 1), sh.CreateRow(o.Key.Y - 1))
                Dim cell As ICell = row.CreateCell(o.Key.X - 1)
                Dim v As Object = o.Value.Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                ElseIf TypeOf v Is Date Then
                    ' Dates are stored as text here; Excel stores them as numbers with a date
                    ' format.
                    cell.SetCellValue(CStr(v))
                ElseIf TypeOf v Is Boolean Then
                    cell.SetCellValue(CBool(v))
                ElseIf IsNumeric(v) AndAlso Not TypeOf v Is String Then
                    cell.SetCellValue(CDbl(v))
                Else
                    cell.SetCellValue(CStr(v))
                End If
                Dim f As Font = o.Value.Font
                If f.Name Is Nothing AndAlso f.Size Is Nothing AndAlso Not f.Bold AndAlso f.Color Is Nothing Then Continue For
                Dim key As String = f.Name & "|" & f.Size & "|" & f.Bold & "|" & f.Color
                If Not kieu.ContainsKey(key) Then
                    Dim nf As IFont = wb.CreateFont
                    If f.Name IsNot Nothing Then nf.FontName = f.Name
                    If f.Size IsNot Nothing Then nf.FontHeightInPoints = CShort(f.Size)
                    nf.IsBold = f.Bold
                    If f.Color IsNot Nothing Then
                        Dim c As Color = ColorTranslator.FromOle(CInt(f.Color))
                        If TypeOf nf Is XSSFFont Then
                            CType(nf, XSSFFont).SetColor(New XSSFColor(New Byte() {c.R, c.G, c.B}))
                        Else
                            nf.Color = CType(wb, HSSFWorkbook).GetCustomPalette.FindSimilarColor(c.R, c.G, c.B).Indexed
                        End If
                    End If
                    Dim st As ICellStyle = wb.CreateCellStyle
                    st.SetFont(nf)
                    kieu(key) = st
                End If
                cell.CellStyle = kieu(key)
            Next
            For Each m As Rectangle In ws.Merges
                sh.AddMergedRegion(New CellRangeAddress(m.Top - 1, m.Bottom - 2, m.Left - 1, m.Right - 2))
            Next
            If ws.AutoFitCols IsNot Nothing AndAlso ws.Data.Count > 0 Then
                For c As Integer = Math.Max(ws.AutoFitCols.Value.X, ws.Data.Keys.Min(Function(p) p.X)) To Math.Min(ws.AutoFitCols.Value.Y, ws.Data.Keys.Max(Function(p) p.X))
                    sh.AutoSizeColumn(c - 1)
                Next
            End If
            Using fs As New FileStream(CStr(Filename), FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub

        ''' <summary>
        ''' Does nothing and ignores SaveChanges; in Excel it closes the workbook.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    ''' <summary>One cell's value and font.</summary>
    Friend Class CellData
        Public Value As Object
        Public Font As New Font
    End Class

    Public Class Worksheet
        Friend ReadOnly Data As New Dictionary(Of Point, CellData)
        Friend ReadOnly Merges As New List(Of Rectangle)
        Friend AutoFitCols As Point?

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Cells
            End Get
        End Property

        ''' <summary>A range given by two corners, each an address such as "B1" or a Range.</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim a As Range = Goc(Cell1), b As Range = Goc(If(Cell2, Cell1))
                Return New Range(Me, a.R1, a.C1, b.R2, b.C2)
            End Get
        End Property

        Private Function Goc(ByVal cell As Object) As Range
            If TypeOf cell Is Range Then Return cell
            Dim m As Match = Regex.Match(CStr(cell).ToUpper, "^\$?([A-Z]+)\$?(\d+)$")
            Dim c As Integer = 0
            For Each ch As Char In m.Groups(1).Value
                c = c * 26 + (AscW(ch) - 64)
            Next
            Dim r As Integer = CInt(m.Groups(2).Value)
            Return New Range(Me, r, c, r, c)
        End Function

        Friend Function Cell(ByVal r As Integer, ByVal c As Integer) As CellData
            Dim p As New Point(c, r)
            If Not Data.ContainsKey(p) Then Data(p) = New CellData
            Return Data(p)
        End Function
    End Class

    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly R1, C1, R2, C2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            Me.Sheet = sheet : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub

        ''' <summary>Cells(row, col): the cell relative to this range; assigning sets its value.</summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                ' With ColumnIndex omitted this is row RowIndex of the range's first column,
                ' whereas Excel counts a lone index across each row before going down.
                Dim r As Integer = R1 + CInt(RowIndex) - 1, c As Integer = C1 + CInt(If(ColumnIndex, 1)) - 1
                Return New Range(Sheet, r, c, r, c)
            End Get
            Set(ByVal value As Object)
                Dim v As Object = If(TypeOf value Is Range, CType(value, Range).Value, value)
                Sheet.Cell(R1 + CInt(RowIndex) - 1, C1 + CInt(If(ColumnIndex, 1)) - 1).Value = v
            End Set
        End Property

        Public Property Value As Object
            Get
                ' Only the top-left cell's value comes back, where Excel gives an array for a
                ' range of several cells.
                Dim o As CellData = Nothing
                Return If(Sheet.Data.TryGetValue(New Point(C1, R1), o), o.Value, Nothing)
            End Get
            Set(ByVal v As Object)
                ' As in Excel, a merged area holds its value in its top-left cell only.
                For r As Integer = R1 To R2
                    For c As Integer = C1 To C2
                        Dim p As New Point(c, r)
                        If Not Sheet.Merges.Any(Function(m) m.Contains(p) AndAlso m.Location <> p) Then Sheet.Cell(r, c).Value = v
                    Next
                Next
            End Set
        End Property

        ''' <summary>Setting a property of the font sets it on every cell of the range.</summary>
        Public ReadOnly Property Font As Font
            Get
                ' Read from here, Name, Size and Color give Nothing and Bold gives False, not the
                ' cells' font as in Excel.
                Return New Font With {.Range = Me}
            End Get
        End Property

        Friend Iterator Function CacO() As IEnumerable(Of CellData)
            For r As Integer = R1 To R2
                For c As Integer = C1 To C2
                    Yield Sheet.Cell(r, c)
                Next
            Next
        End Function

        Public Sub Merge()
            Sheet.Merges.Add(Rectangle.FromLTRB(C1, R1, C2 + 1, R2 + 1))
        End Sub

        Public Sub AutoFit()
            Sheet.AutoFitCols = New Point(C1, C2)
        End Sub
    End Class

    Public Class Font
        Friend Range As Range
        Private mName As String, mSize As Object, mBold As Boolean, mColor As Object

        Public Property Name As Object
            Get
                Return mName
            End Get
            Set(ByVal v As Object)
                Dat(Sub(f) f.mName = CStr(v))
            End Set
        End Property

        Public Property Size As Object
            Get
                Return mSize
            End Get
            Set(ByVal v As Object)
                Dat(Sub(f) f.mSize = v)
            End Set
        End Property

        Public Property Bold As Object
            Get
                Return mBold
            End Get
            Set(ByVal v As Object)
                Dat(Sub(f) f.mBold = CBool(v))
            End Set
        End Property

        ''' <summary>An OLE colour, as ColorTranslator.ToOle gives.</summary>
        Public Property Color As Object
            Get
                Return mColor
            End Get
            Set(ByVal v As Object)
                Dat(Sub(f) f.mColor = v)
            End Set
        End Property

        Private Sub Dat(ByVal gan As Action(Of Font))
            If Range Is Nothing Then
                gan(Me)
            Else
                For Each o As CellData In Range.CacO()
                    gan(o.Font)
                Next
            End If
        End Sub
    End Class

End Namespace
