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
        Private _zoom As Single = 1
        Private ReadOnly _pane As New PagePane With {.Viewer = Me}

        Public ReadOnly Property Toolbar As New Toolbar
        Public ReadOnly Property Sidebar As New Sidebar
        Public Property PreviewPages As Integer
        Public Property AnnotationDropDownVisible As Boolean
        ''' <summary>
        ''' Here CurrentPage only stores the number. The pane draws every page and does not scroll
        ''' to the one that is set, unlike the library's viewer, which moves to that page.
        ''' </summary>
        Public Property CurrentPage As Integer

        ''' <summary>
        ''' The stock toolbar: 0 design (no use here), 2 print; items 3 to 37 hold the places of stock
        ''' items this stand-in lacks and stay hidden.
        ''' </summary>
        Public Sub New()
            Dim items = Toolbar.ToolStrip.Items
            items.Add(New ToolStripButton("Design") With {.Enabled = False})
            items.Add(New ToolStripSeparator)
            items.Add("Print", Nothing, Sub() PrintExtension.Print(Document, True, True, False))
            While items.Count < 38
                items.Add(New ToolStripSeparator With {.Visible = False})
            End While
            _pane.Dock = DockStyle.Fill
            Toolbar.ToolStrip.Dock = DockStyle.Top
            Controls.Add(_pane)
            Controls.Add(Toolbar.ToolStrip)
        End Sub

        ''' <summary>Zoom factor; -1 and -3 fit the page width, -2 the whole page.</summary>
        Public Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(value As Single)
                _zoom = value
                _pane.Relayout()
            End Set
        End Property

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
                _pane.Relayout()
            End Set
        End Property

        Friend Function ActualZoom() As Single
            Dim page = _document?.Pages.FirstOrDefault()
            If _zoom > 0 OrElse page Is Nothing Then Return Math.Max(_zoom, 0.1F)
            Dim fitWidth = (_pane.ClientSize.Width - 20 - SystemInformation.VerticalScrollBarWidth) / (page.Size.Width * _pane.ScreenDpi)
            If _zoom = -2 Then Return Math.Max(Math.Min(fitWidth, (_pane.ClientSize.Height - 20) / (page.Size.Height * _pane.ScreenDpi)), 0.1F)
            Return Math.Max(fitWidth, 0.1F)
        End Function

        ''' <summary>Draws the pages one under another on a grey ground.</summary>
        Private Class PagePane
            Inherits Panel

            Friend Viewer As Viewer

            Public Sub New()
                DoubleBuffered = True : AutoScroll = True : ResizeRedraw = True : BackColor = Color.Gray
            End Sub

            Friend ReadOnly Property ScreenDpi As Single
                Get
                    Using g = CreateGraphics()
                        Return g.DpiX
                    End Using
                End Get
            End Property

            ''' <summary>Each page's place in pixels, before scrolling.</summary>
            Private Function PageRects() As List(Of RectangleF)
                Dim rects As New List(Of RectangleF)
                If Viewer?.Document Is Nothing Then Return rects
                Dim z = Viewer.ActualZoom() * ScreenDpi, y = 10.0F
                For Each p In Viewer.Document.Pages
                    rects.Add(New RectangleF(10, y, p.Size.Width * z, p.Size.Height * z))
                    y += p.Size.Height * z + 10
                Next
                Return rects
            End Function

            Friend Sub Relayout()
                Dim rects = PageRects()
                AutoScrollMinSize = If(rects.Count = 0, Size.Empty, New Size(CInt(rects.Max(Function(r) r.Right)) + 10, CInt(rects.Last().Bottom) + 10))
                Invalidate()
            End Sub

            Protected Overrides Sub OnResize(e As EventArgs)
                MyBase.OnResize(e)
                If Viewer IsNot Nothing AndAlso Viewer.Zoom <= 0 Then Relayout()
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                Dim rects = PageRects(), dpi = e.Graphics.DpiX
                For i = 0 To rects.Count - 1
                    Dim r = rects(i)
                    r.Offset(AutoScrollPosition.X, AutoScrollPosition.Y)
                    If Not r.IntersectsWith(e.ClipRectangle) Then Continue For
                    e.Graphics.FillRectangle(Brushes.White, r)
                    Viewer.Document.Pages(i).Draw(e.Graphics, New RectangleF(r.X / dpi, r.Y / dpi, r.Width / dpi, r.Height / dpi))
                Next
            End Sub
        End Class
    End Class

End Namespace
