' Stand-in for the report library's document model (GrapeCity.ActiveReports.Document): the
' SectionDocument that SectionReport.Run() fills, its pages and what they hold, with the small
' types that the report designers name (fonts, orientation, paper kinds, style sheet rules).
Imports System.Drawing
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports.Document

    Public Class Printer
        Public Property PrinterName As String = ""
    End Class

    ''' <summary>The pages that a report run made.</summary>
    Public Class SectionDocument
        Implements IDisposable

        Public ReadOnly Property Pages As New PagesCollection
        Public ReadOnly Property Printer As New Printer

        Public Sub Dispose() Implements IDisposable.Dispose
            Pages.Clear()
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document.Section

    Public Enum PageOrientation
        Portrait
        Landscape
    End Enum

    Public Enum TextAlignment
        Left
        Center
    End Enum

    Public Enum DrawOptions
        All
    End Enum

    Public Class PagesCollection
        Inherits Collections.ObjectModel.Collection(Of Page)

        Public Function GetPageByIdentifier(identifier As Integer) As Page
            Return Me.First(Function(p) p.PageIdentifier = identifier)
        End Function
    End Class

    ''' <summary>One page: its size in inches and the controls printed on it.</summary>
    Public Class Page
        Implements Global.GrapeCity.ActiveReports.Document.Section.Document.Filters.IFilteredPage

        Public ReadOnly Property PageIdentifier As Integer Implements Document.Filters.IFilteredPage.PageIdentifier
        Public ReadOnly Property Orientation As PageOrientation Implements Document.Filters.IFilteredPage.Orientation
        Public ReadOnly Property Size As SizeF Implements Document.Filters.IFilteredPage.Size
        Friend ReadOnly Items As New List(Of PageItem)
        Friend Watermark As Image

        Friend Sub New(identifier As Integer, size As SizeF, orientation As PageOrientation)
            PageIdentifier = identifier : Me.Size = size : Me.Orientation = orientation
        End Sub

        ''' <summary>The page's texts as lines, top to bottom; a line's texts are left to right.</summary>
        Friend Function Lines() As List(Of String())
            Return Items.Where(Function(i) Not String.IsNullOrEmpty(i.Text)).GroupBy(Function(i) Math.Round(i.Bounds.Top, 2)).OrderBy(Function(g) g.Key).
                Select(Function(g) g.OrderBy(Function(i) i.Bounds.Left).Select(Function(i) i.Text).ToArray()).ToList()
        End Function

        ''' <summary>
        ''' Draws the page into bounds, given in inches, scaled once more by scaleX and scaleY. It
        ''' draws in unit, pixels or points, with no transform and fonts in that unit: libgdiplus places
        ''' text wrongly in inch units and lays a text's rectangle out in the device's own units, pixels
        ''' on a screen or bitmap, points on Mono's printer Graphics (where a text in pixels is lost).
        ''' </summary>
        Public Sub Draw(g As Graphics, bounds As RectangleF, Optional hint As System.Drawing.Text.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias, Optional scaleX As Single = 1, Optional scaleY As Single = 1, Optional options As DrawOptions = DrawOptions.All, Optional unit As GraphicsUnit = GraphicsUnit.Pixel)
            Dim state = g.Save()
            g.PageUnit = unit
            g.TextRenderingHint = hint
            Dim dpiX = If(unit = GraphicsUnit.Point, 72, g.DpiX), dpiY = If(unit = GraphicsUnit.Point, 72, g.DpiY)
            Dim kx = bounds.Width / Size.Width * scaleX * dpiX, ky = bounds.Height / Size.Height * scaleY * dpiY
            Dim ox = bounds.X * dpiX, oy = bounds.Y * dpiY
            Dim map = Function(r As RectangleF) New RectangleF(ox + r.X * kx, oy + r.Y * ky, r.Width * kx, r.Height * ky)
            If Watermark IsNot Nothing Then
                Dim w = Watermark.Width / Watermark.HorizontalResolution, h = Watermark.Height / Watermark.VerticalResolution
                g.DrawImage(Watermark, map(New RectangleF((Size.Width - w) / 2, (Size.Height - h) / 2, w, h)))
            End If
            For Each item In Items
                item.Draw(g, map(item.Bounds), ky)
            Next
            g.Restore(state)
        End Sub
    End Class

    ''' <summary>A printed control: its text and its place on the page in inches (for a line, the
    ''' start and the offset to the end).</summary>
    Friend Class PageItem
        Friend ReadOnly Control As ARControl
        Friend Text As String
        Friend ReadOnly Bounds As RectangleF

        Friend Sub New(control As ARControl, text As String, bounds As RectangleF)
            Me.Control = control : Me.Text = text : Me.Bounds = bounds
        End Sub

        ''' <summary>The value of one property of the control's CSS-like style, or "".</summary>
        Private Function StyleOf(name As String) As String
            Dim m = System.Text.RegularExpressions.Regex.Match(If(TryCast(Control, TextControl)?.Style, ""), "(^|;)\s*" & name & "\s*:\s*([^;]*)")
            Return m.Groups(2).Value.Trim().Trim("'"c)
        End Function

        ''' <summary>The text's size in points: the Font's, else the style's, else 10.</summary>
        Friend Function FontSize() As Single
            Dim size As Single
            If Not Single.TryParse(StyleOf("font-size").Replace("pt", ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, size) Then size = 10
            Return Math.Max(If(TryCast(Control, TextControl)?.Font?.Size, size), 1)
        End Function

        ''' <summary>Draws the item at r, in the page unit of g; perInch is the units of an inch.</summary>
        Friend Sub Draw(g As Graphics, r As RectangleF, perInch As Single)
            Dim line = TryCast(Control, SectionReportModel.Line)
            If line IsNot Nothing Then
                Using pen As New Pen(line.LineColor, line.LineWeight / 72 * perInch)
                    g.DrawLine(pen, r.Location, New PointF(r.Right, r.Bottom))
                End Using
                Return
            End If
            Dim shape = TryCast(Control, Shape)
            If shape IsNot Nothing Then
                Using brush As New SolidBrush(shape.BackColor), pen As New Pen(shape.LineColor, perInch / 72)
                    g.FillRectangle(brush, r) : g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                End Using
                Return
            End If
            Dim c = TryCast(Control, TextControl)
            If c Is Nothing Then Return
            Dim back = StyleOf("background-color"), rgb = System.Text.RegularExpressions.Regex.Match(back, "^rgb\((\d+),(\d+),(\d+)\)$")
            If back <> "" Then
                Using brush As New SolidBrush(If(rgb.Success, Color.FromArgb(CInt(rgb.Groups(1).Value), CInt(rgb.Groups(2).Value), CInt(rgb.Groups(3).Value)), ColorTranslator.FromHtml(back)))
                    g.FillRectangle(brush, r)
                End Using
            End If
            With c.Border
                DrawSide(g, .TopStyle, .TopColor, perInch, r.Left, r.Top, r.Right, r.Top)
                DrawSide(g, .BottomStyle, .BottomColor, perInch, r.Left, r.Bottom, r.Right, r.Bottom)
                DrawSide(g, .LeftStyle, .LeftColor, perInch, r.Left, r.Top, r.Left, r.Bottom)
                DrawSide(g, .RightStyle, .RightColor, perInch, r.Right, r.Top, r.Right, r.Bottom)
            End With
            If String.IsNullOrEmpty(Text) Then Return
            Dim family = "Arial", bold = StyleOf("font-weight") = "bold"
            If StyleOf("font-family") <> "" Then family = StyleOf("font-family")
            If c.Font IsNot Nothing Then family = c.Font.Name : bold = c.Font.Style = Global.GrapeCity.ActiveReports.Document.Drawing.FontStyle.Bold
            Dim align = If(c.Alignment <> TextAlignment.Left, c.Alignment.ToString().ToLowerInvariant(), StyleOf("text-align"))
            Using font As New Font(family, FontSize() / 72 * perInch, If(bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.World),
                  brush As New SolidBrush(c.ForeColor),
                  format As New StringFormat With {.Alignment = If(align = "center", StringAlignment.Center, If(align = "right", StringAlignment.Far, StringAlignment.Near))}
                g.DrawString(Text, font, brush, r, format)
            End Using
        End Sub

        Private Shared Sub DrawSide(g As Graphics, style As BorderLineStyle, color As Color, perInch As Single, x1 As Single, y1 As Single, x2 As Single, y2 As Single)
            If style = BorderLineStyle.None Then Return
            Using pen As New Pen(color, perInch / 72) With {.DashStyle = If(style = BorderLineStyle.Dot, Drawing2D.DashStyle.Dot, Drawing2D.DashStyle.Solid)}
                g.DrawLine(pen, x1, y1, x2, y2)
            End Using
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document.Section.Document.Filters

    ''' <summary>A page as an export sees it.</summary>
    Public Interface IFilteredPage
        ReadOnly Property PageIdentifier As Integer
        ReadOnly Property Orientation As PageOrientation
        ReadOnly Property Size As SizeF
    End Interface

End Namespace

Namespace GrapeCity.ActiveReports.Document.Drawing

    Public Enum FontStyle
        Regular = 0
        Bold = 1
    End Enum

    Public Enum GraphicsUnit
        Point = 3
    End Enum

    Public Class Font
        Public ReadOnly Property Name As String
        Public ReadOnly Property Size As Single
        Public ReadOnly Property Style As FontStyle

        Public Sub New(name As String, size As Single, style As FontStyle, unit As GraphicsUnit, charSet As Byte)
            Me.Name = name : Me.Size = size : Me.Style = style
        End Sub

        Public Sub New(prototype As Font, style As FontStyle)
            Me.New(If(prototype?.Name, "Arial"), If(prototype?.Size, 10), style, GraphicsUnit.Point, 0)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Printing

    Public Enum PaperKind
        A4 = 9
        DLEnvelope = 27
    End Enum

End Namespace

Namespace GrapeCity.ActiveReports.Controls

    ''' <summary>A shape's rounded corners; this stand-in draws them square.</summary>
    Public Class CornersRadius
        Public Sub New(radius As Single?)
        End Sub
    End Class

End Namespace

Namespace DDCssLib

    ''' <summary>A named style of the report's style sheet, optionally based on another; this stand-in
    ''' reads the controls' own Style only.</summary>
    Public Class StyleSheetRule
        Public Sub New(text As String, name As String, Optional basedOn As String = "")
        End Sub
    End Class

End Namespace
