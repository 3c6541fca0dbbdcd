' Stand-in for DevExpress XtraBars: bar items are menu entries raising ItemClick; a PopupMenu is a ContextMenuStrip built from its links. Own code written from the callers.
Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As LinkPersistInfo
        Public Sub New(ByVal item As BarItem, ByVal link As LinkPersistInfo)
            Me.Item = item
            Me.Link = link
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class BarItem
        Inherits Component
        Public Property Name As String
        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property ImageIndex As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property CausesValidation As Boolean
        Public Property Visibility As BarItemVisibility = BarItemVisibility.Always
        Public Property Manager As BarManager

        Public Event ItemClick As ItemClickEventHandler

        ''' <summary>What a user's click on a link of the item does.</summary>
        Public Sub PerformClick(Optional ByVal link As LinkPersistInfo = Nothing)
            If Enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarManagerCategory
        Public Property Name As String
        Public Property Guid As Guid
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal guid As Guid)
            Me.Name = name
            Me.Guid = guid
        End Sub
    End Class

    Public Class BarItems
        Inherits List(Of BarItem)
        Private ReadOnly mManager As BarManager
        Friend Sub New(ByVal manager As BarManager)
            mManager = manager
        End Sub
        Public Shadows Sub AddRange(ByVal items As IEnumerable(Of BarItem))
            For Each item As BarItem In items
                item.Manager = mManager
                Add(item)
            Next
        End Sub
    End Class

    ''' <summary>Holds the form's bar items; the files reach them through popup menus.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
            Items = New BarItems(Me)
        End Sub
        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Items As BarItems
        Public ReadOnly Property Categories As New List(Of BarManagerCategory)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public Property Form As Control
        Public Property Images As Object
        Public Property MaxItemId As Integer
        Public Property DockWindowTabFont As Font

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The strip where bars dock; the files dock no bar, so it stays empty.</summary>
    Public Class BarDockControl
        Inherits Control
    End Class

    ''' <summary>A link of an item in a menu.</summary>
    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
        End Sub
        ''' <summary>
        ''' The visible argument is ignored, and so are userDefines and paintStyle in both
        ''' overloads, so a link created with visible False still shows in this stub, unlike
        ''' DevExpress, which hides it.
        ''' </summary>
        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal beginGroup As Boolean, ByVal item As BarItem, ByVal visible As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    ''' <summary>A context menu whose entries are its links' items; clicking one raises the item's ItemClick.</summary>
    Public Class PopupMenu
        Inherits ContextMenuStrip
        Implements ISupportInitialize

        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public Property Manager As BarManager

        Protected Overrides Sub OnOpening(ByVal e As CancelEventArgs)
            Items.Clear()
            For Each link As LinkPersistInfo In LinksPersistInfo
                Dim item As BarItem = link.Item
                ' Only Never hides an item here, so OnlyInCustomizing items still appear at run
                ' time, unlike DevExpress, where they show only while customizing.
                If item Is Nothing OrElse item.Visibility = BarItemVisibility.Never Then Continue For
                If link.BeginGroup AndAlso Items.Count > 0 Then Items.Add(New ToolStripSeparator)
                ' The entry takes no image from ImageIndex, so menus show text only, while
                ' DevExpress draws the item's glyph.
                Dim entry As New ToolStripMenuItem(item.Caption) With {.Enabled = item.Enabled, .Name = item.Name}
                Dim thisLink As LinkPersistInfo = link
                AddHandler entry.Click, Sub() thisLink.Item.PerformClick(thisLink)
                Items.Add(entry)
            Next
            e.Cancel = Items.Count = 0
            MyBase.OnOpening(e)
        End Sub

        Private Sub BeginInitDx() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitDx() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
