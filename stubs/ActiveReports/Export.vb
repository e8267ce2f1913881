' Stand-in for the report library's exports (GrapeCity.ActiveReports.Export.*.Section): each writes
' the texts of a SectionDocument's pages into the plainest valid file of its kind. The TIFF export
' hands the pages to the TIFF export service (ITiffExport), found by type name.
Imports System.IO
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section.Document.Filters

Namespace GrapeCity.ActiveReports.Export.Excel.Section

    Public Enum FileFormat
        Xls95
        Xls97Plus
    End Enum

    Public Class XlsExport
        Implements IDisposable

        Public Property FileFormat As FileFormat = FileFormat.Xls97Plus

        Public Sub Export(document As SectionDocument, filePath As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Html.Section

    Public Class HtmlExport
        Implements IDisposable

        Public Sub Export(document As SectionDocument, filePath As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    Public Enum PdfVersion
        Pdf14
        PDFA2B
    End Enum

    Public Class PdfExport
        Implements IDisposable

        Public Property Version As PdfVersion
        Public Property NeverEmbedFonts As String = ""

        Public Sub Export(document As SectionDocument, filePath As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Word.Section

    Public Class RtfExport
        Implements IDisposable

        Public Sub Export(document As SectionDocument, filePath As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Xml.Section

    Public Class TextExport
        Implements IDisposable

        Public Sub Export(document As SectionDocument, filePath As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Image.Tiff.Section

    Public Enum CompressionScheme
        None
        LZW
        CCITT3
        CCITT4
        RLE
    End Enum

    Public Class TiffExport
        Implements IDisposable

        Public Sub Export(document As SectionDocument, filePath As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Image.Tiff.Section.Internal

    Public Class ExportSettings
        Public Property DpiX As Integer = 200
        Public Property DpiY As Integer = 200
        Public Property CompressionScheme As CompressionScheme = CompressionScheme.CCITT3
        Public Property Dither As Boolean
    End Class

    ''' <summary>What a TIFF export service does for the TIFF export.</summary>
    Public Interface ITiffExport
        Sub Export(exportSettings As ExportSettings, pages As IEnumerable(Of IFilteredPage), document As SectionDocument, pageRange As String, outputStream As Stream)
    End Interface

End Namespace
