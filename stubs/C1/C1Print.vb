' Stand-in for ComponentOne's C1Report, C1PrintPreview and C1PrintDocument: the members the
' designers and the report loader call. The preview is a panel with a real tool bar, navigation
' bar (outline tree, thumbnail list), splitter and status bar; settings that only set the look
' keep their values. C1Report.Load reads a report definition from its XML layout.
Imports System.ComponentModel
Imports System.Xml

Namespace C1.Win.C1Report

    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property DataSource As New DataSource

        ''' <summary>Reads the named report of an XML layout (&lt;Report&gt;&lt;Name&gt; …); its record source goes into DataSource.</summary>
        Public Sub Load(ByVal doc As XmlDocument, ByVal reportName As String)
            ' Only the record source of the matching report is kept; the fields, sections and
            ' layout that ComponentOne's C1Report.Load also reads from the definition are skipped
            ' here.
            For Each rpt As XmlNode In doc.GetElementsByTagName("Report")
                Dim ten As XmlNode = rpt.SelectSingleNode("Name")
                If ten IsNot Nothing AndAlso String.Equals(ten.InnerText.Trim, reportName, StringComparison.OrdinalIgnoreCase) Then
                    Dim rs As XmlNode = rpt.SelectSingleNode("DataSource/RecordSource")
                    DataSource.RecordSource = If(rs Is Nothing, "", rs.InnerText)
                    Exit Sub
                End If
            Next
            Throw New ArgumentException("Report not found: " & reportName)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DataSource
        Public Property RecordSource As String = ""
    End Class

End Namespace

Namespace C1.Win.C1PrintPreview

    Public Enum ToolBarButtonActionEnum
        None
        FileOpen
        FileSave
        Print
        PageSetup
        Reflow
        [Stop]
        Pan
        TextTool
        ZoomTool
        ZoomOutTool
        ZoomIn
        ZoomOut
        FirstPage
        PreviousPage
        NextPage
        LastPage
        PrevView
        NextView
        Find
        GroupShowHide
        Help
    End Enum

    Public Class PreviewToolBarButton
        Inherits ToolBarButton
        Public Property Action As ToolBarButtonActionEnum
    End Class

    Public Class C1PrintPreview
        Inherits UserControl
        Implements ISupportInitialize

        Public ReadOnly Property ToolBar As New ToolBar With {.Dock = DockStyle.Top, .Appearance = ToolBarAppearance.Flat}
        Public ReadOnly Property NavigationBar As New NavigationBar With {.Dock = DockStyle.Left}
        Public ReadOnly Property Splitter As New Splitter With {.Dock = DockStyle.Left}
        Public ReadOnly Property PreviewPane As New PreviewPane With {.Dock = DockStyle.Fill}
        Public ReadOnly Property StatusBar As New StatusBar With {.Dock = DockStyle.Bottom}
        Public Property C1DPageSettings As String
        ''' <summary>
        ''' Document is only held and no page is drawn, since PreviewPane stays an empty panel whose
        ''' zoom settings change nothing, whereas the ComponentOne preview renders the assigned
        ''' document's pages.
        ''' </summary>
        Public Property Document As Object

        Public Sub New()
            Controls.AddRange(New Control() {PreviewPane, Splitter, NavigationBar, ToolBar, StatusBar})
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class NavigationBar
        Inherits Panel
        Public ReadOnly Property OutlineView As New TreeView With {.Dock = DockStyle.Fill}
        Public ReadOnly Property ThumbnailsView As New ListView With {.Dock = DockStyle.Fill}
        Public Shadows Property Padding As Point

        Public Sub New()
            Controls.AddRange(New Control() {OutlineView, ThumbnailsView})
        End Sub
    End Class

    Public Class PreviewPane
        Inherits Panel
        Public Property StartPageIdx As Integer
        Public Property ZoomFactor As Single
        Public Property ZoomPercent As Integer
        Public Property ZoomSteps As Single()
    End Class

End Namespace

Namespace C1.C1PrintDocument

    Public Class C1DocEngine
        Public Property DisplayName As String
        Public Property Name As String
        Public rnd As Object
        Public src As Object
    End Class

    Namespace Util
        Public Class C1DPageSettings
        End Class
    End Namespace

    Namespace DocEngine.Render
        Public Class Root
        End Class
    End Namespace

    Namespace DocEngine.Src

        Public Class Names
            Public Enum HorzTextAlignment
                Near
                Center
                Far
                Justify
            End Enum
        End Class

        Public Class C1DColors
            Public Property Top As Color
            Public Property Bottom As Color
            Public Property Left As Color
            Public Property Right As Color
        End Class

        Public Class Widths
        End Class

        ''' <summary>A document element as the designer serialises it: its fields keep what is set.</summary>
        Public MustInherit Class Drawel
            Public bc, bo, f, hh, i, ib, iba, mi, n, oi, pa, s, sp, ud, ww, xx, yy As Object
        End Class

        Public Class DrawelRoot
            Inherits Drawel
            Public dct, pf, ph, ps, rf As Object
        End Class

        Public Class DrawelText
            Inherits Drawel
            Public bl, cb, cf, gn, gt, t, th As Object
        End Class

    End Namespace

End Namespace
