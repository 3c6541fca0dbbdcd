' Stand-in for ComponentOne's C1FlexGrid: a DataGridView addressed the flex-grid way. Row 0 is
' the column header, rows 1 .. Rows.Fixed-1 are frozen header rows, the rows after them hold the
' data; columns 0 .. Cols.Fixed-1 are frozen header columns. Binding a DataTable copies its rows
' in, and every cell written (by code or by the user) is written back to its DataRow.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace C1.Win.C1FlexGrid

    Public Enum AllowMergingEnum
        None
        Free
        RestrictRows
        RestrictCols
        RestrictAll
        FixedOnly
        Spill
        Nodes
        FreeWithFixed
    End Enum
    Public Enum AllowResizingEnum
        None
        Columns
        Rows
        Both
    End Enum
    Public Enum AllowSortingEnum
        None
        SingleColumn
        MultiColumn
    End Enum
    Public Enum AllowDraggingEnum
        None
        Columns
        Rows
        Both
    End Enum
    Public Enum DropModeEnum
        None
        Manual
    End Enum
    Public Enum TextAlignEnum
        LeftTop
        LeftCenter
        LeftBottom
        CenterTop
        CenterCenter
        CenterBottom
        RightTop
        RightCenter
        RightBottom
        GeneralTop
        GeneralCenter
        GeneralBottom
    End Enum

    Public Class C1FlexGrid
        Inherits C1FlexGridBase
    End Class

    Public Class C1FlexGridBase
        Inherits DataGridView

        Private mDataSource As Object
        Private mNap As Boolean
        Private mCols As ColumnCollection
        Private mStyles As CellStyleCollection
        Private ReadOnly mKieuO As New Dictionary(Of Point, CellStyle)
        Friend ReadOnly RowMerging As New HashSet(Of Integer)
        Friend mRowsFixed As Integer = 1

        Public Sub New()
            RowHeadersVisible = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            EnableHeadersVisualStyles = False
            Rows = New RowCollection(Me)
            Cols = New ColumnCollection(1, 1, 0, 0, 0, 95, "")
            Styles = New CellStyleCollection("")
        End Sub

        Public Property AllowMerging As AllowMergingEnum
        ''' <summary>
        ''' AllowSorting is only stored here. CapNhatFixed makes every column NotSortable, so a
        ''' header click never sorts. C1FlexGrid sorts on a header click unless this is None.
        ''' </summary>
        Public Property AllowSorting As AllowSortingEnum
        ''' <summary>
        ''' AllowDragging is stored but never read, so users cannot drag columns or rows here.
        ''' C1FlexGrid lets them drag when this is not None.
        ''' </summary>
        Public Property AllowDragging As AllowDraggingEnum

        Public Property AllowEditing As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
                CapNhatFixed()
            End Set
        End Property

        Public Property AllowResizing As AllowResizingEnum
            Get
                Return If(AllowUserToResizeColumns, AllowResizingEnum.Columns, AllowResizingEnum.None) Or If(AllowUserToResizeRows, AllowResizingEnum.Rows, AllowResizingEnum.None)
            End Get
            Set(ByVal value As AllowResizingEnum)
                AllowUserToResizeColumns = (value And AllowResizingEnum.Columns) <> 0
                AllowUserToResizeRows = (value And AllowResizingEnum.Rows) <> 0
            End Set
        End Property

        Public Property DropMode As DropModeEnum
            Get
                Return If(AllowDrop, DropModeEnum.Manual, DropModeEnum.None)
            End Get
            Set(ByVal value As DropModeEnum)
                AllowDrop = value = DropModeEnum.Manual
            End Set
        End Property

        Public Shadows ReadOnly Property Rows As RowCollection

        Public Property Cols As ColumnCollection
            Get
                Return mCols
            End Get
            Set(ByVal value As ColumnCollection)
                mCols = value
                value.Grid = Me
                Columns.Clear()
                For c As Integer = 0 To Math.Max(value.KhoiTao, value.Fixed) - 1
                    Columns.Add(New Column With {.Width = value.DefaultSize})
                Next
                ' The layout gives column widths as "0{Width:25;}", one column a tab.
                For Each m As Match In Regex.Matches(value.Layout, "(\d+)\{Width:(\d+);")
                    If CInt(m.Groups(1).Value) < Columns.Count Then mCols(CInt(m.Groups(1).Value)).Width = CInt(m.Groups(2).Value)
                Next
                CapNhatFixed()
            End Set
        End Property

        Public Property Styles As CellStyleCollection
            Get
                Return mStyles
            End Get
            Set(ByVal value As CellStyleCollection)
                mStyles = value
                AddHandler value.Fixed.Doi, AddressOf CapNhatFixed
                CapNhatFixed()
            End Set
        End Property

        ''' <summary>A DataTable (or DataView): fixed columns stay, one column per field follows, one row per record.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                ' Rows are copied once, when DataSource is set. Rows added, deleted or changed in
                ' the DataTable afterwards are not shown until DataSource is set again. C1FlexGrid
                ' follows its bound data as it changes.
                mDataSource = value
                Dim dv As DataView = If(TypeOf value Is DataTable, CType(value, DataTable).DefaultView, TryCast(value, DataView))
                MyBase.Rows.Clear()
                While Columns.Count > Cols.Fixed
                    Columns.RemoveAt(Columns.Count - 1)
                End While
                mKieuO.Clear()
                If dv Is Nothing Then Exit Property
                For Each dc As DataColumn In dv.Table.Columns
                    Columns.Add(New Column With {.Name = dc.ColumnName, .HeaderText = dc.Caption, .ValueType = dc.DataType, .Width = Cols.DefaultSize})
                Next
                For f As Integer = 1 To mRowsFixed - 1
                    MyBase.Rows.Add()
                Next
                mNap = True
                For Each drv As DataRowView In dv
                    Dim i As Integer = MyBase.Rows.Add()
                    MyBase.Rows(i).Tag = drv.Row
                    For Each dc As DataColumn In dv.Table.Columns
                        MyBase.Rows(i).Cells(dc.ColumnName).Value = drv.Row(dc)
                    Next
                Next
                mNap = False
                CapNhatFixed()
            End Set
        End Property

        ''' <summary>The value of a cell, row first; row 0 is the column caption.</summary>
        Default Public Shadows Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                If row = 0 Then Return Columns(col).HeaderText
                Return MyBase.Rows(row - 1).Cells(col).Value
            End Get
            Set(ByVal value As Object)
                If row = 0 Then
                    Columns(col).HeaderText = Convert.ToString(value)
                Else
                    MyBase.Rows(row - 1).Cells(col).Value = value
                End If
            End Set
        End Property

        Default Public Shadows Property Item(ByVal row As Object, ByVal colName As String) As Object
            Get
                Return Item(CInt(row), Columns(colName).Index)
            End Get
            Set(ByVal value As Object)
                Item(CInt(row), Columns(colName).Index) = value
            End Set
        End Property

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            If Not mNap AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim dr As DataRow = TryCast(MyBase.Rows(e.RowIndex).Tag, DataRow)
                Dim name As String = Columns(e.ColumnIndex).Name
                If dr IsNot Nothing AndAlso dr.Table.Columns.Contains(name) Then
                    dr(name) = If(MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, DBNull.Value)
                End If
            End If
            MyBase.OnCellValueChanged(e)
        End Sub

        Public Function GetCellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As CellRange
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        Public ReadOnly Property Selection As CellRange
            Get
                If SelectedCells.Count = 0 Then Return New CellRange(Me, -1, -1, -1, -1)
                Dim o = SelectedCells.Cast(Of DataGridViewCell)()
                Return New CellRange(Me, o.Min(Function(x) x.RowIndex) + 1, o.Min(Function(x) x.ColumnIndex), o.Max(Function(x) x.RowIndex) + 1, o.Max(Function(x) x.ColumnIndex))
            End Get
        End Property

        Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal style As CellStyle)
            mKieuO(New Point(col, row)) = style
            If row > 0 Then InvalidateCell(col, row - 1)
        End Sub

        Public Shadows Function HitTest(ByVal x As Integer, ByVal y As Integer) As Global.C1.Win.C1FlexGrid.HitTestInfo
            Dim h As DataGridView.HitTestInfo = MyBase.HitTest(x, y)
            Dim row As Integer = If(h.Type = DataGridViewHitTestType.ColumnHeader, 0, If(h.RowIndex >= 0, h.RowIndex + 1, -1))
            Return New Global.C1.Win.C1FlexGrid.HitTestInfo(row, h.ColumnIndex)
        End Function

        ''' <summary>Fixed rows and columns: frozen, read-only, painted in Styles.Fixed.</summary>
        Friend Sub CapNhatFixed()
            If mStyles Is Nothing OrElse mCols Is Nothing Then Exit Sub
            Dim fx As CellStyle = mStyles.Fixed
            fx.ApDung(ColumnHeadersDefaultCellStyle)
            For c As Integer = 0 To Columns.Count - 1
                Columns(c).Frozen = c < mCols.Fixed
                Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            For r As Integer = 0 To MyBase.Rows.Count - 1
                MyBase.Rows(r).Frozen = r < mRowsFixed - 1
                MyBase.Rows(r).ReadOnly = r < mRowsFixed - 1
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                If e.RowIndex < mRowsFixed - 1 OrElse e.ColumnIndex < mCols.Fixed Then
                    ' Fixed cells are not shown selected.
                    mStyles.Fixed.ApDung(e.CellStyle)
                    e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
                    e.CellStyle.SelectionForeColor = e.CellStyle.ForeColor
                End If
                Dim st As CellStyle = Nothing
                If mKieuO.TryGetValue(New Point(e.ColumnIndex, e.RowIndex + 1), st) Then st.ApDung(e.CellStyle)
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        ''' <summary>Merging: neighbours with equal text in a merged row (or column) are painted as one cell, the text over them all.</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            ' Apart from FixedOnly (checked in Giong), every AllowMerging value other than None
            ' merges the same way here. Free, RestrictRows, RestrictCols and RestrictAll do not
            ' apply their own limits as they do in C1FlexGrid.
            If e.Handled OrElse AllowMerging = AllowMergingEnum.None OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim r As Integer = e.RowIndex + 1, c As Integer = e.ColumnIndex
            Dim c1 As Integer = c, c2 As Integer = c, r1 As Integer = r, r2 As Integer = r
            If RowMerging.Contains(r) Then
                While c1 > 0 AndAlso Giong(r, c1 - 1, r, c) : c1 -= 1 : End While
                While c2 < Columns.Count - 1 AndAlso Giong(r, c2 + 1, r, c) : c2 += 1 : End While
            End If
            If c1 = c2 AndAlso r > 0 AndAlso Cot(c).AllowMerging Then
                While r1 > 1 AndAlso Giong(r1 - 1, c, r, c) : r1 -= 1 : End While
                While r2 < MyBase.Rows.Count AndAlso Giong(r2 + 1, c, r, c) : r2 += 1 : End While
            End If
            If c1 = c2 AndAlso r1 = r2 Then Exit Sub
            Dim o As Rectangle = e.CellBounds
            For i As Integer = c1 To c2
                If i <> c AndAlso Columns(i).Visible Then o.Width += Columns(i).Width : If i < c Then o.X -= Columns(i).Width
            Next
            For i As Integer = r1 To r2
                If i <> r AndAlso MyBase.Rows(i - 1).Visible Then o.Height += MyBase.Rows(i - 1).Height : If i < r Then o.Y -= MyBase.Rows(i - 1).Height
            Next
            Using b As New SolidBrush(e.CellStyle.BackColor)
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            Dim clip As Region = e.Graphics.Clip
            e.Graphics.SetClip(e.CellBounds)
            Dim a As Integer = CInt(e.CellStyle.Alignment)
            Dim fl As TextFormatFlags = If((a And &H444) <> 0, TextFormatFlags.Right, If((a And &H222) <> 0, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left)) Or
                If((a And &H700) <> 0, TextFormatFlags.Bottom, If((a And &H7) <> 0, TextFormatFlags.Top, TextFormatFlags.VerticalCenter)) Or
                If(e.CellStyle.WrapMode = DataGridViewTriState.True, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font, o, e.CellStyle.ForeColor, fl)
            e.Graphics.Clip = clip
            Using p As New Pen(GridColor)
                If c = c2 Then e.Graphics.DrawLine(p, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                If r = r2 Then e.Graphics.DrawLine(p, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            End Using
            e.Handled = True
        End Sub

        Private Function Cot(ByVal c As Integer) As Column
            Return Columns(c)
        End Function

        Private Function Giong(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As Boolean
            If r1 < 0 OrElse r1 > MyBase.Rows.Count OrElse r2 < 0 OrElse r2 > MyBase.Rows.Count Then Return False
            If AllowMerging = AllowMergingEnum.FixedOnly AndAlso Not ((r1 < mRowsFixed AndAlso r2 < mRowsFixed) OrElse (c1 < mCols.Fixed AndAlso c2 < mCols.Fixed)) Then Return False
            Dim a As String = Convert.ToString(Item(r1, c1)), b As String = Convert.ToString(Item(r2, c2))
            Return a <> "" AndAlso a = b
        End Function
    End Class

    Public Class HitTestInfo
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer
        Friend Sub New(ByVal row As Integer, ByVal column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class RowCollection
        Private ReadOnly mGrid As C1FlexGridBase
        Friend Sub New(ByVal grid As C1FlexGridBase)
            mGrid = grid
        End Sub

        ''' <summary>Rows counted with the header row.</summary>
        Public Property Count As Integer
            Get
                Return mGrid.RowCount + 1
            End Get
            Set(ByVal value As Integer)
                If mGrid.ColumnCount > 0 Then mGrid.RowCount = Math.Max(value - 1, 0)
            End Set
        End Property

        Public Property Fixed As Integer
            Get
                Return mGrid.mRowsFixed
            End Get
            Set(ByVal value As Integer)
                Dim g As DataGridView = mGrid
                If g.RowCount > 0 Then g.Rows(0).Frozen = False
                While mGrid.mRowsFixed < value
                    If g.ColumnCount > 0 Then g.Rows.Insert(0, 1)
                    mGrid.mRowsFixed += 1
                End While
                While mGrid.mRowsFixed > value
                    If g.RowCount > 0 Then g.Rows.RemoveAt(0)
                    mGrid.mRowsFixed -= 1
                End While
                mGrid.CapNhatFixed()
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return mGrid.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                mGrid.RowTemplate.Height = value
                For Each r As DataGridViewRow In CType(mGrid, DataGridView).Rows
                    r.Height = value
                Next
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return New Row(mGrid, index)
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly mGrid As C1FlexGridBase
        Private ReadOnly mIndex As Integer
        Friend Sub New(ByVal grid As C1FlexGridBase, ByVal index As Integer)
            mGrid = grid : mIndex = index
        End Sub

        ''' <summary>0 hides the row.</summary>
        Public Property Height As Integer
            Get
                If mIndex = 0 Then Return If(mGrid.ColumnHeadersVisible, mGrid.ColumnHeadersHeight, 0)
                Dim r As DataGridViewRow = CType(mGrid, DataGridView).Rows(mIndex - 1)
                Return If(r.Visible, r.Height, 0)
            End Get
            Set(ByVal value As Integer)
                If mIndex = 0 Then
                    mGrid.ColumnHeadersVisible = value > 0
                    If value > 0 Then mGrid.ColumnHeadersHeight = value
                Else
                    Dim r As DataGridViewRow = CType(mGrid, DataGridView).Rows(mIndex - 1)
                    r.Visible = value > 0
                    If value > 0 Then r.Height = value
                End If
            End Set
        End Property

        Public Property AllowMerging As Boolean
            Get
                Return mGrid.RowMerging.Contains(mIndex)
            End Get
            Set(ByVal value As Boolean)
                If value Then mGrid.RowMerging.Add(mIndex) Else mGrid.RowMerging.Remove(mIndex)
                mGrid.Invalidate()
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Friend Grid As C1FlexGridBase
        Friend ReadOnly KhoiTao As Integer
        Friend ReadOnly Layout As String
        Private mFixed As Integer
        Public Property DefaultSize As Integer

        ''' <summary>As the designer writes it: count, fixed, …, default width, layout.</summary>
        Public Sub New(ByVal count As Integer, ByVal fixedCols As Integer, ByVal frozenCols As Integer, ByVal treeCol As Integer, ByVal dummy As Integer, ByVal defaultSize As Integer, ByVal layout As String)
            ' Only count, fixedCols, defaultSize and layout are kept. frozenCols is ignored, so no
            ' columns are frozen beyond the fixed ones. C1FlexGrid freezes those as its
            ' Cols.Frozen.
            KhoiTao = count : mFixed = fixedCols : Me.DefaultSize = defaultSize : Me.Layout = If(layout, "")
        End Sub

        Public Property Fixed As Integer
            Get
                Return mFixed
            End Get
            Set(ByVal value As Integer)
                ' Bound, the data columns stay and fixed columns come or go before them; unbound, the
                ' first columns become fixed.
                Dim g As DataGridView = Grid
                Dim bound As Boolean = Grid.DataSource IsNot Nothing
                If g.ColumnCount > 0 Then g.Columns(0).Frozen = False
                While bound AndAlso mFixed < value
                    g.Columns.Insert(0, New Column With {.Width = DefaultSize})
                    mFixed += 1
                End While
                While bound AndAlso mFixed > value AndAlso g.ColumnCount > 0
                    g.Columns.RemoveAt(0)
                    mFixed -= 1
                End While
                While g.ColumnCount < value
                    g.Columns.Add(New Column With {.Width = DefaultSize})
                End While
                mFixed = value
                Grid.CapNhatFixed()
            End Set
        End Property

        ''' <summary>
        ''' Count is read-only here. C1FlexGrid lets code set Cols.Count to add or remove columns.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Grid.ColumnCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return Grid.Columns(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Column
            Get
                Dim c As DataGridViewColumn = Grid.Columns(name)
                If c Is Nothing Then Throw New ArgumentException("Column not found: " & name)
                Return c
            End Get
        End Property
    End Class

    ''' <summary>A grid column: Caption is the header; a width of 0 hides it.</summary>
    Public Class Column
        Inherits DataGridViewTextBoxColumn

        Private mHien As Boolean = True
        Private mWidth As Integer = 95
        Public Property AllowMerging As Boolean

        Public Property Caption As String
            Get
                Return HeaderText
            End Get
            Set(ByVal value As String)
                HeaderText = value
            End Set
        End Property

        Public Shadows Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                If value > 0 Then MyBase.Width = Math.Max(value, MinimumWidth)
                MyBase.Visible = mHien AndAlso mWidth > 0
            End Set
        End Property

        Public Shadows Property Visible As Boolean
            Get
                Return mHien
            End Get
            Set(ByVal value As Boolean)
                mHien = value
                MyBase.Visible = mHien AndAlso mWidth > 0
            End Set
        End Property

        Public Property TextAlign As TextAlignEnum
            Get
                Return CellStyle.Canh(DefaultCellStyle.Alignment)
            End Get
            Set(ByVal value As TextAlignEnum)
                DefaultCellStyle.Alignment = CellStyle.Canh(value)
            End Set
        End Property

        Public Property Format As String
            Get
                Return DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                DefaultCellStyle.Format = value
            End Set
        End Property

        Public Overrides Function Clone() As Object
            Dim c As Column = MyBase.Clone()
            c.mHien = mHien : c.mWidth = mWidth : c.AllowMerging = AllowMerging
            Return c
        End Function
    End Class

    Public Class CellRange
        Private ReadOnly mGrid As C1FlexGridBase
        Public ReadOnly TopRow, LeftCol, BottomRow, RightCol As Integer

        Friend Sub New(ByVal grid As C1FlexGridBase, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            mGrid = grid : TopRow = r1 : LeftCol = c1 : BottomRow = r2 : RightCol = c2
        End Sub

        ''' <summary>Setting writes the value into every cell of the range.</summary>
        Public Property Data As Object
            Get
                Return mGrid(TopRow, LeftCol)
            End Get
            Set(ByVal value As Object)
                For r As Integer = TopRow To BottomRow
                    For c As Integer = LeftCol To RightCol
                        mGrid(r, c) = value
                    Next
                Next
            End Set
        End Property

        ''' <summary>A style of its own for the range's cells.</summary>
        Public ReadOnly Property StyleDisplay As CellStyle
            Get
                ' This makes a new, empty style and gives it to every cell of the range, replacing
                ' any style those cells had. In C1FlexGrid, StyleDisplay returns the style a cell
                ' is shown with and assigns nothing to the cells.
                Dim st As New CellStyle
                For r As Integer = TopRow To BottomRow
                    For c As Integer = LeftCol To RightCol
                        mGrid.SetCellStyle(r, c, st)
                    Next
                Next
                Return st
            End Get
        End Property
    End Class

    Public Class CellStyleCollection
        Private ReadOnly mStyles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Fixed As New CellStyle

        ''' <summary>The designer's serialised styles are kept as they are.</summary>
        Public Sub New(ByVal styleInfo As String)
            ' styleInfo is ignored and only Fixed is registered. A lookup such as Styles("Normal")
            ' therefore throws KeyNotFoundException from the dictionary. C1FlexGrid has built-in
            ' styles such as Normal, Fixed and Highlight and applies the designer's style string.
            mStyles("Fixed") = Fixed
        End Sub

        Public Function Add(ByVal name As String) As CellStyle
            Dim st As New CellStyle
            mStyles(name) = st
            Return st
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As CellStyle
            Get
                Return mStyles(name)
            End Get
        End Property
    End Class

    Public Class CellStyle
        Friend Event Doi()
        Private mBack, mFore As Color
        Private mFont As Font
        Private mAlign As TextAlignEnum?
        Private mWrap As Boolean?
        ''' <summary>
        ''' Border is never read when cells are painted, so its Color changes nothing here.
        ''' C1FlexGrid draws cell borders from the style.
        ''' </summary>
        Public ReadOnly Border As New CellBorder

        Public Property BackColor As Color
            Get
                Return mBack
            End Get
            Set(ByVal value As Color)
                mBack = value : RaiseEvent Doi()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(ByVal value As Color)
                mFore = value : RaiseEvent Doi()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                mFont = value : RaiseEvent Doi()
            End Set
        End Property

        Public Property TextAlign As TextAlignEnum
            Get
                Return mAlign.GetValueOrDefault(TextAlignEnum.GeneralCenter)
            End Get
            Set(ByVal value As TextAlignEnum)
                mAlign = value : RaiseEvent Doi()
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return mWrap.GetValueOrDefault
            End Get
            Set(ByVal value As Boolean)
                mWrap = value : RaiseEvent Doi()
            End Set
        End Property

        ''' <summary>Copies the properties set here onto a DataGridView style.</summary>
        Friend Sub ApDung(ByVal s As DataGridViewCellStyle)
            If Not mBack.IsEmpty Then s.BackColor = mBack
            If Not mFore.IsEmpty Then s.ForeColor = mFore
            If mFont IsNot Nothing Then s.Font = mFont
            If mAlign.HasValue Then s.Alignment = Canh(mAlign.Value)
            If mWrap.HasValue Then s.WrapMode = If(mWrap.Value, DataGridViewTriState.True, DataGridViewTriState.False)
        End Sub

        Friend Shared Function Canh(ByVal a As TextAlignEnum) As DataGridViewContentAlignment
            Dim ngang As Integer = CInt(a) \ 3, doc As Integer = CInt(a) Mod 3
            ' The General values (ngang 3) get no horizontal shift, so they come out left-aligned,
            ' numbers included. For example, GeneralCenter = 10 gives ngang 3 and doc 1, so the
            ' result is 1 << 4 = 16, which is MiddleLeft. The reverse Canh turns that back into
            ' LeftCenter. C1FlexGrid's General alignment puts text on the left and numbers on the
            ' right.
            Return CType((1 << (doc * 4)) << If(ngang = 1, 1, If(ngang = 2, 2, 0)), DataGridViewContentAlignment)
        End Function

        Friend Shared Function Canh(ByVal a As DataGridViewContentAlignment) As TextAlignEnum
            If a = DataGridViewContentAlignment.NotSet Then Return TextAlignEnum.GeneralCenter
            Dim v As Integer = CInt(a), doc As Integer = If(v >= 256, 2, If(v >= 16, 1, 0))
            Dim ngang As Integer = CInt(Math.Log(v >> (doc * 4), 2))
            Return CType(ngang * 3 + doc, TextAlignEnum)
        End Function
    End Class

    Public Class CellBorder
        Public Property Color As Color
    End Class

End Namespace
