' Stand-in for the report library's exports (GrapeCity.ActiveReports.Export.*.Section): each writes
' the texts of a SectionDocument's pages into the plainest valid file of its kind. The TIFF export
' hands the pages to the TIFF export service (ITiffExport), found by type name.
Imports System.IO
Imports System.Net
Imports System.Text
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section.Document.Filters

Namespace GrapeCity.ActiveReports.Export

    ''' <summary>What the exports share: Export, and Dispose for the callers' Using.</summary>
    Public MustInherit Class SectionExport
        Implements IDisposable

        Public MustOverride Sub Export(document As SectionDocument, filePath As String)

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Excel.Section

    Public Enum FileFormat
        Xls97Plus
    End Enum

    ''' <summary>One worksheet row a text line, one cell a text, written by the SpreadBuilder workbook.</summary>
    Public Class XlsExport
        Inherits Global.GrapeCity.ActiveReports.Export.SectionExport

        ''' <summary>
        ''' FileFormat is never read in this stub, so every export goes out in the one form the
        ''' workbook's Save writes; in the library's XlsExport this property chooses the file format
        ''' of the output.
        ''' </summary>
        Public Property FileFormat As FileFormat = FileFormat.Xls97Plus

        Public Overrides Sub Export(document As SectionDocument, filePath As String)
            Dim book As New SpreadBuilder.Workbook
            book.Sheets.AddNew()
            Dim row = 0
            For Each line In document.Pages.SelectMany(Function(p) p.Lines())
                For col = 0 To line.Length - 1
                    book.Sheets(0).Cell(row, col).SetValue(line(col))
                Next
                row += 1
            Next
            book.Save(filePath)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Html.Section

    ''' <summary>A page a block, a text line a paragraph.</summary>
    Public Class HtmlExport
        Inherits Global.GrapeCity.ActiveReports.Export.SectionExport

        Public Overrides Sub Export(document As SectionDocument, filePath As String)
            Dim html As New StringBuilder("<!DOCTYPE html>" & vbLf & "<html><head><meta charset=""utf-8""><title>Report</title></head><body>" & vbLf)
            For Each page In document.Pages
                html.Append("<div class=""page"">" & vbLf)
                For Each line In page.Lines()
                    html.Append("<p>" & String.Join(" ", line.Select(Function(t) WebUtility.HtmlEncode(t))) & "</p>" & vbLf)
                Next
                html.Append("</div><hr>" & vbLf)
            Next
            File.WriteAllText(filePath, html.Append("</body></html>" & vbLf).ToString(), New UTF8Encoding(False))
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    Public Enum PdfVersion
        Pdf14
        PDFA2B
    End Enum

    ''' <summary>
    ''' A PDF with one page a page, each text at its place in Helvetica. Characters beyond ASCII get
    ''' codes 128-255 through the font encoding's Differences, under their standard glyph names (those
    ''' that a viewer's substitute for the font draws) where GlyphNames has them, else as uniXXXX. No
    ''' font is embedded, so the file has the version's header but is not PDF/A conformant.
    ''' </summary>
    Public Class PdfExport
        Inherits Global.GrapeCity.ActiveReports.Export.SectionExport

        Public Property Version As PdfVersion
        ''' <summary>
        ''' NeverEmbedFonts is never read in this stub; in the library's PdfExport it names fonts to
        ''' leave out of the embedded set.
        ''' </summary>
        Public Property NeverEmbedFonts As String = ""

        ''' <summary>The characters beyond ASCII of the program's report texts, the rest of the Latvian alphabet, its quotes and dashes.</summary>
        Private Shared ReadOnly GlyphNames As New Dictionary(Of Char, String) From {
            {"ā"c, "amacron"}, {"ī"c, "imacron"}, {"ē"c, "emacron"}, {"ņ"c, "ncommaaccent"}, {"ļ"c, "lcommaaccent"}, {"š"c, "scaron"}, {"ķ"c, "kcommaaccent"},
            {"ū"c, "umacron"}, {"ģ"c, "gcommaaccent"}, {"č"c, "ccaron"}, {"ž"c, "zcaron"}, {"Ē"c, "Emacron"}, {"Ā"c, "Amacron"}, {"Ī"c, "Imacron"},
            {"Ņ"c, "Ncommaaccent"}, {"Š"c, "Scaron"}, {"Ķ"c, "Kcommaaccent"}, {"€"c, "Euro"}, {"√"c, "radical"}, {"²"c, "twosuperior"}, {"¹"c, "onesuperior"},
            {"Ž"c, "Zcaron"}, {"Č"c, "Ccaron"}, {"Ū"c, "Umacron"}, {"Ļ"c, "Lcommaaccent"}, {"Ģ"c, "Gcommaaccent"}, {"„"c, "quotedblbase"}, {ChrW(&H201D), "quotedblright"},
            {ChrW(&H201C), "quotedblleft"}, {"–"c, "endash"}, {"—"c, "emdash"}}

        Public Overrides Sub Export(document As SectionDocument, filePath As String)
            Dim codes As New Dictionary(Of Char, Integer)
            Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", Nothing, Nothing}
            Dim kids As New List(Of String)
            For Each page In document.Pages
                Dim content As New StringBuilder
                For Each item In page.Items.Where(Function(i) Not String.IsNullOrEmpty(i.Text))
                    Dim size = item.FontSize()
                    content.AppendFormat(Globalization.CultureInfo.InvariantCulture, "BT /F1 {0:0.##} Tf {1:0.##} {2:0.##} Td (", size, item.Bounds.Left * 72, (page.Size.Height - item.Bounds.Top) * 72 - size)
                    For Each ch In item.Text
                        If ch = "("c OrElse ch = ")"c OrElse ch = "\"c Then
                            content.Append("\" & ch)
                        ElseIf AscW(ch) >= 32 AndAlso AscW(ch) < 127 Then
                            content.Append(ch)
                        Else
                            ' Only the first 128 distinct characters beyond ASCII get a code, and
                            ' any later one prints as "?"; the library's PdfExport embeds its
                            ' fonts and has no such limit.
                            If Not codes.ContainsKey(ch) AndAlso codes.Count < 128 Then codes(ch) = 128 + codes.Count
                            content.Append(If(codes.ContainsKey(ch), ChrW(codes(ch)), "?"c))
                        End If
                    Next
                    content.Append(") Tj ET" & vbLf)
                Next
                objects.Add(String.Format(Globalization.CultureInfo.InvariantCulture, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] /Resources << /Font << /F1 3 0 R >> >> /Contents {2} 0 R >>", page.Size.Width * 72, page.Size.Height * 72, objects.Count + 2))
                kids.Add(objects.Count & " 0 R")
                objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & "endstream")
            Next
            objects(1) = "<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & kids.Count & " >>"
            objects(2) = "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding << /Type /Encoding /BaseEncoding /WinAnsiEncoding /Differences [128 " &
                String.Join(" ", codes.OrderBy(Function(kv) kv.Value).Select(Function(kv) "/" & If(GlyphNames.ContainsKey(kv.Key), GlyphNames(kv.Key), "uni" & AscW(kv.Key).ToString("X4")))) & "] >> >>"
            Dim latin1 = Encoding.GetEncoding(28591)
            Using stream = File.Create(filePath)
                Dim write = Sub(text As String)
                                Dim bytes = latin1.GetBytes(text)
                                stream.Write(bytes, 0, bytes.Length)
                            End Sub
                write(If(Version = PdfVersion.PDFA2B, "%PDF-1.7", "%PDF-1.4") & vbLf & "%" & ChrW(226) & ChrW(227) & ChrW(207) & ChrW(211) & vbLf)
                Dim offsets As New List(Of Long)
                For i = 0 To objects.Count - 1
                    offsets.Add(stream.Position)
                    write(i + 1 & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref = stream.Position
                write("xref" & vbLf & "0 " & objects.Count + 1 & vbLf & "0000000000 65535 f " & vbLf & String.Concat(offsets.Select(Function(o) o.ToString("0000000000") & " 00000 n " & vbLf)))
                write("trailer" & vbLf & "<< /Size " & objects.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Word.Section

    ''' <summary>An RTF document: a text line a paragraph, a page break between pages.</summary>
    Public Class RtfExport
        Inherits Global.GrapeCity.ActiveReports.Export.SectionExport

        Public Overrides Sub Export(document As SectionDocument, filePath As String)
            Dim rtf As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\f0\fs20" & vbLf)
            For Each page In document.Pages
                If page IsNot document.Pages(0) Then rtf.Append("\page" & vbLf)
                For Each line In page.Lines()
                    For Each ch In String.Join(" ", line)
                        If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                            rtf.Append("\" & ch)
                        ElseIf AscW(ch) < 128 Then
                            rtf.Append(ch)
                        Else
                            rtf.Append("\u" & CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?")
                        End If
                    Next
                    rtf.Append("\par" & vbLf)
                Next
            Next
            File.WriteAllText(filePath, rtf.Append("}" & vbLf).ToString(), Encoding.ASCII)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Xml.Section

    ''' <summary>UTF-8 text: a line a text line, a form feed between pages.</summary>
    Public Class TextExport
        Inherits Global.GrapeCity.ActiveReports.Export.SectionExport

        Public Overrides Sub Export(document As SectionDocument, filePath As String)
            File.WriteAllText(filePath, String.Join(vbFormFeed, document.Pages.Select(
                Function(p) String.Concat(p.Lines().Select(Function(l) String.Join(" ", l) & vbCrLf)))), Encoding.UTF8)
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

    ''' <summary>Hands the pages to the TIFF export service, loaded by type name from the program's folder.</summary>
    Public Class TiffExport
        Inherits Global.GrapeCity.ActiveReports.Export.SectionExport

        Private Const ServiceType = "GrapeCity.ActiveReports.Export.Image.Win.TiffExportService, GrapeCity.ActiveReports.Export.Image.Win"
        Private ReadOnly _settings As New Internal.ExportSettings

        Public Overrides Sub Export(document As SectionDocument, filePath As String)
            Dim service = DirectCast(Activator.CreateInstance(Type.GetType(ServiceType, True)), Internal.ITiffExport)
            Using stream As New FileStream(filePath, FileMode.Create, FileAccess.ReadWrite)
                service.Export(_settings, document.Pages.Cast(Of IFilteredPage)(), document, "", stream)
            End Using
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
