' Stand-in for DevExpress.XtraReports (see README): XtraReport walks its data rows through its
' bands, raises the BeforePrint and summary events, fills bound, formatted and summary text and
' shows the document as plain text. Export writes that text to the file named.
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraReports.Parameters
    Public Class Parameter
        Inherits System.ComponentModel.Component
        Public Property Name As String = ""
        Public Property Description As String = ""
        Public Property Value As Object = ""
        Public Property Type As Type = GetType(String)
        Public Property Visible As Boolean = True
    End Class

    Public Class ParameterCollection
        Inherits List(Of Parameter)
        Public Overloads Sub AddRange(ByVal ParamArray items() As Parameter)
            MyBase.AddRange(items)
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Parameter
            Get
                Return Me.FirstOrDefault(Function(p) p.Name = name)
            End Get
        End Property
    End Class

    Public Class ParametersRequestEventArgs
        Inherits EventArgs
    End Class
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Class XtraReport
        Inherits Band

#Region "Properties"
        ''' <summary>False (tests): previews and print dialogs are built but not shown.</summary>
        Public Shared Property ShowWindows As Boolean = True
        ''' <summary>The text of the last document any report created.</summary>
        Public Shared Property LastDocumentText As String = ""
        Public Shared Property LastReport As XtraReport

        Public ReadOnly Property Bands As XRList(Of Band)
        Public ReadOnly Property Parameters As New Parameters.ParameterCollection
        Public ReadOnly Property FormattingRuleSheet As New FormattingRuleCollection
        Public ReadOnly Property PrintingSystem As DevExpress.XtraPrinting.PrintingSystem
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property DisplayName As String = ""
        Public Property Margins As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property Landscape As Boolean
        Public Property Version As String = ""
        Public Property RequestParameters As Boolean = True
        Public Property ShowPrintMarginsWarning As Boolean = True
        Public Property ShowPrintStatusDialog As Boolean = True
        ''' <summary>The text of this report's last document.</summary>
        Public ReadOnly Property DocumentText As String = ""

        Public Event ParametersRequestSubmit(ByVal sender As Object, ByVal e As Parameters.ParametersRequestEventArgs)

        Public Sub New()
            Bands = New XRList(Of Band)(Me)
            PrintingSystem = New DevExpress.XtraPrinting.PrintingSystem(Me)
        End Sub

        Friend Overrides ReadOnly Property Children As IEnumerable(Of XRControl)
            Get
                Return Bands
            End Get
        End Property
        Public Overrides ReadOnly Property Report As XtraReport
            Get
                Return Me
            End Get
        End Property
#End Region

#Region "Rows"
        Private mRows As New List(Of Object)
        Private mPos As Integer = -1
        Private mGroupStart() As Integer = {}
        Private mGroupEnd() As Integer = {}
        Private mGroups As New List(Of GroupHeaderBand)

        Friend Shared Function ListRows(ByVal ds As Object, ByVal member As String) As List(Of Object)
            If TypeOf ds Is DataSet Then
                Dim dset As DataSet = CType(ds, DataSet)
                ds = If(member <> "" AndAlso dset.Tables.Contains(member), dset.Tables(member), If(dset.Tables.Count > 0, dset.Tables(0), Nothing))
            End If
            If TypeOf ds Is DataTable Then ds = CType(ds, DataTable).DefaultView
            If TypeOf ds Is System.ComponentModel.IListSource Then ds = CType(ds, System.ComponentModel.IListSource).GetList
            If ds Is Nothing OrElse TypeOf ds Is String OrElse Not TypeOf ds Is IEnumerable Then Return Nothing
            Return CType(ds, IEnumerable).Cast(Of Object).ToList
        End Function

        Friend Shared Function FieldValue(ByVal row As Object, ByVal member As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(member) Then Return Nothing
            If TypeOf row Is DataRowView Then row = CType(row, DataRowView).Row
            If TypeOf row Is DataRow Then
                Dim r As DataRow = CType(row, DataRow)
                If Not r.Table.Columns.Contains(member) AndAlso member.Contains(".") Then member = member.Substring(member.LastIndexOf(".") + 1)
                Return If(r.Table.Columns.Contains(member), r(member), Nothing)
            End If
            If TypeOf row Is IDictionary Then Return CType(row, IDictionary)(member)
            Dim p = System.ComponentModel.TypeDescriptor.GetProperties(row).Find(member, True)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function

        Private Shared Function SameSource(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is b Then Return True
            Dim ta As DataTable = If(TypeOf a Is DataView, CType(a, DataView).Table, TryCast(a, DataTable))
            Dim tb As DataTable = If(TypeOf b Is DataView, CType(b, DataView).Table, TryCast(b, DataTable))
            Return ta IsNot Nothing AndAlso ta Is tb
        End Function

        Private Function RowAt(ByVal i As Integer) As Object
            Return If(i >= 0 AndAlso i < mRows.Count, mRows(i), Nothing)
        End Function

        Public Function GetCurrentRow() As Object
            Return RowAt(mPos)
        End Function
        Public Function GetCurrentColumnValue(ByVal fieldName As String) As Object
            Return FieldValue(RowAt(mPos), fieldName)
        End Function
        Public Function GetNextColumnValue(ByVal fieldName As String) As Object
            Return FieldValue(RowAt(mPos + 1), fieldName)
        End Function
        Public Function GetPreviousColumnValue(ByVal fieldName As String) As Object
            Return FieldValue(RowAt(mPos - 1), fieldName)
        End Function

        Private Function GroupKey(ByVal j As Integer, ByVal i As Integer) As String
            Return String.Join(ChrW(1), mGroups(j).GroupFields.Select(Function(g) Convert.ToString(FieldValue(mRows(i), g.FieldName))))
        End Function

        Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
            Dim na As Boolean = a Is Nothing OrElse IsDBNull(a), nb As Boolean = b Is Nothing OrElse IsDBNull(b)
            If na OrElse nb Then Return If(na, 0, 1) - If(nb, 0, 1)
            Try
                Return Comparer.Default.Compare(a, b)
            Catch ex As ArgumentException
                Return String.Compare(a.ToString, b.ToString, StringComparison.CurrentCulture)
            End Try
        End Function
#End Region

#Region "Document"
        ''' <summary>Walks the rows through the bands and keeps the text (DocumentText, LastDocumentText).</summary>
        Public Sub CreateDocument()
            _DocumentText = BuildText(False)
            LastDocumentText = _DocumentText
            LastReport = Me
        End Sub

        Friend Function BuildText(ByVal nested As Boolean) As String
            If RequestParameters AndAlso Parameters.Any(Function(p) p.Visible) Then RaiseEvent ParametersRequestSubmit(Me, New Parameters.ParametersRequestEventArgs)
            Dim lines As New List(Of String)
            If Not OnBeforePrint() Then Return ""
            ' Grouping is fixed before the walk, as the real engine does.
            Dim heads = Bands.OfType(Of GroupHeaderBand).Select(Function(b, k) New With {b, k}).OrderByDescending(Function(x) x.b.Level).ThenBy(Function(x) x.k).Select(Function(x) x.b).ToList
            Dim foots = Bands.OfType(Of GroupFooterBand).Select(Function(b, k) New With {b, k}).OrderByDescending(Function(x) x.b.Level).ThenBy(Function(x) x.k).Select(Function(x) x.b).ToList
            Dim byLevel As Boolean = heads.Select(Function(h) h.Level).Distinct.Count = heads.Count
            Dim footOf = heads.Select(Function(h, j) If(byLevel, foots.FirstOrDefault(Function(f) f.Level = h.Level), If(j < foots.Count, foots(j), Nothing))).ToList
            mGroups = heads.Select(Function(h) New GroupHeaderBand).ToList
            For j As Integer = 0 To heads.Count - 1
                mGroups(j).GroupFields.AddRange(heads(j).GroupFields.ToArray)
            Next
            Dim rows = ListRows(DataSource, DataMember)
            mRows = If(rows, New List(Of Object) From {Nothing})
            Dim sorts = mGroups.SelectMany(Function(gh) gh.GroupFields).Where(Function(f) f.SortOrder <> XRColumnSortOrder.None).ToList
            If sorts.Count > 0 AndAlso rows IsNot Nothing Then
                Dim cmp As Comparison(Of Object) = Function(a, b)
                                                       For Each f In sorts
                                                           Dim c As Integer = CompareValues(FieldValue(a, f.FieldName), FieldValue(b, f.FieldName))
                                                           If c <> 0 Then Return If(f.SortOrder = XRColumnSortOrder.Descending, -c, c)
                                                       Next
                                                       Return 0
                                                   End Function
                mRows = mRows.Select(Function(r, k) New With {r, k}).OrderBy(Function(x) x.r, Comparer(Of Object).Create(cmp)).ThenBy(Function(x) x.k).Select(Function(x) x.r).ToList
            End If
            Dim G As Integer = heads.Count, n As Integer = mRows.Count
            ReDim mGroupStart(G - 1), mGroupEnd(G - 1)
            mPos = 0
            If Not nested Then RenderBand(Bands.OfType(Of TopMarginBand).FirstOrDefault, lines, n - 1, -1)
            RenderBand(Bands.OfType(Of ReportHeaderBand).FirstOrDefault, lines, n - 1, -1)
            If Not nested Then RenderBand(Bands.OfType(Of PageHeaderBand).FirstOrDefault, lines, n - 1, -1)
            For i As Integer = 0 To n - 1
                Dim lvl As Integer = If(i = 0, 0, G)
                For j As Integer = 0 To G - 1
                    If i > 0 AndAlso GroupKey(j, i) <> GroupKey(j, i - 1) Then lvl = j : Exit For
                Next
                mPos = i - 1
                For j As Integer = G - 1 To lvl Step -1
                    If i > 0 Then RenderBand(footOf(j), lines, i - 1, j)
                Next
                mPos = i
                For j As Integer = lvl To G - 1
                    mGroupStart(j) = i
                    Dim e As Integer = i
                    While e + 1 < n AndAlso Enumerable.Range(0, j + 1).All(Function(jj) GroupKey(jj, e + 1) = GroupKey(jj, i))
                        e += 1
                    End While
                    mGroupEnd(j) = e
                    RenderBand(heads(j), lines, e, j)
                Next
                RenderBand(Bands.OfType(Of DetailBand).FirstOrDefault, lines, i, -1)
            Next
            mPos = n - 1
            For j As Integer = G - 1 To 0 Step -1
                If n > 0 Then RenderBand(footOf(j), lines, n - 1, j)
            Next
            RenderBand(Bands.OfType(Of ReportFooterBand).FirstOrDefault, lines, n - 1, -1)
            If Not nested Then
                RenderBand(Bands.OfType(Of PageFooterBand).FirstOrDefault, lines, n - 1, -1)
                RenderBand(Bands.OfType(Of BottomMarginBand).FirstOrDefault, lines, n - 1, -1)
            End If
            Return String.Join(vbCrLf, lines)
        End Function

        ''' <summary>One printed piece of a band: its top, left and lines (a block keeps its own lines).</summary>
        Private Class Piece
            Public Y, X As Single
            Public Lines As New List(Of String)
            Public Block As Boolean
        End Class

        Private Sub RenderBand(ByVal band As Band, ByVal lines As List(Of String), ByVal scopeEnd As Integer, ByVal group As Integer)
            If band Is Nothing OrElse Not band.Visible Then Exit Sub
            If Not band.OnBeforePrint() OrElse Not band.Visible Then Exit Sub
            Dim pieces As New List(Of Piece)
            For Each c As XRControl In band.Children.ToList
                Collect(c, 0, 0, pieces, scopeEnd, group)
            Next
            Dim cur As Piece = Nothing
            For Each p In pieces.OrderBy(Function(x) x.Y).ThenBy(Function(x) x.X)
                If p.Block Then
                    lines.AddRange(p.Lines) : cur = Nothing
                ElseIf cur IsNot Nothing AndAlso p.Y - cur.Y < 3 Then
                    lines(lines.Count - 1) &= "  " & p.Lines(0)
                Else
                    lines.Add(p.Lines(0)) : cur = p
                End If
            Next
            band.OnAfterPrint()
        End Sub

        ''' <summary>Fills a control's text for the current row and raises its BeforePrint; False when it does not print.</summary>
        Private Function Prepare(ByVal c As XRControl, ByVal scopeEnd As Integer, ByVal group As Integer) As Boolean
            Dim b As XRBinding = c.DataBindings("Text")
            If c.Summary IsNot Nothing AndAlso c.Summary.Running <> SummaryRunning.None Then
                Dim g As Integer = If(group >= 0, group, mGroups.Count - 1)
                Dim start As Integer = If(c.Summary.Running = SummaryRunning.Group AndAlso g >= 0, mGroupStart(g), 0)
                Dim fmt As String = If(c.Summary.FormatString <> "", c.Summary.FormatString, If(b Is Nothing, "", b.FormatString))
                c.Text = FormatValue(SummaryValue(c, b, start, scopeEnd), fmt)
            ElseIf b IsNot Nothing Then
                c.Text = FormatValue(BoundValue(b), b.FormatString)
            End If
            For Each t In c.DataBindings.Where(Function(x) x.PropertyName = "Tag")
                c.Tag = BoundValue(t)
            Next
            Dim visible As Boolean = c.Visible
            For Each r In c.FormattingRules.Where(Function(x) x.Formatting.Visible.HasValue AndAlso RuleHolds(x))
                visible = r.Formatting.Visible.Value
            Next
            Return visible AndAlso c.OnBeforePrint() AndAlso c.Visible
        End Function

        Private Function BoundValue(ByVal b As XRBinding) As Object
            If b.DataSource Is Nothing OrElse SameSource(b.DataSource, DataSource) Then Return FieldValue(RowAt(mPos), b.DataMember)
            Dim other = ListRows(b.DataSource, "")
            If other Is Nothing OrElse other.Count = 0 Then Return Nothing
            Return FieldValue(other(Math.Max(0, Math.Min(mPos, other.Count - 1))), b.DataMember)
        End Function

        Private Function RuleHolds(ByVal r As FormattingRule) As Boolean
            If String.IsNullOrEmpty(r.Condition) Then Return True
            Dim drv = TryCast(RowAt(mPos), DataRowView)
            If drv Is Nothing Then Return False
            Try
                Dim dv As New DataView(drv.Row.Table) With {.RowFilter = r.Condition.Replace("==", "=").Replace("!=", "<>")}
                Return dv.Cast(Of DataRowView).Any(Function(x) x.Row Is drv.Row)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Function SummaryValue(ByVal c As XRControl, ByVal b As XRBinding, ByVal start As Integer, ByVal last As Integer) As Object
            Dim keep As Integer = mPos
            Try
                Select Case c.Summary.Func
                    Case SummaryFunc.RecordNumber
                        Return Math.Max(0, last - start + 1)
                    Case SummaryFunc.Custom
                        c.OnSummaryReset()
                        For i As Integer = start To last
                            mPos = i : c.OnSummaryRowChanged()
                        Next
                        mPos = keep
                        Return c.OnSummaryGetResult()
                End Select
                If b Is Nothing Then Return Nothing
                Dim vals As New List(Of Object)
                For i As Integer = start To last
                    mPos = i
                    Dim v = BoundValue(b)
                    If v IsNot Nothing AndAlso Not IsDBNull(v) Then vals.Add(v)
                Next
                Select Case c.Summary.Func
                    Case SummaryFunc.Count : Return vals.Count
                    Case SummaryFunc.DCount : Return vals.Select(Function(v) v.ToString).Distinct.Count
                    Case SummaryFunc.Max : Return vals.OrderBy(Function(v) v, Comparer(Of Object).Create(AddressOf CompareValues)).LastOrDefault
                    Case SummaryFunc.Min : Return vals.OrderBy(Function(v) v, Comparer(Of Object).Create(AddressOf CompareValues)).FirstOrDefault
                End Select
                Dim nums = vals.Where(Function(v) IsNumeric(v)).Select(Function(v) CDbl(v)).ToList
                If c.Summary.Func = SummaryFunc.DSum OrElse c.Summary.Func = SummaryFunc.DAvg Then nums = nums.Distinct.ToList
                Select Case c.Summary.Func
                    Case SummaryFunc.Avg, SummaryFunc.DAvg : Return If(nums.Count = 0, CObj(Nothing), nums.Average)
                    Case Else : Return nums.Sum
                End Select
            Finally
                mPos = keep
            End Try
        End Function

        Friend Shared Function FormatValue(ByVal v As Object, ByVal fmt As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If String.IsNullOrEmpty(fmt) Then Return v.ToString
            Return String.Format(If(fmt.Contains("{0"), fmt, "{0:" & fmt & "}"), v)
        End Function

        Private Sub Collect(ByVal c As XRControl, ByVal ox As Single, ByVal oy As Single, ByVal pieces As List(Of Piece), ByVal scopeEnd As Integer, ByVal group As Integer)
            If Not Prepare(c, scopeEnd, group) Then Exit Sub
            Dim p As New Piece With {.X = ox + c.LeftF, .Y = oy + c.TopF}
            If TypeOf c Is XRTable Then
                p.Block = True
                For Each r As XRTableRow In CType(c, XRTable).Rows
                    If Not Prepare(r, scopeEnd, group) Then Continue For
                    Dim cells As New List(Of String)
                    For Each cell As XRTableCell In r.Cells
                        If Not Prepare(cell, scopeEnd, group) Then Continue For
                        ' Labels placed inside a cell print after its own text, left to right.
                        Dim kids = cell.Children.Where(Function(k) Prepare(k, scopeEnd, group)).OrderBy(Function(k) k.LeftF).Select(Function(k) OneLine(k.Text))
                        cells.Add(String.Join(" ", {OneLine(cell.Text)}.Concat(kids).Where(Function(x) x <> "")))
                    Next
                    p.Lines.Add(String.Join(" | ", cells))
                Next
            ElseIf TypeOf c Is XRSubreport Then
                Dim sr As XtraReport = CType(c, XRSubreport).ReportSource
                p.Block = True
                If sr IsNot Nothing Then p.Lines.AddRange(sr.BuildText(True).Split({vbCrLf}, StringSplitOptions.None).Where(Function(s) s <> ""))
            ElseIf TypeOf c Is XRPanel Then
                For Each k As XRControl In c.Children.ToList
                    Collect(k, p.X, p.Y, pieces, scopeEnd, group)
                Next
            ElseIf TypeOf c Is XRPageInfo Then
                Dim pi As XRPageInfo = CType(c, XRPageInfo)
                Dim s As String = If(pi.PageInfo = PageInfo.DateTime, FormatValue(Now, If(pi.Format = "", "{0}", pi.Format)), String.Format(If(pi.Format = "", If(pi.PageInfo = PageInfo.NumberOfTotal, "{0} / {1}", "{0}"), pi.Format), 1, 1))
                p.Lines.Add(s)
            ElseIf TypeOf c Is XRLabel AndAlso OneLine(c.Text) <> "" Then
                p.Lines.Add(OneLine(c.Text))
            End If
            If p.Lines.Count > 0 Then pieces.Add(p)
            c.OnAfterPrint()
        End Sub

        Private Shared Function OneLine(ByVal s As String) As String
            Return If(s, "").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ").Trim
        End Function
#End Region

#Region "Preview, print, export"
        Public Sub ShowPreview()
            CreateDocument()
            If ShowWindows Then PreviewForm().Show()
        End Sub

        Public Sub ShowPreviewDialog()
            CreateDocument()
            If ShowWindows Then
                Using f = PreviewForm()
                    f.ShowDialog()
                End Using
            End If
        End Sub

        Private Function PreviewForm() As Form
            Dim f As New Form With {.Text = If(DisplayName <> "", DisplayName, If(Name <> "", Name, Me.GetType.Name)), .Width = 1000, .Height = 700, .StartPosition = FormStartPosition.CenterScreen}
            Dim txt As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill,
                                         .Font = New Font(FontFamily.GenericMonospace, 9), .Text = DocumentText}
            Dim bar As New ToolStrip
            bar.Items.Add("In", Nothing, Sub() PrintDialog())
            bar.Items.Add("Xuất tệp", Nothing, Sub()
                                                  Using d As New SaveFileDialog With {.Filter = "Text|*.txt"}
                                                      If d.ShowDialog = DialogResult.OK Then ExportToText(d.FileName)
                                                  End Using
                                              End Sub)
            f.Controls.Add(txt)
            f.Controls.Add(bar)
            AddHandler f.Shown, Sub() txt.Select(0, 0)
            Return f
        End Function

        ''' <summary>Prints the document's text on the default printer, when one is installed.</summary>
        Public Sub Print(Optional ByVal printerName As String = "")
            CreateDocument()
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then Exit Sub
            Dim left As New Queue(Of String)(DocumentText.Split({vbCrLf}, StringSplitOptions.None))
            Using doc As New System.Drawing.Printing.PrintDocument, font As New Font(FontFamily.GenericMonospace, 9)
                If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
                doc.DefaultPageSettings.Landscape = Landscape
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim y As Single = e.MarginBounds.Top
                                              While left.Count > 0 AndAlso y + font.Height <= e.MarginBounds.Bottom
                                                  e.Graphics.DrawString(left.Dequeue, font, Brushes.Black, e.MarginBounds.Left, y)
                                                  y += font.Height
                                              End While
                                              e.HasMorePages = left.Count > 0
                                          End Sub
                doc.Print()
            End Using
        End Sub

        Public Function PrintDialog() As DialogResult
            If Not ShowWindows Then CreateDocument() : Return DialogResult.Cancel
            Using d As New System.Windows.Forms.PrintDialog With {.UseEXDialog = True}
                Dim r As DialogResult = d.ShowDialog
                If r = DialogResult.OK Then Print(d.PrinterSettings.PrinterName)
                Return r
            End Using
        End Function

        Public Sub ExportToText(ByVal path As String, Optional ByVal options As Object = Nothing)
            CreateDocument()
            IO.File.WriteAllText(path, DocumentText, System.Text.Encoding.UTF8)
        End Sub
        Public Sub ExportToPdf(ByVal path As String, Optional ByVal options As Object = Nothing)
            ExportToText(path)
        End Sub
        Public Sub ExportToXls(ByVal path As String, Optional ByVal options As Object = Nothing)
            ExportToText(path)
        End Sub
        Public Sub ExportToXlsx(ByVal path As String, Optional ByVal options As Object = Nothing)
            ExportToText(path)
        End Sub
        Public Sub ExportToRtf(ByVal path As String, Optional ByVal options As Object = Nothing)
            ExportToText(path)
        End Sub
        Public Sub ExportToHtml(ByVal path As String, Optional ByVal options As Object = Nothing)
            ExportToText(path)
        End Sub
#End Region
    End Class
End Namespace
