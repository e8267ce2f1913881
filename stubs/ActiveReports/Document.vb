' Stand-in for the report library's document model (GrapeCity.ActiveReports.Document): the
' SectionDocument that SectionReport.Run() fills, its pages and what they hold, with the small
' types that the report designers name (fonts, orientation, paper kinds, style sheet rules).
Imports System.Drawing
Imports GrapeCity.ActiveReports.Document.Section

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
        [Default]
        Portrait
        Landscape
    End Enum

    Public Enum TextAlignment
        Left
        Right
        Center
        Justify
    End Enum

    <Flags>
    Public Enum DrawOptions
        None = 0
        All = -1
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

        Friend Sub New(identifier As Integer, size As SizeF, orientation As PageOrientation)
            PageIdentifier = identifier : Me.Size = size : Me.Orientation = orientation
        End Sub

        Public Sub Draw(g As Graphics, bounds As RectangleF)
            Draw(g, bounds, Text.TextRenderingHint.AntiAlias, 1, 1, DrawOptions.All)
        End Sub

        Public Sub Draw(g As Graphics, bounds As RectangleF, hint As Text.TextRenderingHint, scaleX As Single, scaleY As Single, options As DrawOptions)
            Throw New NotImplementedException()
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
        Italic = 2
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
        Custom = 0
        A4 = 9
        DLEnvelope = 27
    End Enum

End Namespace

Namespace GrapeCity.ActiveReports.Controls

    Public Class CornersRadius
        Public ReadOnly Property Radius As Single?

        Public Sub New(radius As Single?)
            Me.Radius = radius
        End Sub
    End Class

End Namespace

Namespace DDCssLib

    ''' <summary>A named style of the report's style sheet, optionally based on another.</summary>
    Public Class StyleSheetRule
        Public ReadOnly Property Text As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property BasedOn As String

        Public Sub New(text As String, name As String, Optional basedOn As String = "")
            Me.Text = text : Me.Name = name : Me.BasedOn = basedOn
        End Sub
    End Class

End Namespace
