' Stand-in for DevExpress XtraEditors and XtraTab: each editor is the nearest WinForms control, own code written from the callers.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        MiddleLeft
        MiddleCenter
        MiddleRight
        TopCenter
        BottomCenter
    End Enum

    Public Class XtraForm
        Inherits Form
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>An ImageCollection (look only; the button keeps its Image).</summary>
        Public Shadows Property ImageList As Object
        Public Shadows Property ImageIndex As Integer = -1
        Public Property ImageLocation As ImageLocation

        ' Mono leaves a hidden anchored control where it stood when its parent is resized (a screen
        ' that shows Save only while editing); the button keeps its gap to the parent's right and
        ' bottom edges and takes it back when it is shown.
        Private mGapRight, mGapBottom As Integer

        Private Sub KeepGaps()
            If Parent Is Nothing Then Return
            mGapRight = Parent.ClientSize.Width - Right
            mGapBottom = Parent.ClientSize.Height - Bottom
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            KeepGaps()
        End Sub

        Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
            MyBase.OnLocationChanged(e)
            KeepGaps()
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Not Visible OrElse Parent Is Nothing Then Return
            Dim p As Point = Location
            If (Anchor And (AnchorStyles.Left Or AnchorStyles.Right)) = AnchorStyles.Right Then p.X = Parent.ClientSize.Width - mGapRight - Width
            If (Anchor And (AnchorStyles.Top Or AnchorStyles.Bottom)) = AnchorStyles.Bottom Then p.Y = Parent.ClientSize.Height - mGapBottom - Height
            Location = p
        End Sub
    End Class

    ''' <summary>A button whose click opens its DropDownControl (a PopupMenu) under it.</summary>
    Public Class DropDownButton
        Inherits SimpleButton
        Public Property DropDownControl As Object

        ''' <summary>
        ''' Every click here opens the menu; in DevExpress a click on the button part only raises
        ''' Click, and the menu opens from the arrow part unless ActAsDropDown is set.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Dim menu As ContextMenuStrip = TryCast(DropDownControl, ContextMenuStrip)
            If menu IsNot Nothing Then menu.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize
        ''' <summary>Width of the first panel.</summary>
        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(ByVal value As Integer)
                Try
                    SplitterDistance = value
                Catch ex As Exception
                    ' The control is still smaller than the position asked for; it keeps its own.
                End Try
            End Set
        End Property
        Private Sub BeginInitDx() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitDx() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As New Repository.RepositoryItemTextEdit
        Public Property MenuManager As Object
        Public Property EditValue As Object
            Get
                ' EditValue reads back as the box's Text, so a number or date set here comes back
                ' as a string and Nothing or DBNull comes back as an empty string; DevExpress's
                ' TextEdit keeps the object that was set.
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As Repository.RepositoryItemCheckEdit
        Public Sub New()
            Properties = New Repository.RepositoryItemCheckEdit(Me)
        End Sub
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                Checked = Not (value Is Nothing OrElse IsDBNull(value)) AndAlso CBool(value)
            End Set
        End Property
    End Class

    Public Class MarqueeProgressBarControl
        Inherits ProgressBar
        Public ReadOnly Property Properties As New Repository.RepositoryItemMarqueeProgressBar
        Public Sub New()
            Style = ProgressBarStyle.Marquee
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = -1
        Ellipsis = 0
        Combo = 1
        Plus = 2
        Minus = 3
        OK = 4
        Close = 5
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Sub New()
        End Sub
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class LookUpColumnInfo
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal fieldName As String, ByVal caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub
        Public Sub New(ByVal fieldName As String, ByVal width As Integer, ByVal caption As String)
            Me.New(fieldName, caption)
            Me.Width = width
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of an editor; a grid column with one as ColumnEdit edits its cells with it.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        ''' <summary>
        ''' Every item starts with an empty NullText in this stub, while a DevExpress lookup editor
        ''' starts with "[EditValue is null]".
        ''' </summary>
        Public Property NullText As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)
        Public ReadOnly Property Mask As New MaskProperties

        ''' <summary>Raised when a setting the grid's editor shows changes (e.g. a lookup's list).</summary>
        Friend Event Changed As EventHandler
        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class MaskProperties
        Public Property EditMask As String = ""
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemMarqueeProgressBar
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItem
        Public Property IsFloatValue As Boolean = True
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private ReadOnly mOwner As CheckBox
        Public Sub New()
        End Sub
        Friend Sub New(ByVal owner As CheckBox)
            mOwner = owner
        End Sub
        ''' <summary>The text beside the box.</summary>
        Public Property Caption As String
            Get
                Return If(mOwner Is Nothing, mCaption, mOwner.Text)
            End Get
            Set(ByVal value As String)
                mCaption = value
                If mOwner IsNot Nothing Then mOwner.Text = value
            End Set
        End Property
        Private mCaption As String = ""
    End Class

    ''' <summary>A drop-down list: cells hold ValueMember, the list shows DisplayMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItem
        Public ReadOnly Property Columns As New List(Of Controls.LookUpColumnInfo)
        Private mDataSource As Object
        Private mDisplayMember As String = ""
        Private mValueMember As String = ""

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                OnChanged()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return mDisplayMember
            End Get
            Set(ByVal value As String)
                mDisplayMember = value
                OnChanged()
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return mValueMember
            End Get
            Set(ByVal value As String)
                mValueMember = value
                OnChanged()
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraTab

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
