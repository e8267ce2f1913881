Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Export.Image.Tiff.Section

''' <summary>
''' A report of the program (arsplash, the company list of frmSplash) runs on rows that the
''' test puts into frmSplash's grid; frmSplash's print button shows it in PrePrintForm, whose export
''' buttons write the files.
''' </summary>
Public Class ReportPreviewTests

    Private Shared Function FillSplash(rows As Integer) As frmSplash
        Dim splash = Global.Welvadex.My.MyProject.Forms.frmSplash
        splash.DataGridView1.Rows.Clear()
        For i = 1 To rows
            splash.DataGridView1.Rows.Add("Uzņēmums " & i, "/dati/" & i & ".vdb6")
        Next
        Return splash
    End Function

    Private Shared Function Texts(page As Page) As List(Of String)
        Return page.Items.Select(Function(i) i.Text).ToList()
    End Function

    Private Shared Function TextOf(page As Page, control As String) As String
        Return page.Items.Single(Function(i) i.Control.Name = control).Text
    End Function

    <Fact>
    Public Sub ArsplashPrintsTheCompanyListOnNumberedPages()
        FillSplash(70)
        Dim report As New arsplash
        report.Run()

        ' 67 rows of 0.156 in fit between the header and the footer of an A4 page (arSetPortrets).
        Dim pages = report.Document.Pages
        Assert.Equal(2, pages.Count)
        Assert.Equal(New SizeF(8.27F, 11.69F), pages(0).Size)
        Assert.Contains("Uzņēmuma nosaukums", Texts(pages(0)))
        Assert.Contains("Uzņēmuma nosaukums", Texts(pages(1)))
        Assert.Contains("Uzņēmums 1", Texts(pages(0)))
        Assert.Contains("/dati/67.vdb6", Texts(pages(0)))
        Assert.Contains("Uzņēmums 68", Texts(pages(1)))
        Assert.DoesNotContain("Uzņēmums 68", Texts(pages(0)))
        Assert.Contains(WelvadexVersija(), Texts(pages(1)))
        ' Field3 runs the page number, Field4 shows the page count.
        Assert.Equal("1", TextOf(pages(0), "Field3"))
        Assert.Equal("2", TextOf(pages(1), "Field3"))
        Assert.Equal("2", TextOf(pages(0), "Field4"))
    End Sub

    <DllImport("gdiplus")>
    Private Shared Function GdipGetPostScriptGraphicsContext(file As String, width As Integer, height As Integer, dpiX As Double, dpiY As Double, ByRef graphics As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Mono's PrintDocument draws on the Graphics of a libgdiplus PostScript context (made
    ''' here as it makes it), where PrintExtension.Print lost every text drawn into a rectangle in pixels.
    ''' </summary>
    <Fact>
    Public Sub PageDrawsItsTextsOnMonosPrinterGraphics()
        FillSplash(1)
        Dim report As New arsplash
        report.Run()
        Dim page = report.Document.Pages(0), target = Path.GetTempFileName(), handle As IntPtr
        Assert.Equal(0, GdipGetPostScriptGraphicsContext(target, 595, 842, 300, 300, handle))
        Using g = Graphics.FromHdc(handle)
            GrapeCity.ActiveReports.PrintExtension.PrintPage(page, g)
        End Using
        ' cairo writes each text as a TJ array of its pieces in parentheses.
        Dim ps = File.ReadAllText(target)
        File.Delete(target)
        Dim shown = Regex.Matches(ps, "\[(.*)\]TJ").Cast(Of Match)().Select(Function(m) String.Concat(Regex.Matches(m.Groups(1).Value, "\(([^)]*)\)").Cast(Of Match)().Select(Function(p) p.Groups(1).Value))).ToList()
        Assert.Contains("/dati/1.vdb6", shown)
    End Sub

    ''' <summary>Runs action while a timer hands each modal form that opens to answer.</summary>
    Private Shared Sub AnswerDialogs(action As Action, answer As Action(Of Form))
        Dim seen As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not seen.Contains(x)).ToList()
                                           seen.Add(f)
                                           answer(f)
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
    End Sub

    ''' <summary>The Adobe glyph names of the report texts' characters beyond ASCII, the Latvian alphabet's, its quotes and dashes.</summary>
    Private Shared ReadOnly GlyphChars As New Dictionary(Of String, Char) From {
        {"amacron", "ā"c}, {"imacron", "ī"c}, {"emacron", "ē"c}, {"ncommaaccent", "ņ"c}, {"lcommaaccent", "ļ"c}, {"scaron", "š"c}, {"kcommaaccent", "ķ"c},
        {"umacron", "ū"c}, {"gcommaaccent", "ģ"c}, {"ccaron", "č"c}, {"zcaron", "ž"c}, {"Emacron", "Ē"c}, {"Amacron", "Ā"c}, {"Imacron", "Ī"c},
        {"Ncommaaccent", "Ņ"c}, {"Scaron", "Š"c}, {"Kcommaaccent", "Ķ"c}, {"Euro", "€"c}, {"radical", "√"c}, {"twosuperior", "²"c}, {"onesuperior", "¹"c},
        {"Zcaron", "Ž"c}, {"Ccaron", "Č"c}, {"Umacron", "Ū"c}, {"Lcommaaccent", "Ļ"c}, {"Gcommaaccent", "Ģ"c}, {"quotedblbase", "„"c}, {"quotedblright", ChrW(&H201D)},
        {"quotedblleft", ChrW(&H201C)}, {"endash", "–"c}, {"emdash", "—"c}}

    ''' <summary>
    ''' The texts that a PDF's content streams show, decoded through the font's Differences. A
    ''' viewer's substitute Helvetica draws only glyphs with standard names, so a uniXXXX name fails here.
    ''' </summary>
    Private Shared Function PdfTexts(path As String) As List(Of String)
        Dim pdf = Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(path))
        Dim names = Regex.Match(pdf, "/Differences \[128 ([^\]]*)\]").Groups(1).Value.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Return Regex.Matches(pdf, "\(((?:\\.|[^\\)])*)\) Tj").Cast(Of Match)().Select(
            Function(m) String.Concat(Regex.Unescape(m.Groups(1).Value.Replace("\(", "(").Replace("\)", ")")).Select(
                Function(c) If(AscW(c) >= 128, GlyphChars(names(AscW(c) - 128).Substring(1)), c)))).ToList()
    End Function

    <Fact>
    Public Sub PreviewExportsTheListAsTextPdfAndTiff()
        Dim splash = FillSplash(3)
        splash.DataGridView1.Rows.Add("ķēniņš, ūdru, čiekuri, žīguri, ļaudis, ģimene", "ĒĀĪŅŠĶ € √ ² ¹")
        ' VB reads “ and ” as its own quote mark, so they come in by code.
        Dim latvianName = "SIA „Žubīte" & ChrW(&H201D) & " – Čakste Ūdre Ļoti Ģirts — " & ChrW(&H201C)
        splash.DataGridView1.Rows.Add(latvianName, "")
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        Dim files As New Queue(Of String)({"list.TXT", "list.PDF", "list.tif"}.Select(Function(n) Path.Combine(folder, n)))
        Dim buttons As String() = Nothing, tiffError As Exception = Nothing
        Dim pageCount = 0, errors As New List(Of Form)

        splash.Show()
        AnswerDialogs(Sub() splash.Command5.PerformClick(),
            Sub(f)
                Dim preview = TryCast(f, PrePrintForm)
                If preview IsNot Nothing Then
                    buttons = preview.Viewer1.Toolbar.ToolStrip.Items.Cast(Of ToolStripItem)().Take(8).Select(Function(i) i.Text).ToArray()
                    pageCount = preview.Viewer1.Document.Pages.Count
                    ' The buttons are clicked from the message loop, so that the timer answers their dialogs.
                    preview.BeginInvoke(Sub()
                                            For Each name In {"TXT", "PDF", "TIF"}
                                                preview.Viewer1.Toolbar.ToolStrip.Items.OfType(Of ToolStripButton)().First(Function(b) b.Text = name).PerformClick()
                                            Next
                                            tiffError = Record.Exception(Sub() Call New TiffExport().Export(preview.Viewer1.Document, Path.Combine(folder, "direct.tif")))
                                            preview.Close()
                                        End Sub)
                ElseIf f.Text = "Save As" Then
                    f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = files.Dequeue()
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                Else
                    errors.Add(f)
                    f.Close()
                End If
            End Sub)
        splash.Hide()

        ' Load hid the design item and put the six export buttons after the first stock item.
        Assert.Equal({"Design", "TIF", "TXT", "RTF", "PDF", "HTM", "XLS", ""}, buttons)
        Assert.Equal(1, pageCount)
        Dim text = File.ReadAllText(Path.Combine(folder, "list.TXT"))
        Assert.Contains("Uzņēmuma nosaukums Datubāzes atrašanās vieta", text)
        Assert.Contains("Uzņēmums 3 /dati/3.vdb6", text)

        Dim pdf = Path.Combine(folder, "list.PDF")
        Assert.StartsWith("%PDF-1.7", File.ReadAllText(pdf, Encoding.GetEncoding(28591)))
        Assert.Contains("Uzņēmums 2", PdfTexts(pdf))
        Assert.Contains("Datubāzes atrašanās vieta", PdfTexts(pdf))
        Assert.Contains("ķēniņš, ūdru, čiekuri, žīguri, ļaudis, ģimene", PdfTexts(pdf))
        Assert.Contains("ĒĀĪŅŠĶ € √ ² ¹", PdfTexts(pdf))
        Assert.Contains(latvianName, PdfTexts(pdf))

        ' The TIF button hands the pages to 002's TiffExportService. Mono's libgdiplus can't set
        ' property items on an in-memory bitmap, so there the export fails in TiffTagWriter, the
        ' button reports the error and the file stays empty.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Assert.IsType(Of NotSupportedException)(tiffError)
            Assert.Contains("TiffTagWriter.WriteAdditionalTags", tiffError.StackTrace)
            Assert.NotEmpty(errors)
            Assert.Equal(0, New FileInfo(Path.Combine(folder, "list.tif")).Length)
        Else
            Assert.Null(tiffError)
            Assert.True(New FileInfo(Path.Combine(folder, "list.tif")).Length > 0)
        End If
    End Sub
End Class
