Imports DevExpress.XtraReports.UI

''' <summary>
''' Shows a report by its name with the data and captions it is handed. The report class is looked
''' up by name among the program's reports; a name with no class shows the data as a table
''' (GarviLin_Report_Complex) under the captions. Handed ArrayLists, it makes one report per entry
''' (entry i of the data with entry i of each caption list).
''' </summary>
Public Class lorlaVia_ReportView
    Inherits Form

    ''' <summary>
    ''' The text box shows the documents of all the reports, one after another.
    ''' </summary>
    Private ReadOnly txtBaoCao As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                                    .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
    ''' <summary>The reports made, in order.</summary>
    Public ReadOnly Property Reports As New List(Of XtraReport)

    ''' <summary>
    ''' All the reports are built here, before the form is shown.
    ''' </summary>
    Public Sub New(ByVal objUser As Object, ByVal Ten_bao_cao As String, ByVal Data As Object,
                   ByVal Tieu_de1 As Object, ByVal Tieu_de2 As Object, ByVal Tieu_de3 As Object, ByVal Tieu_de4 As Object,
                   ByVal Tieu_de5 As Object, ByVal Tieu_de6 As Object, ByVal Tieu_de7 As Object, ByVal Ngang As Boolean)
        Text = Ten_bao_cao
        Width = 1000 : Height = 700
        StartPosition = FormStartPosition.CenterScreen
        Dim tieu_de() As Object = {Tieu_de1, Tieu_de2, Tieu_de3, Tieu_de4, Tieu_de5, Tieu_de6, Tieu_de7}
        If TypeOf Data Is ArrayList Then
            For i As Integer = 0 To CType(Data, ArrayList).Count - 1
                Dim k As Integer = i
                ' Report i takes entry i of each caption list. A list shorter than the data is
                ' passed whole, and TaoBaoCao turns it into an empty string. For example, with
                ' three data entries and a two-entry list for Tieu_de1, the third report's first
                ' caption is empty.
                Reports.Add(TaoBaoCao(Ten_bao_cao, CType(Data, ArrayList)(i), tieu_de.Select(Function(t) If(TypeOf t Is ArrayList AndAlso k < CType(t, ArrayList).Count, CType(t, ArrayList)(k), t)).ToArray))
            Next
        Else
            Reports.Add(TaoBaoCao(Ten_bao_cao, Data, tieu_de))
        End If
        ' Ngang sets landscape on every report after it is made.
        If Ngang Then Reports.ForEach(Sub(r) r.Landscape = True)
        Dim bar As New ToolStrip
        bar.Items.Add("In", Nothing, Sub() Reports.ForEach(Sub(r) r.Print()))
        Controls.Add(txtBaoCao)
        Controls.Add(bar)
        ' When the form is shown, the text is not left selected.
        AddHandler Shown, Sub() txtBaoCao.Select(0, 0)
    End Sub

    ''' <summary>The report class named, made with the data and captions; else the data as a table.</summary>
    Private Shared Function TaoBaoCao(ByVal Ten_bao_cao As String, ByVal Data As Object, ByVal tieu_de() As Object) As XtraReport
        ' A caption that is Nothing or still an ArrayList becomes an empty string.
        Dim cap As List(Of String) = tieu_de.Select(Function(t) If(t Is Nothing OrElse TypeOf t Is ArrayList, "", t.ToString)).ToList
        ' Every loaded assembly is searched. An assembly that loads only in part still offers the
        ' types it could load. The first type whose name matches exactly and that derives from
        ' XtraReport wins.
        Dim loai As Type = AppDomain.CurrentDomain.GetAssemblies.SelectMany(Function(a)
                                                                                Try
                                                                                    Return a.GetTypes
                                                                                Catch ex As Reflection.ReflectionTypeLoadException
                                                                                    Return ex.Types.Where(Function(t) t IsNot Nothing).ToArray
                                                                                End Try
                                                                            End Function).FirstOrDefault(Function(t) t.Name = Ten_bao_cao AndAlso GetType(XtraReport).IsAssignableFrom(t))
        If loai Is Nothing Then
            ' The fallback resets ReportModel's shared columns, so any columns set up earlier are
            ' lost. The columns must be filled before GarviLin_Report_Complex is made, because its
            ' constructor reads them.
            ReportModel.GetReportHeader(ESS.Utility.mdlCommon.gobjUser.ID_dv, ESS.Utility.mdlCommon.gobjUser.UserID)
            ReportModel.Init()
            Dim dt As DataTable = If(TypeOf Data Is DataView, CType(Data, DataView).Table, TryCast(Data, DataTable))
            ' STT comes first with width 30. Each data column follows with an automatic width, and
            ' Date columns are formatted as day/month/year.
            ReportModel.HeaderTable.Add("STT", New CellReport("STT", 30, "", "", DevExpress.XtraPrinting.TextAlignment.MiddleCenter, "", DevExpress.XtraPrinting.BorderSide.All))
            If dt IsNot Nothing Then
                For Each c As DataColumn In dt.Columns
                    If Not ReportModel.HeaderTable.ContainsKey(c.ColumnName) Then ReportModel.HeaderTable.Add(c.ColumnName, New CellReport(c.Caption, 0, c.ColumnName, If(c.DataType Is GetType(Date), "{0:dd/MM/yyyy}", ""), DevExpress.XtraPrinting.TextAlignment.MiddleLeft, "", DevExpress.XtraPrinting.BorderSide.All))
                Next
            End If
            ' Captions 0 to 4 become the five title lines, and captions 5 and 6 become the two
            ' notes.
            Dim bang As New GarviLin_Report_Complex(Drawing.Printing.PaperKind.A4, False, Nothing, 30, cap(0), cap(1), cap(2), cap(3), cap(4), True, 9, 9, cap(5), cap(6))
            bang.DataSource = Data
            Return bang
        End If
        ' The constructor with the most parameters: data for a DataView/DataTable parameter, captions in order for the strings.
        Dim ctor = loai.GetConstructors.OrderByDescending(Function(c) c.GetParameters.Length).First
        ' The seven captions fill string parameters in order. After that, strings are treated like
        ' any other parameter: an optional one gets its default, a value type gets its zero value,
        ' and anything else gets Nothing.
        Dim args As New List(Of Object), s As Integer = 0, coData As Boolean = False
        For Each p In ctor.GetParameters
            If p.ParameterType Is GetType(DataView) Then
                ' A DataTable is passed as its DefaultView, and a DataView is turned into a new
                ' table when the parameter wants one.
                args.Add(If(TypeOf Data Is DataTable, CType(Data, DataTable).DefaultView, Data)) : coData = True
            ElseIf p.ParameterType Is GetType(DataTable) Then
                args.Add(If(TypeOf Data Is DataView, CType(Data, DataView).ToTable, Data)) : coData = True
            ElseIf p.ParameterType Is GetType(String) AndAlso s < cap.Count Then
                args.Add(cap(s)) : s += 1
            Else
                args.Add(If(p.IsOptional, p.DefaultValue, If(p.ParameterType.IsValueType, Activator.CreateInstance(p.ParameterType), Nothing)))
            End If
        Next
        Dim rpt As XtraReport = CType(ctor.Invoke(args.ToArray), XtraReport)
        ' When the constructor took no data, DataSource is set first. Only then is a parameterless
        ' method named "binding" (any case) called, because such a method binds to DataSource as
        ' it stands.
        If Not coData Then
            rpt.DataSource = Data
            Dim m = loai.GetMethods.FirstOrDefault(Function(x) String.Equals(x.Name, "binding", StringComparison.OrdinalIgnoreCase) AndAlso x.GetParameters.Length = 0)
            If m IsNot Nothing Then m.Invoke(rpt, Nothing)
        End If
        Return rpt
    End Function

    ''' <summary>Shows the reports' documents; In_ngay prints them instead.</summary>
    Public Overloads Function ShowDialog(ByVal In_ngay As Boolean, ByVal owner As IWin32Window) As DialogResult
        ' Printing at once skips building the text view and never shows the form.
        If In_ngay Then
            Reports.ForEach(Sub(r) r.Print())
            Return DialogResult.OK
        End If
        Dim van_ban As New List(Of String)
        For Each r In Reports
            ' Each report's document is built before its text is read. The texts are joined with a
            ' line of 80 dashes.
            r.CreateDocument()
            van_ban.Add(r.DocumentText)
        Next
        txtBaoCao.Text = String.Join(vbCrLf & New String("-"c, 80) & vbCrLf, van_ban)
        XtraReport.LastDocumentText = txtBaoCao.Text
        ' When ShowWindows is off, the text is still filled in, but the form is not shown and None
        ' is returned.
        If Not XtraReport.ShowWindows Then Return DialogResult.None
        Return MyBase.ShowDialog(owner)
    End Function
End Class
