' Stand-in for DevExpress.XtraReports.UI controls and bands (see README): each holds the properties
' the reports set; XtraReport.vb walks them to build the document text.
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

#Region "Collections"
    ''' <summary>Child list that sets the Parent of what it holds.</summary>
    Public Class XRList(Of T As XRControl)
        Inherits Collections.ObjectModel.Collection(Of T)
        Private ReadOnly mOwner As XRControl
        Public Sub New(ByVal owner As XRControl)
            mOwner = owner
        End Sub
        Public Sub AddRange(ByVal ParamArray items() As T)
            For Each c As T In items
                Add(c)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            item.Parent = mOwner
            MyBase.InsertItem(index, item)
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Return Me.FirstOrDefault(Function(c) c.Name = name)
            End Get
        End Property
    End Class

    Public Class XRControlCollection
        Inherits XRList(Of XRControl)
        Public Sub New(ByVal owner As XRControl)
            MyBase.New(owner)
        End Sub
    End Class
#End Region

#Region "Styles, bindings, summaries, rules"
    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseTextAlignment As Boolean = True
        Public Property UsePadding As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UseBorderWidth As Boolean = True
        Public Property UseBackColor As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
    End Class

    Public Class XRBinding
        Public Property PropertyName As String
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FormatString As String
        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, Optional ByVal formatString As String = "")
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    Public Class XRBindingCollection
        Inherits List(Of XRBinding)
        Public Overloads Sub Add(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, Optional ByVal formatString As String = "")
            Add(New XRBinding(propertyName, dataSource, dataMember, formatString))
        End Sub
        Public Overloads Sub AddRange(ByVal ParamArray items() As XRBinding)
            MyBase.AddRange(items)
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal propertyName As String) As XRBinding
            Get
                Return Me.LastOrDefault(Function(b) b.PropertyName = propertyName)
            End Get
        End Property
    End Class

    Public Enum SummaryFunc
        Avg
        Count
        Custom
        DAvg
        DCount
        DSum
        Max
        Min
        Sum
        RecordNumber
        RunningSum
        Percentage
    End Enum

    Public Enum SummaryRunning
        None
        Group
        Page
        Report
    End Enum

    Public Class XRSummary
        Public Property Func As SummaryFunc = SummaryFunc.Sum
        Public Property Running As SummaryRunning = SummaryRunning.None
        Public Property FormatString As String = ""
        Public Property IgnoreNullValues As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal running As SummaryRunning, ByVal func As SummaryFunc, ByVal formatString As String)
            Me.Running = running : Me.Func = func : Me.FormatString = formatString
        End Sub
    End Class

    Public Class SummaryGetResultEventArgs
        Inherits EventArgs
        Public Property Result As Object
        Public Property Handled As Boolean
    End Class

    Public Class Formatting
        Public Property Visible As Boolean?
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property TextAlignment As TextAlignment
        Public Property Borders As BorderSide
    End Class

    Public Class FormattingRule
        Inherits System.ComponentModel.Component
        Public Property Name As String
        Public Property Condition As String = ""
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public ReadOnly Property Formatting As New Formatting
    End Class

    Public Class FormattingRuleCollection
        Inherits List(Of FormattingRule)
        Public Overloads Sub AddRange(ByVal ParamArray items() As FormattingRule)
            MyBase.AddRange(items)
        End Sub
    End Class

    Public Enum PrintOnPages
        AllPages
        NotWithReportHeader
        NotWithReportFooter
        NotWithReportHeaderAndFooter
    End Enum

    Public Enum XRColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Class GroupField
        Public Property FieldName As String
        Public Property SortOrder As XRColumnSortOrder = XRColumnSortOrder.Ascending
        Public Sub New()
        End Sub
        Public Sub New(ByVal fieldName As String, Optional ByVal sortOrder As XRColumnSortOrder = XRColumnSortOrder.Ascending)
            Me.FieldName = fieldName : Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GroupFieldCollection
        Inherits List(Of GroupField)
        Public Overloads Sub AddRange(ByVal ParamArray items() As GroupField)
            MyBase.AddRange(items)
        End Sub
    End Class
#End Region

#Region "Controls"
    Public Class XRControl
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private mControls As XRControlCollection
        Private mSize As SizeF
        Public Property Name As String = ""
        Public Overridable Property Text As String = ""
        Public Property Tag As Object
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Borders As BorderSide
        Public Property BorderWidth As Single = 1
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment = TextAlignment.TopLeft
        Public Property LocationFloat As DevExpress.Utils.PointFloat
        Public Property Visible As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean = True
        Public Property KeepTogether As Boolean
        Public Property Angle As Single
        Public Property XlsxFormatString As String = ""
        Public Property Summary As XRSummary
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New XRBindingCollection
        Public ReadOnly Property FormattingRules As New FormattingRuleCollection
        Public Property Parent As XRControl

        Public Event BeforePrint As System.Drawing.Printing.PrintEventHandler
        Public Event AfterPrint As EventHandler
        Public Event SummaryReset As EventHandler
        Public Event SummaryRowChanged As EventHandler
        Public Event SummaryGetResult As EventHandler(Of SummaryGetResultEventArgs)

        Public ReadOnly Property Controls As XRControlCollection
            Get
                If mControls Is Nothing Then mControls = New XRControlCollection(Me)
                Return mControls
            End Get
        End Property

        ''' <summary>What prints inside this control, in order.</summary>
        Friend Overridable ReadOnly Property Children As IEnumerable(Of XRControl)
            Get
                Return If(mControls, CType(New List(Of XRControl), IEnumerable(Of XRControl)))
            End Get
        End Property

        Public Property SizeF As SizeF
            Get
                Return New SizeF(WidthF, mSize.Height)
            End Get
            Set(ByVal value As SizeF)
                mSize = value
            End Set
        End Property
        Public Overridable Property WidthF As Single
            Get
                Return mSize.Width
            End Get
            Set(ByVal value As Single)
                mSize.Width = value
            End Set
        End Property
        Public Property HeightF As Single
            Get
                Return mSize.Height
            End Get
            Set(ByVal value As Single)
                mSize.Height = value
            End Set
        End Property
        Public Property LocationF As PointF
            Get
                Return LocationFloat.ToPointF
            End Get
            Set(ByVal value As PointF)
                LocationFloat = New DevExpress.Utils.PointFloat(value.X, value.Y)
            End Set
        End Property
        Public Property LeftF As Single
            Get
                Return LocationFloat.X
            End Get
            Set(ByVal value As Single)
                LocationFloat = New DevExpress.Utils.PointFloat(value, LocationFloat.Y)
            End Set
        End Property
        Public Property TopF As Single
            Get
                Return LocationFloat.Y
            End Get
            Set(ByVal value As Single)
                LocationFloat = New DevExpress.Utils.PointFloat(LocationFloat.X, value)
            End Set
        End Property

        Public ReadOnly Property Band As Band
            Get
                Dim c As XRControl = Me
                While c IsNot Nothing AndAlso Not TypeOf c Is Band
                    c = c.Parent
                End While
                Return CType(c, Band)
            End Get
        End Property

        Public Overridable ReadOnly Property Report As XtraReport
            Get
                Dim c As XRControl = Parent
                While c IsNot Nothing AndAlso Not TypeOf c Is XtraReport
                    c = c.Parent
                End While
                Return CType(c, XtraReport)
            End Get
        End Property

        Friend Function OnBeforePrint() As Boolean
            Dim e As New System.Drawing.Printing.PrintEventArgs
            RaiseEvent BeforePrint(Me, e)
            Return Not e.Cancel
        End Function
        Friend Sub OnAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub
        Friend Sub OnSummaryReset()
            RaiseEvent SummaryReset(Me, EventArgs.Empty)
        End Sub
        Friend Sub OnSummaryRowChanged()
            RaiseEvent SummaryRowChanged(Me, EventArgs.Empty)
        End Sub
        Friend Function OnSummaryGetResult() As Object
            Dim e As New SummaryGetResultEventArgs
            RaiseEvent SummaryGetResult(Me, e)
            Return e.Result
        End Function

        Public Overridable Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRPageInfo
        Inherits XRLabel
        Public Property PageInfo As PageInfo = PageInfo.NumberOfTotal
        Public Property Format As String = ""
    End Class

    Public Enum PageInfo
        None
        Number
        NumberOfTotal
        RomNumber
        DateTime
        UserName
    End Enum

    Public Class XRLine
        Inherits XRControl
        Public Property LineWidth As Integer = 1
        Public Property LineDirection As Integer
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Image As Image
        Public Property ImageUrl As String = ""
        Public Property Sizing As Integer
    End Class

    Public Class XRPanel
        Inherits XRControl
    End Class

    Public Class XRPageBreak
        Inherits XRControl
    End Class

    Public Class XRSubreport
        Inherits XRControl
        Public Property ReportSource As XtraReport
    End Class

    Public Class XRTable
        Inherits XRControl
        Public ReadOnly Property Rows As XRList(Of XRTableRow)
        Public Sub New()
            Rows = New XRList(Of XRTableRow)(Me)
        End Sub
        Friend Overrides ReadOnly Property Children As IEnumerable(Of XRControl)
            Get
                Return Rows
            End Get
        End Property
        ''' <summary>Puts a new cell before baseCell's column in every row; returns the new cells.</summary>
        Public Function InsertColumnToLeft(ByVal baseCell As XRTableCell) As XRTableCell()
            Dim col As Integer = baseCell.Row.Cells.IndexOf(baseCell)
            Dim added As New List(Of XRTableCell)
            For Each r As XRTableRow In Rows
                Dim c As New XRTableCell With {.Weight = baseCell.Weight}
                r.Cells.Insert(Math.Min(col, r.Cells.Count), c)
                added.Add(c)
            Next
            Return added.ToArray
        End Function
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public Property Weight As Double = 1
        Public ReadOnly Property Cells As XRList(Of XRTableCell)
        Public Sub New()
            Cells = New XRList(Of XRTableCell)(Me)
        End Sub
        Friend Overrides ReadOnly Property Children As IEnumerable(Of XRControl)
            Get
                Return Cells
            End Get
        End Property
        Public ReadOnly Property Table As XRTable
            Get
                Return TryCast(Parent, XRTable)
            End Get
        End Property
    End Class

    Public Class XRTableCell
        Inherits XRLabel
        Public Property Weight As Double = 1
        Private mWidth As Single
        Public ReadOnly Property Row As XRTableRow
            Get
                Return TryCast(Parent, XRTableRow)
            End Get
        End Property
        ''' <summary>The set width, else the cell's weighted share of its table's width.</summary>
        Public Overrides Property WidthF As Single
            Get
                If mWidth > 0 OrElse Row Is Nothing OrElse Row.Table Is Nothing Then Return mWidth
                Dim tong As Double = Row.Cells.Sum(Function(c) c.Weight)
                Return CSng(If(tong > 0, Row.Table.WidthF * Weight / tong, 0))
            End Get
            Set(ByVal value As Single)
                mWidth = value
            End Set
        End Property
        Public ReadOnly Property PreviousCell As XRTableCell
            Get
                Dim i As Integer = Row.Cells.IndexOf(Me)
                Return If(i > 0, Row.Cells(i - 1), Nothing)
            End Get
        End Property
        Public ReadOnly Property NextCell As XRTableCell
            Get
                Dim i As Integer = Row.Cells.IndexOf(Me)
                Return If(i < Row.Cells.Count - 1, Row.Cells(i + 1), Nothing)
            End Get
        End Property
    End Class
#End Region

#Region "Bands"
    Public MustInherit Class Band
        Inherits XRControl
    End Class

    Public Class DetailBand
        Inherits Band
    End Class
    Public Class TopMarginBand
        Inherits Band
    End Class
    Public Class BottomMarginBand
        Inherits Band
    End Class
    Public Class ReportHeaderBand
        Inherits Band
    End Class
    Public Class ReportFooterBand
        Inherits Band
    End Class
    Public Class PageHeaderBand
        Inherits Band
        Public Property PrintOn As PrintOnPages
    End Class
    Public Class PageFooterBand
        Inherits Band
        Public Property PrintOn As PrintOnPages
    End Class
    Public Class GroupHeaderBand
        Inherits Band
        Public Property Level As Integer
        Public Property RepeatEveryPage As Boolean
        Public ReadOnly Property GroupFields As New GroupFieldCollection
    End Class
    Public Class GroupFooterBand
        Inherits Band
        Public Property Level As Integer
        Public Property RepeatEveryPage As Boolean
    End Class
#End Region
End Namespace
