' Stand-in for DevExpress XtraGrid's GridView: rows, focus, selection, cell values, columns and events over the bound DataView. Own code written from the callers.
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' Row handle h is row h of the hosted DataGridView, which is row h of the bound DataView
    ''' (the grid sorts the DataView itself). A DataTable source is shown through its DefaultView.
    ''' </summary>
    Partial Public Class GridView
        Inherits BaseView

        Private mData As DataView
        Private mFocused As Integer = GridControl.InvalidRowHandle
        Private mBusy As Integer
        Private mViewCaption As String = ""

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

#Region "Settings"
        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection(Me)
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property IndicatorWidth As Integer = -1
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property DetailHeight As Integer
        Public Property HorzScrollVisibility As ScrollVisibility
        Public Property VertScrollVisibility As ScrollVisibility

        ''' <summary>Text of the bar above the rows, shown when OptionsView.ShowViewCaption.</summary>
        Public Property ViewCaption As String
            Get
                Return mViewCaption
            End Get
            Set(ByVal value As String)
                mViewCaption = If(value, "")
                If GridControl IsNot Nothing Then GridControl.CaptionLabel.Text = mViewCaption
            End Set
        End Property
#End Region

#Region "Events"
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event SelectionChanged As SelectionChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event RowCellClick As RowCellClickEventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event KeyDown As KeyEventHandler
        ''' <summary>A cell editor is about to open; e.Cancel keeps it shut.</summary>
        Public Event ShowingEditor As CancelEventHandler
#End Region

        Private ReadOnly Property Grid As DataGridView
            Get
                Return GridControl?.Grid
            End Get
        End Property

#Region "Data"
        ''' <summary>The DataView shown (Nothing before data is bound).</summary>
        Public ReadOnly Property DataSource As Object
            Get
                ' Reading this property ends the pending edit of the current row, a side effect
                ' that XtraGrid's DataSource getter does not have.
                TryCast(Grid?.CurrentRow?.DataBoundItem, DataRowView)?.EndEdit()
                If mData IsNot Nothing Then Return mData
                Return GridControl?.DataSource
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                If mData IsNot Nothing Then Return mData.Count
                If Grid Is Nothing OrElse Grid.DataSource Is Nothing Then Return 0
                Return Grid.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' This equals RowCount because no group rows exist here; in XtraGrid, RowCount also counts
        ''' group rows and DataRowCount does not.
        ''' </summary>
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return RowCount
            End Get
        End Property

        ''' <summary>Number of grouped columns; set, it groups by the first columns of SortInfo.</summary>
        Public Property GroupCount As Integer
            Get
                Return Columns.Where(Function(c) c.GroupIndex >= 0).Count
            End Get
            Set(ByVal value As Integer)
                mGroupCount = value
                ApplyGroupCount()
            End Set
        End Property
        Private mGroupCount As Integer

        Friend Sub ApplyGroupCount()
            For i As Integer = 0 To Math.Min(mGroupCount, SortInfo.Count) - 1
                If SortInfo(i).Column IsNot Nothing AndAlso SortInfo(i).Column.GroupIndex < 0 Then SortInfo(i).Column.GroupIndex = i
            Next
        End Sub

        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            If mData Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= mData.Count Then Return Nothing
            Return mData(rowHandle).Row
        End Function

        ''' <summary>Position in the bound DataView of a row handle, which is that same position here.</summary>
        Public Function GetDataSourceRowIndex(ByVal rowHandle As Integer) As Integer
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return GridControl.InvalidRowHandle
            Return rowHandle
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As Object) As Object
            Dim col As GridColumn = FindColumn(column)
            Dim row As DataRow = GetDataRow(rowHandle)
            Dim field As String = FieldOf(col, column)
            If row IsNot Nothing AndAlso row.Table.Columns.Contains(field) Then Return row(field)
            Dim cell As DataGridViewColumn = GridColumnOf(col)
            If cell Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= Grid.Rows.Count Then Return Nothing
            Return Grid.Rows(rowHandle).Cells(cell.Index).Value
        End Function

        ''' <summary>Writes the value into the row and raises CellValueChanged, as an edit does.</summary>
        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As Object, ByVal value As Object)
            Dim col As GridColumn = FindColumn(column)
            Dim row As DataRow = GetDataRow(rowHandle)
            Dim field As String = FieldOf(col, column)
            If row IsNot Nothing AndAlso row.Table.Columns.Contains(field) Then
                row(field) = If(value, DBNull.Value)
            Else
                Dim cell As DataGridViewColumn = GridColumnOf(col)
                If cell Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= Grid.Rows.Count Then Exit Sub
                Grid.Rows(rowHandle).Cells(cell.Index).Value = value
            End If
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, col, value))
        End Sub

        ''' <summary>
        ''' This only repaints the hosted grid: the sort, filter and columns are not reapplied, as
        ''' XtraGrid's RefreshData would do when it reloads the view from its source.
        ''' </summary>
        Public Sub RefreshData()
            Grid?.Invalidate()
        End Sub

        Public Sub ExpandAllGroups()
            ' Groups are shown as rows sorted by the grouped columns; there is nothing to expand.
        End Sub
#End Region

#Region "Focus and selection"
        Public Property FocusedRowHandle As Integer
            Get
                If mFocused < 0 OrElse mFocused >= RowCount Then
                    Return If(RowCount > 0, 0, GridControl.InvalidRowHandle)
                End If
                Return mFocused
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= RowCount Then Exit Property
                Dim prev As Integer = FocusedRowHandle
                mFocused = value
                PushFocus()
                If prev = value Then Exit Property
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, value))
                ' Focusing a row selects it alone; with multiple selection that is a selection change.
                If OptionsSelection.MultiSelect Then RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, value))
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                If Grid?.CurrentCell Is Nothing Then Return ShownColumns.FirstOrDefault
                Return TryCast(Grid.Columns(Grid.CurrentCell.ColumnIndex).Tag, GridColumn)
            End Get
            Set(ByVal value As GridColumn)
                Dim cell As DataGridViewColumn = GridColumnOf(value)
                If cell IsNot Nothing AndAlso cell.Visible AndAlso FocusedRowHandle >= 0 AndAlso FocusedRowHandle < Grid.Rows.Count Then
                    Grid.CurrentCell = Grid.Rows(FocusedRowHandle).Cells(cell.Index)
                End If
            End Set
        End Property

        Public Sub MoveNext()
            FocusedRowHandle = FocusedRowHandle + 1
        End Sub

        ''' <summary>Handles of the selected rows; without a selection, the focused row.</summary>
        Public Function GetSelectedRows() As Integer()
            Dim rows As New List(Of Integer)
            If Grid IsNot Nothing Then
                For Each r As DataGridViewRow In Grid.SelectedRows
                    rows.Add(r.Index)
                Next
            End If
            If rows.Count = 0 AndAlso FocusedRowHandle >= 0 Then rows.Add(FocusedRowHandle)
            rows.Sort()
            Return rows.ToArray
        End Function

        Public Sub SelectRow(ByVal rowHandle As Integer)
            If Grid IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < Grid.Rows.Count Then Grid.Rows(rowHandle).Selected = True
        End Sub

        Public Sub ClearSelection()
            Grid?.ClearSelection()
        End Sub

        Public Sub Focus()
            Grid?.Focus()
        End Sub

        ''' <summary>Opens the editor of the focused cell.</summary>
        Public Sub ShowEditor()
            If Grid?.CurrentCell IsNot Nothing AndAlso Not Grid.CurrentCell.ReadOnly Then Grid.BeginEdit(True)
        End Sub

        Private Sub PushFocus()
            Dim g As DataGridView = Grid
            Dim h As Integer = FocusedRowHandle
            If g Is Nothing OrElse h < 0 OrElse h >= g.Rows.Count Then Exit Sub
            Dim colIndex As Integer = If(g.CurrentCell IsNot Nothing AndAlso g.Columns(g.CurrentCell.ColumnIndex).Visible, g.CurrentCell.ColumnIndex, FirstShownIndex())
            If colIndex < 0 Then Exit Sub
            mBusy += 1
            Try
                If g.CurrentCell Is Nothing OrElse g.CurrentCell.RowIndex <> h Then g.CurrentCell = g.Rows(h).Cells(colIndex)
                g.ClearSelection()
                g.Rows(h).Selected = True
            Catch ex As InvalidOperationException
                ' The grid is in the middle of its own change; it keeps its current cell.
            Finally
                mBusy -= 1
            End Try
        End Sub

        Private Function FirstShownIndex() As Integer
            Dim first As GridColumn = ShownColumns.FirstOrDefault
            Dim cell As DataGridViewColumn = If(first Is Nothing, Nothing, GridColumnOf(first))
            Return If(cell Is Nothing, -1, cell.Index)
        End Function
#End Region

#Region "Binding and columns"
        ''' <summary>Shows GridControl.DataSource: builds the columns, sorts by the grouped and sorted columns, focuses a row.</summary>
        Private mInGridEvent As Integer

        ''' <summary>The designer has set the columns: an empty grid shows their headers.</summary>
        Public Overrides Sub EndInit()
            BindData()
        End Sub

        Friend Sub BindData()
            If GridControl Is Nothing Then Exit Sub
            If mInGridEvent > 0 AndAlso GridControl.IsHandleCreated Then
                ' A handler rebinds while the grid is inside its own edit: done once the grid is out of it.
                GridControl.BeginInvoke(New Action(AddressOf BindData))
                Exit Sub
            End If
            Dim prevHandle As Integer = FocusedRowHandle
            Dim prevRow As DataRow = GetFocusedDataRow()
            Dim source As Object = GridControl.DataSource
            RemoveHandler Grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler Grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            Dim sameData As Boolean = mData IsNot Nothing AndAlso (source Is mData OrElse source Is mData.Table)
            mBusy += 1
            Try
                If TypeOf source Is DataTable Then source = DirectCast(source, DataTable).DefaultView
                If TypeOf source Is DataSet AndAlso DirectCast(source, DataSet).Tables.Count > 0 Then source = DirectCast(source, DataSet).Tables(0).DefaultView
                mData = TryCast(source, DataView)
                If Columns.Count = 0 AndAlso mData IsNot Nothing Then
                    For Each dc As DataColumn In mData.Table.Columns
                        Columns.Add(New GridColumn With {.FieldName = dc.ColumnName, .Caption = dc.ColumnName, .Name = "col" & dc.ColumnName, .VisibleIndex = dc.Ordinal})
                    Next
                End If
                ApplySort()
                Grid.DataSource = Nothing
                Grid.DataSource = source
                BuildColumns()
                If Not sameData Then mFocused = 0
                PushFocus()
            Finally
                mBusy -= 1
            End Try
            If FocusedRowHandle <> prevHandle OrElse GetFocusedDataRow() IsNot prevRow Then
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prevHandle, FocusedRowHandle))
                RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, FocusedRowHandle))
            End If
        End Sub

        ''' <summary>The shown columns in their order.</summary>
        Friend Function ShownColumns() As List(Of GridColumn)
            Dim list As List(Of GridColumn) = Columns.Where(Function(c) c.RawVisibleIndex >= 0 AndAlso (c.GroupIndex < 0 OrElse OptionsView.ShowGroupedColumns)).ToList
            Return list.OrderBy(Function(c) c.RawVisibleIndex).ThenBy(Function(c) Columns.IndexOf(c)).ToList
        End Function

        Private ReadOnly Property Bound As Boolean
            Get
                Return mBusy = 0 AndAlso Grid IsNot Nothing AndAlso Grid.DataSource IsNot Nothing
            End Get
        End Property

        ''' <summary>A column was added, removed, shown, hidden, moved or grouped.</summary>
        Friend Sub LayoutChanged()
            If Not Bound Then Exit Sub
            Dim h As Integer = FocusedRowHandle
            mBusy += 1
            Try
                ApplySort()
                BuildColumns()
                mFocused = h
                PushFocus()
            Finally
                mBusy -= 1
            End Try
        End Sub

        ''' <summary>Caption, width or editability of one column changed.</summary>
        Friend Sub UpdateColumn(ByVal col As GridColumn)
            Dim cell As DataGridViewColumn = GridColumnOf(col)
            If cell Is Nothing Then Exit Sub
            cell.HeaderText = col.ToString
            cell.ReadOnly = col.OptionsColumn.ReadOnly OrElse Not col.OptionsColumn.AllowEdit
            If Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill Then cell.FillWeight = Math.Max(1, Math.Min(col.Width, 1000)) Else cell.Width = Math.Max(2, col.Width)
        End Sub

        Private Sub BuildColumns()
            Dim g As DataGridView = Grid
            g.Columns.Clear()
            g.MultiSelect = OptionsSelection.MultiSelect
            g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            If IndicatorWidth > 0 Then g.RowHeadersWidth = IndicatorWidth
            GridControl.CaptionLabel.Text = mViewCaption
            GridControl.CaptionLabel.Visible = OptionsView.ShowViewCaption
            ' No group rows are drawn: the grouped columns come first, so the rows show their groups.
            Dim shown As List(Of GridColumn) = Columns.Where(Function(c) c.GroupIndex >= 0 AndAlso Not OptionsView.ShowGroupedColumns).OrderBy(Function(c) c.GroupIndex).Concat(ShownColumns).ToList
            For Each col As GridColumn In Columns
                Dim cell As DataGridViewColumn = MakeColumn(col)
                g.Columns.Add(cell)
                UpdateColumn(col)
                cell.Visible = shown.Contains(col)
            Next
            For i As Integer = 0 To shown.Count - 1
                GridColumnOf(shown(i)).DisplayIndex = i
            Next
            GridControl.FilterBar.Visible = OptionsView.ShowAutoFilterRow
            If OptionsView.ShowAutoFilterRow Then GridControl.MakeFilterBoxes(shown.Select(Function(c) GridColumnOf(c)))
        End Sub

        Private mBaseFilter As String = ""
        Private mAppliedFilter As String = ""

        ''' <summary>
        ''' Keeps the rows whose text in each filtered column begins with what the user typed there,
        ''' on top of the filter the screen set on its DataView.
        ''' </summary>
        Friend Sub ApplyAutoFilter(ByVal filters As Dictionary(Of GridColumn, String))
            If mData Is Nothing Then Exit Sub
            If mData.RowFilter <> mAppliedFilter Then mBaseFilter = mData.RowFilter
            Dim parts As New List(Of String)
            If mBaseFilter <> "" Then parts.Add("(" & mBaseFilter & ")")
            For Each f As KeyValuePair(Of GridColumn, String) In filters
                If Not mData.Table.Columns.Contains(f.Key.FieldName) Then Continue For
                Dim text As String = f.Value.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
                parts.Add("Convert([" & f.Key.FieldName & "], 'System.String') LIKE '" & text & "%'")
            Next
            mAppliedFilter = String.Join(" AND ", parts)
            ' The typed filter goes into the bound DataView's own RowFilter, so any other code
            ' reading that DataView sees it too; XtraGrid filters inside the view and leaves
            ' RowFilter untouched.
            mData.RowFilter = mAppliedFilter
        End Sub

        Private Function MakeColumn(ByVal col As GridColumn) As DataGridViewColumn
            Dim field As String = ""
            Dim type As Type = Nothing
            If mData IsNot Nothing AndAlso mData.Table.Columns.Contains(col.FieldName) Then
                field = mData.Table.Columns(col.FieldName).ColumnName
                type = mData.Table.Columns(col.FieldName).DataType
            End If
            Dim cell As DataGridViewColumn
            Dim lookup As RepositoryItemLookUpEdit = TryCast(col.ColumnEdit, RepositoryItemLookUpEdit)
            If lookup IsNot Nothing Then
                Dim combo As New DataGridViewComboBoxColumn With {.CellTemplate = New LookupCell, .DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing, .FlatStyle = FlatStyle.Flat}
                SetLookup(combo, lookup)
                RemoveHandler lookup.Changed, AddressOf Lookup_Changed
                AddHandler lookup.Changed, AddressOf Lookup_Changed
                cell = combo
            ElseIf type Is GetType(Boolean) OrElse col.UnboundType = UnboundColumnType.Boolean OrElse TypeOf col.ColumnEdit Is RepositoryItemCheckEdit Then
                cell = New DataGridViewCheckBoxColumn
            Else
                cell = New DataGridViewTextBoxColumn
                Dim fmt As String = col.DisplayFormat.FormatString
                If fmt.StartsWith("{0:") AndAlso fmt.EndsWith("}") Then fmt = fmt.Substring(3, fmt.Length - 4)
                cell.DefaultCellStyle.Format = fmt
            End If
            cell.DataPropertyName = field
            cell.Name = If(col.Name, col.FieldName)
            cell.Tag = col
            cell.SortMode = DataGridViewColumnSortMode.Automatic
            Return cell
        End Function

        Private Shared Sub SetLookup(ByVal combo As DataGridViewComboBoxColumn, ByVal lookup As RepositoryItemLookUpEdit)
            combo.DataSource = Nothing
            combo.ValueMember = lookup.ValueMember
            combo.DisplayMember = lookup.DisplayMember
            combo.DataSource = lookup.DataSource
        End Sub

        Private Sub Lookup_Changed(ByVal sender As Object, ByVal e As EventArgs)
            If Grid Is Nothing Then Exit Sub
            For Each cell As DataGridViewColumn In Grid.Columns
                Dim col As GridColumn = TryCast(cell.Tag, GridColumn)
                If col IsNot Nothing AndAlso col.ColumnEdit Is sender AndAlso TypeOf cell Is DataGridViewComboBoxColumn Then
                    SetLookup(DirectCast(cell, DataGridViewComboBoxColumn), DirectCast(sender, RepositoryItemLookUpEdit))
                End If
            Next
        End Sub

        ''' <summary>Sorts the DataView by the grouped columns, then by SortInfo.</summary>
        Private Sub ApplySort()
            If mData Is Nothing Then Exit Sub
            Dim keys As New List(Of String)
            For Each col As GridColumn In Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex)
                If mData.Table.Columns.Contains(col.FieldName) Then keys.Add("[" & col.FieldName & "]")
            Next
            For Each s As GridColumnSortInfo In SortInfo
                If s.Column IsNot Nothing AndAlso mData.Table.Columns.Contains(s.Column.FieldName) AndAlso Not keys.Contains("[" & s.Column.FieldName & "]") Then
                    keys.Add("[" & s.Column.FieldName & "]" & If(s.SortOrder = ColumnSortOrder.Descending, " DESC", ""))
                End If
            Next
            ' Sorting and grouping set the bound DataView's Sort, so the source itself is
            ' reordered for every reader; XtraGrid sorts inside the view and leaves DataView.Sort
            ' as it was.
            If keys.Count > 0 Then mData.Sort = String.Join(",", keys)
        End Sub

        Friend Function GridColumnOf(ByVal col As GridColumn) As DataGridViewColumn
            If col Is Nothing OrElse Grid Is Nothing Then Return Nothing
            For Each cell As DataGridViewColumn In Grid.Columns
                If cell.Tag Is col Then Return cell
            Next
            Return Nothing
        End Function

        Private Function FindColumn(ByVal column As Object) As GridColumn
            If TypeOf column Is GridColumn Then Return DirectCast(column, GridColumn)
            Return Columns(CStr(column))
        End Function

        Private Shared Function FieldOf(ByVal col As GridColumn, ByVal column As Object) As String
            Return If(col IsNot Nothing, col.FieldName, CStr(column))
        End Function
#End Region

#Region "What the hosted grid reports"
        Friend Sub OnCurrentCellChanged()
            If mBusy > 0 OrElse Grid.CurrentCell Is Nothing Then Exit Sub
            Dim h As Integer = Grid.CurrentCell.RowIndex
            Dim prev As Integer = FocusedRowHandle
            mFocused = h
            If h <> prev Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, h))
        End Sub

        Friend Sub OnSelectionChanged()
            If mBusy > 0 Then Exit Sub
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, FocusedRowHandle))
        End Sub

        Friend Sub OnCellClick(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            If rowIndex < 0 OrElse colIndex < 0 Then Exit Sub
            Dim col As GridColumn = TryCast(Grid.Columns(colIndex).Tag, GridColumn)
            RaiseEvent RowCellClick(Me, New RowCellClickEventArgs(rowIndex, col, GetRowCellValue(rowIndex, col)))
            ' A click on an editable cell opens its editor, a lookup with its list dropped down.
            If Grid.CurrentCell Is Nothing OrElse Grid.CurrentCell.RowIndex <> rowIndex OrElse Grid.CurrentCell.ColumnIndex <> colIndex Then Exit Sub
            If Grid.CurrentCell.ReadOnly OrElse TypeOf Grid.CurrentCell Is DataGridViewCheckBoxCell Then Exit Sub
            Grid.BeginEdit(True)
            Dim combo As ComboBox = TryCast(Grid.EditingControl, ComboBox)
            If combo IsNot Nothing Then combo.DroppedDown = True
        End Sub

        ''' <summary>A check box commits at once, so the row holds the tick when CellValueChanged comes.</summary>
        Friend Sub OnDirtyStateChanged()
            If Not Grid.IsCurrentCellDirty OrElse Not TypeOf Grid.CurrentCell Is DataGridViewCheckBoxCell Then Exit Sub
            Dim cell As DataGridViewCell = Grid.CurrentCell
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(cell.RowIndex, TryCast(Grid.Columns(cell.ColumnIndex).Tag, GridColumn), cell.EditedFormattedValue))
            Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Friend Sub OnEditorChanging(ByVal editor As Control)
            Dim cell As DataGridViewCell = Grid.CurrentCell
            If cell Is Nothing Then Exit Sub
            Dim value As Object = editor.Text
            Dim combo As ComboBox = TryCast(editor, ComboBox)
            If combo IsNot Nothing AndAlso combo.SelectedValue IsNot Nothing Then value = combo.SelectedValue
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(cell.RowIndex, TryCast(Grid.Columns(cell.ColumnIndex).Tag, GridColumn), value))
        End Sub

        Friend Sub OnBeginEdit(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            mEditing = True
            mOriginal = Grid.Rows(rowIndex).Cells(colIndex).Value
        End Sub

        ''' <summary>The hosted grid is about to open the editor of the current cell: the screen may keep it shut.</summary>
        Private Sub Grid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            If e.Cancel Then Exit Sub
            RaiseEvent ShowingEditor(Me, e)
            If e.Cancel Then OnEndEdit()
        End Sub

        Friend Sub OnEndEdit()
            mEditing = False
        End Sub

        Private mEditing As Boolean
        Private mOriginal As Object

        ''' <summary>A user's edit reached the cell.</summary>
        Friend Sub OnCellValueChanged(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            If mBusy > 0 OrElse rowIndex < 0 OrElse colIndex < 0 Then Exit Sub
            ' Leaving an editor with the value unchanged is no change.
            Dim now As Object = Grid.Rows(rowIndex).Cells(colIndex).Value
            If mEditing AndAlso Object.Equals(now, mOriginal) Then Exit Sub
            mOriginal = now
            Dim col As GridColumn = TryCast(Grid.Columns(colIndex).Tag, GridColumn)
            Dim item As DataRowView = TryCast(Grid.Rows(rowIndex).DataBoundItem, DataRowView)
            ' The edited row is still the focused one while the screen is told, as in the original.
            mInGridEvent += 1
            Try
                RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowIndex, col, now))
            Finally
                mInGridEvent -= 1
            End Try
            ' The row takes the value for good once the grid is out of its own edit.
            If item IsNot Nothing Then
                ' Each changed cell ends the row's edit, so the DataRow takes the value at once;
                ' XtraGrid keeps a DataRowView source row in edit until the focus leaves that row.
                If GridControl.IsHandleCreated Then GridControl.BeginInvoke(New Action(AddressOf item.EndEdit)) Else item.EndEdit()
            End If
        End Sub

        ''' <summary>A lookup cell shows the text of its value and takes back the value of the text chosen.</summary>
        Private Function LookupAt(ByVal colIndex As Integer) As RepositoryItemLookUpEdit
            If colIndex < 0 Then Return Nothing
            Return TryCast(TryCast(Grid.Columns(colIndex).Tag, GridColumn)?.ColumnEdit, RepositoryItemLookUpEdit)
        End Function

        Friend Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            Dim lookup As RepositoryItemLookUpEdit = LookupAt(e.ColumnIndex)
            If lookup Is Nothing Then Exit Sub
            e.Value = LookupText(lookup, e.Value)
            e.FormattingApplied = True
        End Sub

        ''' <summary>A lookup cell that turns the text chosen back into its value when the grid commits it.</summary>
        Private Class LookupCell
            Inherits DataGridViewComboBoxCell
            Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
                Dim lookup As RepositoryItemLookUpEdit = TryCast(TryCast(OwningColumn?.Tag, GridColumn)?.ColumnEdit, RepositoryItemLookUpEdit)
                If lookup IsNot Nothing AndAlso formattedValue IsNot Nothing Then
                    For Each r As DataRowView In LookupRows(lookup)
                        If r(lookup.DisplayMember).ToString = formattedValue.ToString Then Return r(lookup.ValueMember)
                    Next
                    Return Value
                End If
                Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
            End Function
        End Class

        Friend Sub OnEditorShowing(ByVal editor As Control)
            Dim combo As ComboBox = TryCast(editor, ComboBox)
            Dim lookup As RepositoryItemLookUpEdit = LookupAt(Grid.CurrentCell.ColumnIndex)
            If combo Is Nothing OrElse lookup Is Nothing Then Exit Sub
            Dim text As Object = LookupText(lookup, Grid.CurrentCell.Value)
            RemoveHandler combo.SelectedIndexChanged, AddressOf Combo_Chosen
            combo.SelectedIndex = combo.FindStringExact(If(text, "").ToString)
            AddHandler combo.SelectedIndexChanged, AddressOf Combo_Chosen
        End Sub

        Private Sub Combo_Chosen(ByVal sender As Object, ByVal e As EventArgs)
            If Grid.EditingControl IsNot sender Then Exit Sub
            DirectCast(sender, IDataGridViewEditingControl).EditingControlValueChanged = True
            Grid.NotifyCurrentCellDirty(True)
        End Sub

        Friend Sub OnKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub OnRowPostPaint(ByVal e As DataGridViewRowPostPaintEventArgs)
            If Not Grid.RowHeadersVisible Then Exit Sub
            Dim box As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, Grid.RowHeadersWidth, e.RowBounds.Height)
            Dim args As New RowIndicatorCustomDrawEventArgs(e.RowIndex, e.Graphics, box)
            RaiseEvent CustomDrawRowIndicator(Me, args)
            If Not String.IsNullOrEmpty(args.Info.DisplayText) Then
                TextRenderer.DrawText(e.Graphics, args.Info.DisplayText, Grid.Font, box, Grid.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
#End Region

    End Class

End Namespace
