' Stand-in for DevExpress (Utils, Data and the namespaces the files only import): own code written from the callers.
Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' <summary>Look only: keeps the values it is given.</summary>
    Public Class AppearanceObject
        ''' <summary>
        ''' Setting Font, BackColor or ForeColor here leaves the matching Options flag as it is,
        ''' whereas in DevExpress assigning one of them also turns on its Use flag, so code that
        ''' sets only the value relies on that.
        ''' </summary>
        Public Property Font As Font
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    ''' <summary>Display format of a column or editor; the grid formats its cells with FormatString.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
    End Class

    ''' <summary>The images a designer stores in a resource; a missing resource leaves it Nothing.</summary>
    <Serializable>
    Public Class ImageCollectionStreamer
        Public Images As New List(Of Image)
    End Class

    Public Class ImageCollectionImages
        Inherits List(Of Image)
        Private ReadOnly mKeys As New Dictionary(Of Integer, String)
        ''' <summary>
        ''' The key name is stored in a private dictionary that nothing in this stub reads, so
        ''' images can't be looked up by name here as they can in DevExpress.
        ''' </summary>
        Public Sub SetKeyName(ByVal index As Integer, ByVal name As String)
            mKeys(index) = name
        End Sub
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Images As New ImageCollectionImages

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Dim s As New ImageCollectionStreamer
                s.Images.AddRange(Images)
                Return s
            End Get
            Set(ByVal value As ImageCollectionStreamer)
                Images.Clear()
                If value IsNot Nothing Then Images.AddRange(value.Images)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Decimal]
        [DateTime]
        [String]
        [Boolean]
        [Object]
    End Enum

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
        Public Sub New(ByVal action As CollectionChangeAction, ByVal controllerRow As Integer)
            Me.Action = action
            Me.ControllerRow = controllerRow
        End Sub
    End Class

    Public Delegate Sub SelectionChangedEventHandler(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)

End Namespace

' Namespaces the files import without using a type from them.
Namespace DevExpress.Data.PivotGrid
End Namespace
Namespace DevExpress.LookAndFeel
End Namespace
Namespace DevExpress.Printing
End Namespace
Namespace DevExpress.Spreadsheet
End Namespace
Namespace DevExpress.Utils.Extensions
End Namespace
Namespace DevExpress.Utils.Filtering
End Namespace
Namespace DevExpress.Utils.Menu
End Namespace
Namespace DevExpress.Utils.Win
End Namespace
Namespace DevExpress.XtraBars.Controls
End Namespace
Namespace DevExpress.XtraBars.Docking
End Namespace
Namespace DevExpress.XtraSpellChecker
End Namespace
Namespace DevExpress.XtraSpellChecker.Native
End Namespace
Namespace DevExpress.XtraSpellChecker.Parser
End Namespace
Namespace DevExpress.XtraSplashScreen
End Namespace
Namespace DevExpress.XtraTreeList
End Namespace
Namespace DevExpress.XtraTreeList.Nodes
End Namespace
Namespace DevExpress.XtraGrid.Views.BandedGrid
End Namespace
Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
End Namespace
