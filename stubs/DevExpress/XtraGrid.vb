' Stand-in for DevExpress XtraGrid: a GridControl hosts a DataGridView; its GridView does the work over the bound DataView. Own code written from the callers.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class GridLevelNode
        Public Property RelationName As String
        Public ReadOnly Property Nodes As New List(Of GridLevelNode)
    End Class

    ''' <summary>The DataGridView a GridControl shows; Enter is handed to the view instead of moving down.</summary>
    Friend Class HostedGrid
        Inherits DataGridView
        Friend Event EnterPressed(ByVal editing As Boolean)

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                Dim editing As Boolean = IsCurrentCellInEditMode
                If editing Then EndEdit()
                RaiseEvent EnterPressed(editing)
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyData = Keys.Enter Then Return True ' KeyDown has already told the view
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

    Public Class GridControl
        Inherits Panel
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Friend ReadOnly Grid As New HostedGrid
        Friend ReadOnly CaptionLabel As New Label
        ''' <summary>The auto filter row: a box over each shown column.</summary>
        Friend ReadOnly FilterBar As New Panel With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
        Private mDataSource As Object
        Private mMainView As BaseView

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property LevelTree As New GridLevelNode

        ''' <summary>A key pressed in a cell editor of the grid.</summary>
        Public Event EditorKeyDown As KeyEventHandler

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                .BackgroundColor = SystemColors.Window
            End With
            With CaptionLabel
                .Dock = DockStyle.Top
                .Height = 22
                .TextAlign = ContentAlignment.MiddleCenter
                .Visible = False
            End With
            Controls.Add(Grid)
            Controls.Add(FilterBar)
            Controls.Add(CaptionLabel)
            AddHandler Grid.ColumnWidthChanged, Sub() PlaceFilterBoxes()
            AddHandler Grid.ColumnDisplayIndexChanged, Sub() PlaceFilterBoxes()
            AddHandler Grid.Scroll, Sub() PlaceFilterBoxes()
            AddHandler Grid.SizeChanged, Sub() PlaceFilterBoxes()
            AddHandler Grid.CurrentCellChanged, Sub() View?.OnCurrentCellChanged()
            AddHandler Grid.SelectionChanged, Sub() View?.OnSelectionChanged()
            AddHandler Grid.CellValueChanged, Sub(s, e) View?.OnCellValueChanged(e.RowIndex, e.ColumnIndex)
            AddHandler Grid.CurrentCellDirtyStateChanged, Sub() View?.OnDirtyStateChanged()
            AddHandler Grid.EditingControlShowing, AddressOf Grid_EditingControlShowing
            AddHandler Grid.CellClick, Sub(s, e) View?.OnCellClick(e.RowIndex, e.ColumnIndex)
            AddHandler Grid.RowPostPaint, Sub(s, e) View?.OnRowPostPaint(e)
            AddHandler Grid.KeyDown, AddressOf Grid_KeyDown
            AddHandler Grid.EnterPressed, AddressOf Grid_EnterPressed
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.CellFormatting, Sub(s, e) View?.OnCellFormatting(e)
            AddHandler Grid.CellBeginEdit, Sub(s, e) View?.OnBeginEdit(e.RowIndex, e.ColumnIndex)
            AddHandler Grid.CellEndEdit, Sub(s, e) View?.OnEndEdit()
        End Sub

        Private ReadOnly Property View As GridView
            Get
                Return TryCast(mMainView, GridView)
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                View?.BindData()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return mMainView
            End Get
            Set(ByVal value As BaseView)
                mMainView = value
                If value IsNot Nothing Then
                    value.GridControl = Me
                    View?.BindData()
                End If
            End Set
        End Property

        ''' <summary>One box per shown column; typing in one filters the rows.</summary>
        Friend Sub MakeFilterBoxes(ByVal columns As IEnumerable(Of DataGridViewColumn))
            Dim texts As Dictionary(Of Object, String) = FilterBar.Controls.Cast(Of Control).ToDictionary(Function(b) b.Tag, Function(b) b.Text)
            FilterBar.Controls.Clear()
            For Each cell As DataGridViewColumn In columns
                Dim box As New TextBox With {.Tag = cell.Tag, .Text = If(texts.ContainsKey(cell.Tag), texts(cell.Tag), "")}
                AddHandler box.TextChanged, AddressOf FilterChanged
                FilterBar.Controls.Add(box)
            Next
            PlaceFilterBoxes()
            If texts.Values.Any(Function(t) t <> "") Then FilterChanged()
        End Sub

        Private Sub FilterChanged()
            View?.ApplyAutoFilter(FilterBar.Controls.Cast(Of Control).Where(Function(b) b.Text <> "").ToDictionary(Function(b) DirectCast(b.Tag, Columns.GridColumn), Function(b) b.Text))
        End Sub

        Private Sub PlaceFilterBoxes()
            For Each box As Control In FilterBar.Controls
                Dim cell As DataGridViewColumn = Grid.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Tag Is box.Tag)
                Dim area As Rectangle = If(cell Is Nothing, Rectangle.Empty, Grid.GetColumnDisplayRectangle(cell.Index, False))
                box.Visible = area.Width > 0
                box.SetBounds(area.Left, 0, area.Width, FilterBar.Height)
            Next
        End Sub

        Public Sub RefreshDataSource()
            View?.BindData()
        End Sub

        Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Grid.IsCurrentCellInEditMode Then
                RaiseEvent EditorKeyDown(Me, e)
            Else
                View?.OnKeyDown(e)
            End If
        End Sub

        Private Sub Grid_EnterPressed(ByVal editing As Boolean)
            Dim e As New KeyEventArgs(Keys.Enter)
            If editing Then
                RaiseEvent EditorKeyDown(Me, e)
            Else
                View?.OnKeyDown(e)
            End If
        End Sub

        Private Sub Grid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
            RemoveHandler e.Control.KeyDown, AddressOf Editor_KeyDown
            AddHandler e.Control.KeyDown, AddressOf Editor_KeyDown
            RemoveHandler e.Control.TextChanged, AddressOf Editor_Changed
            AddHandler e.Control.TextChanged, AddressOf Editor_Changed
            View?.OnEditorShowing(e.Control)
        End Sub

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            RaiseEvent EditorKeyDown(Me, e)
        End Sub

        Private Sub Editor_Changed(ByVal sender As Object, ByVal e As EventArgs)
            If Grid.IsCurrentCellInEditMode AndAlso Grid.EditingControl Is sender Then View?.OnEditorChanging(Grid.EditingControl)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Private ReadOnly mColumn As GridColumn
        Private mAllowEdit As Boolean = True
        Private mReadOnly As Boolean
        Friend Sub New(ByVal column As GridColumn)
            mColumn = column
        End Sub
        Public Property AllowEdit As Boolean
            Get
                Return mAllowEdit
            End Get
            Set(ByVal value As Boolean)
                mAllowEdit = value
                mColumn.View?.UpdateColumn(mColumn)
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                mColumn.View?.UpdateColumn(mColumn)
            End Set
        End Property
    End Class

    Public Class OptionsColumnFilter
        Public Property ShowEmptyDateFilter As Boolean
    End Class

    ''' <summary>A column of a GridView, bound to the data column named FieldName (any case).</summary>
    Public Class GridColumn
        Inherits Component

        Private mFieldName As String = ""
        Private mCaption As String = ""
        Private mVisibleIndex As Integer = -1
        Private mGroupIndex As Integer = -1
        Private mWidth As Integer = 75
        Private mColumnEdit As RepositoryItem

        Public Sub New()
            OptionsColumn = New OptionsColumn(Me)
        End Sub

        Public Property Name As String
        Public Property UnboundType As DevExpress.Data.UnboundColumnType
        Public ReadOnly Property OptionsColumn As OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Friend Property View As GridView

        Public Property FieldName As String
            Get
                Return mFieldName
            End Get
            Set(ByVal value As String)
                mFieldName = If(value, "")
                View?.LayoutChanged()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                View?.UpdateColumn(Me)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                View?.UpdateColumn(Me)
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return mColumnEdit
            End Get
            Set(ByVal value As RepositoryItem)
                mColumnEdit = value
                View?.LayoutChanged()
            End Set
        End Property

        ''' <summary>Columns grouped by (GroupIndex >= 0) sort the rows first and leave the visible columns.</summary>
        Public Property GroupIndex As Integer
            Get
                Return mGroupIndex
            End Get
            Set(ByVal value As Integer)
                mGroupIndex = value
                View?.LayoutChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisibleIndex >= 0
            End Get
            Set(ByVal value As Boolean)
                If value = Visible Then Exit Property
                If value Then
                    mVisibleIndex = If(View Is Nothing, Short.MaxValue, View.Columns.Max(Function(c) c.mVisibleIndex) + 1)
                Else
                    mVisibleIndex = -1
                End If
                View?.LayoutChanged()
            End Set
        End Property

        ''' <summary>Position among the shown columns (0, 1, 2 … with no gaps); -1 when hidden.</summary>
        Public Property VisibleIndex As Integer
            Get
                If View Is Nothing OrElse mVisibleIndex < 0 Then Return mVisibleIndex
                Return View.ShownColumns.IndexOf(Me)
            End Get
            Set(ByVal value As Integer)
                mVisibleIndex = value
                View?.LayoutChanged()
            End Set
        End Property

        ''' <summary>Width the column has on screen (its Width until the grid lays it out).</summary>
        Public ReadOnly Property VisibleWidth As Integer
            Get
                Dim cell As DataGridViewColumn = View?.GridColumnOf(Me)
                Return If(cell IsNot Nothing AndAlso cell.Visible, cell.Width, mWidth)
            End Get
        End Property

        Friend ReadOnly Property RawVisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(mCaption = "", mFieldName, mCaption)
        End Function
    End Class

    Public Class GridColumnSortInfo
        Public Property Column As GridColumn
        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
        Public Sub New()
        End Sub
        Public Sub New(ByVal column As GridColumn, ByVal sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits List(Of GridColumnSortInfo)
        Private ReadOnly mView As GridView
        Friend Sub New(ByVal view As GridView)
            mView = view
        End Sub
        ''' <summary>
        ''' Only this AddRange regroups and lays out the view again. Add, Insert, Remove and Clear
        ''' are List's own members and leave the grid as it was, and a call made through a List(Of
        ''' GridColumnSortInfo) reference reaches List's AddRange instead. In DevExpress, any change
        ''' to SortInfo re-sorts the view.
        ''' </summary>
        Public Shadows Sub AddRange(ByVal items As IEnumerable(Of GridColumnSortInfo))
            MyBase.AddRange(items)
            mView.ApplyGroupCount()
            mView.LayoutChanged()
        End Sub
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly mView As GridView
        Friend Sub New(ByVal view As GridView)
            mView = view
        End Sub

        ''' <summary>The column bound to this field (any case), or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        ''' <summary>The column bound to this field (any case), or Nothing.</summary>
        Public Function ColumnByFieldName(ByVal fieldName As String) As GridColumn
            Return Item(fieldName)
        End Function

        Public Sub AddRange(ByVal columns As IEnumerable(Of GridColumn))
            For Each c As GridColumn In columns
                MyBase.InsertItem(Count, c)
                c.View = mView
            Next
            mView.LayoutChanged()
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = mView
            mView.LayoutChanged()
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            mView.LayoutChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each c As GridColumn In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            mView.LayoutChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ScrollVisibility
        Auto
        Never
        Always
    End Enum

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Public Property GridControl As GridControl
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class
    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(ByVal prevFocusedRowHandle As Integer, ByVal focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DetailMode
        [Default]
        Classic
        Embedded
    End Enum

    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowViewCaption As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowGroupedColumns As Boolean
        Public Property ShowChildrenInGroupPanel As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
    End Class

    Public Class GridOptionsDetail
        Public Property DetailMode As DetailMode
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    Public Class IndicatorObjectInfoArgs
        Public Property IsRowIndicator As Boolean = True
        Public Property DisplayText As String
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As New IndicatorObjectInfoArgs
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public Property Handled As Boolean
        Public Sub New(ByVal rowHandle As Integer, ByVal graphics As Graphics, ByVal bounds As Rectangle)
            Me.RowHandle = rowHandle
            Me.Graphics = graphics
            Me.Bounds = bounds
        End Sub
    End Class
    Public Delegate Sub RowIndicatorCustomDrawEventHandler(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs)

    Public Class RowCellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal cellValue As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
        End Sub
    End Class
    Public Delegate Sub RowCellClickEventHandler(ByVal sender As Object, ByVal e As RowCellClickEventArgs)

End Namespace
