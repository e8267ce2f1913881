' Stand-in for the report library's viewer control (GrapeCity.ActiveReports.Viewer.Win.Viewer): a
' toolbar of stock items over a pane that draws the document's pages one under another.
Imports System.Drawing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.ActiveReports.Viewer.Win

    Public Class SidebarPanel
        Public Property ContextMenu As ContextMenu
        Public Property Width As Integer
        Public Property Zoom As Double
        Public Property Expanded As Boolean
    End Class

    ''' <summary>The viewer's side panels; this stand-in keeps their settings and shows none.</summary>
    Public Class Sidebar
        Public ReadOnly Property ParametersPanel As New SidebarPanel
        Public ReadOnly Property SearchPanel As New SidebarPanel
        Public ReadOnly Property ThumbnailsPanel As New SidebarPanel
        Public ReadOnly Property TocPanel As New SidebarPanel
        Public Property Width As Integer
    End Class

    Public Class Toolbar
        Public ReadOnly Property ToolStrip As New ToolStrip
    End Class

    Public Class Viewer
        Inherits UserControl

        Private _document As SectionDocument

        Public ReadOnly Property Toolbar As New Toolbar
        Public ReadOnly Property Sidebar As New Sidebar
        Public Property CurrentPage As Integer
        Public Property PreviewPages As Integer
        Public Property AnnotationDropDownVisible As Boolean

        ''' <summary>Zoom factor; -1 and -3 fit the page width, -2 the whole page.</summary>
        Public Property Zoom As Single = 1

        ''' <summary>The page pane; here the viewer itself.</summary>
        Public ReadOnly Property ReportViewer As Viewer
            Get
                Return Me
            End Get
        End Property

        Public Property Document As SectionDocument
            Get
                Return _document
            End Get
            Set(value As SectionDocument)
                _document = value
                Invalidate()
            End Set
        End Property
    End Class

End Namespace
