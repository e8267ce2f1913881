' Stand-in for the report library's SectionReport (GrapeCity.ActiveReports.SectionReport): a report
' class that the designers fill with sections and controls. Run() raises the report's events, fetches
' its rows and lays the sections out on pages of its SectionDocument, one PageItem per printed control.
Imports System.ComponentModel
Imports System.Drawing
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports

    Public Enum BorderLineStyle
        None
        Solid
        Dot
    End Enum

    Public Class Field
        Public Property Name As String
        Public Property Value As Object
    End Class

    ''' <summary>The report's unbound fields, by name in any case (arpl3 adds "Plsum4" and sets "PLsum4"); TextBox.DataField reads them.</summary>
    Public Class FieldCollection
        Inherits Collections.ObjectModel.KeyedCollection(Of String, Field)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Public Overloads Sub Add(name As String)
            If Not Contains(name) Then Add(New Field With {.Name = name})
        End Sub

        Protected Overrides Function GetKeyForItem(item As Field) As String
            Return item.Name
        End Function
    End Class

    Public Class SectionCollection
        Inherits Collections.ObjectModel.Collection(Of SectionReportModel.Section)
    End Class

    Public Class Margins
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
        Public Property Left As Single = 1
        Public Property Right As Single = 1
    End Class

    ''' <summary>Paper and margins in inches; the paper sizes are given in portrait.</summary>
    Public Class PageSettings
        Private _paperKind As Printing.PaperKind

        Public ReadOnly Property Margins As New Margins
        Public Property Orientation As PageOrientation = PageOrientation.Portrait
        Public Property PaperWidth As Single = 8.5
        Public Property PaperHeight As Single = 11
        Public Property PaperName As String = ""
        Public Property DefaultPaperSize As Boolean = True

        ''' <summary>Setting a known kind sets the paper size to it.</summary>
        Public Property PaperKind As Printing.PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As Printing.PaperKind)
                _paperKind = value
                Select Case value
                    Case Printing.PaperKind.A4 : PaperWidth = 8.27 : PaperHeight = 11.69
                    Case Printing.PaperKind.DLEnvelope : PaperWidth = 4.33 : PaperHeight = 8.66
                End Select
            End Set
        End Property
    End Class

    Public Class SectionReport
        Inherits Component
        Implements ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs

            ''' <summary>True ends the data; a handler sets it False for each row it gives.</summary>
            Public Property EOF As Boolean = True
        End Class

        Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event ReportEnd As EventHandler

        Private _name As String

        Public ReadOnly Property Document As New Global.GrapeCity.ActiveReports.Document.SectionDocument
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property StyleSheet As New List(Of DDCssLib.StyleSheetRule)
        Public ReadOnly Property PageSettings As New PageSettings
        Public Property PrintWidth As Single = 6.5
        Public Property MaxPages As Long
        Public Property MasterReport As Boolean
        Public Property ScriptLanguage As String
        Public Property Watermark As Image
        Public Property WatermarkAlignment As PictureAlignment
        Public Property WatermarkSizeMode As SizeModes

        ''' <summary>The report's name; the class name unless set.</summary>
        Public Property Name As String
            Get
                Return If(_name, Me.GetType().Name)
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' The run's state: the page being filled, the top of the next section on it, the values that
        ' the summarised TextBoxes have gathered, and the items that show the page count.
        Private _page As Page
        Private _y As Single
        Private _full As Boolean
        Private ReadOnly _totals As New Dictionary(Of SectionReportModel.TextBox, List(Of Object))
        Private ReadOnly _pageCounts As New List(Of PageItem)

        ''' <summary>
        ''' Runs the report: ReportStart, DataInitialize, then FetchData until it sets EOF (a report with
        ''' no FetchData handler prints its Detail once), laying out the report header (above the first
        ''' page header), the detail rows and the report footer between page headers and footers, with
        ''' the group footer and header between two rows whose GroupHeader DataField values differ;
        ''' ReportEnd last.
        ''' </summary>
        Public Sub Run()
            Document.Pages.Clear()
            _totals.Clear() : _pageCounts.Clear() : _full = False
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            NewPage(True)
            PrintAll(Of GroupHeader)()
            If FetchDataEvent Is Nothing Then
                PrintAll(Of Detail)()
            Else
                Dim group As String = Nothing
                Do Until _full
                    Dim e As New FetchEventArgs, last = Fields.Select(Function(f) f.Value).ToArray()
                    RaiseEvent FetchData(Me, e)
                    If e.EOF Then Exit Do
                    Dim key = String.Join(vbTab, Sections.OfType(Of GroupHeader)().Where(Function(h) Fields.Contains(h.DataField)).Select(Function(h) Fields(h.DataField).Value))
                    If group IsNot Nothing AndAlso key <> group Then
                        ' The footer shows the group's last row, then the next group's header.
                        SwapFields(last) : PrintAll(Of GroupFooter)() : SwapFields(last)
                        PrintAll(Of GroupHeader)()
                    End If
                    group = key
                    Accumulate()
                    PrintAll(Of Detail)()
                Loop
            End If
            PrintAll(Of GroupFooter)()
            PrintAll(Of ReportFooter)()
            EndPage()
            For Each item In _pageCounts
                item.Text = item.Text.Replace("{PageCount}", CStr(Document.Pages.Count))
            Next
            RaiseEvent ReportEnd(Me, EventArgs.Empty)
        End Sub

        Private Function PaperSize() As SizeF
            With PageSettings
                Return If(.Orientation = PageOrientation.Landscape, New SizeF(.PaperHeight, .PaperWidth), New SizeF(.PaperWidth, .PaperHeight))
            End With
        End Function

        ''' <summary>Starts a page with its page headers; the first page has the report header above them.</summary>
        Private Sub NewPage(Optional ByVal first As Boolean = False)
            If MaxPages > 0 AndAlso Document.Pages.Count >= MaxPages Then _full = True : Return
            _page = New Page(Document.Pages.Count + 1, PaperSize(), PageSettings.Orientation) With {.Watermark = Watermark}
            Document.Pages.Add(_page)
            _y = PageSettings.Margins.Top
            If first Then PrintAll(Of ReportHeader)()
            For Each s In Sections.OfType(Of PageHeader)().Where(Function(h) h.Visible)
                Place(s, 0, Single.MaxValue) : _y += s.Height
            Next
        End Sub

        Private Sub EndPage()
            If _page Is Nothing Then Return
            _y = PaperSize().Height - PageSettings.Margins.Bottom - FooterHeight()
            For Each s In Sections.OfType(Of PageFooter)().Where(Function(f) f.Visible)
                Place(s, 0, Single.MaxValue) : _y += s.Height
            Next
            _page = Nothing
        End Sub

        Private Function FooterHeight() As Single
            Return Sections.OfType(Of PageFooter)().Where(Function(s) s.Visible).Sum(Function(s) s.Height)
        End Function

        Private Sub PrintAll(Of T As SectionReportModel.Section)()
            For Each s In Sections.OfType(Of T)()
                PrintSection(s)
            Next
        End Sub

        ''' <summary>Prints a section on the page if it fits, else on a new page; a PageBreak control
        ''' moves the controls below it to the top of a new page.</summary>
        Private Sub PrintSection(s As SectionReportModel.Section)
            If _full OrElse Not s.Visible Then Return
            If _y + s.Height > PaperSize().Height - PageSettings.Margins.Bottom - FooterHeight() AndAlso _page.Items.Count > 0 Then
                EndPage() : NewPage()
                If _full Then Return
            End If
            Dim breaks = s.Controls.OfType(Of PageBreak)().Where(Function(b) b.Visible).Select(Function(b) b.Top).OrderBy(Function(v) v).ToList()
            Dim top = 0!
            For i = 0 To breaks.Count
                Dim bottom = If(i < breaks.Count, breaks(i), Single.MaxValue)
                Place(s, top, bottom)
                If i < breaks.Count Then
                    EndPage() : NewPage()
                    If _full Then Return
                    _y -= bottom : top = bottom
                End If
            Next
            _y += s.Height
        End Sub

        ''' <summary>Puts the section's visible controls whose top lies in [top, bottom) on the page,
        ''' the section starting at _y.</summary>
        Private Sub Place(s As SectionReportModel.Section, top As Single, bottom As Single)
            Dim x = PageSettings.Margins.Left
            For Each c In s.Controls.Where(Function(k) k.Visible AndAlso k.Top >= top AndAlso k.Top < bottom AndAlso TypeOf k IsNot PageBreak)
                Dim l = TryCast(c, SectionReportModel.Line)
                If l IsNot Nothing Then
                    _page.Items.Add(New PageItem(c, Nothing, New RectangleF(x + l.X1, _y + l.Y1, l.X2 - l.X1, l.Y2 - l.Y1)))
                    Continue For
                End If
                Dim item As New PageItem(c, TextOf(c), New RectangleF(x + c.Left, _y + c.Top, c.Width, c.Height))
                If item.Text IsNot Nothing AndAlso item.Text.Contains("{PageCount}") Then _pageCounts.Add(item)
                _page.Items.Add(item)
            Next
        End Sub

        Private Function TextOf(c As ARControl) As String
            Dim info = TryCast(c, ReportInfo)
            If info IsNot Nothing Then Return info.FormatString.Replace("{PageNumber}", CStr(_page.PageIdentifier))
            Dim box = TryCast(c, SectionReportModel.TextBox)
            If box Is Nothing Then Return TryCast(c, TextControl)?.Text
            Select Case box.SummaryType
                Case SummaryType.PageCount
                    Return If(box.SummaryRunning = SummaryRunning.None, "{PageCount}", CStr(_page.PageIdentifier))
                Case SummaryType.None
                    If box.DataField <> "" AndAlso Fields.Contains(box.DataField) Then Return Format(Fields(box.DataField).Value, box.OutputFormat)
                    Return box.Text
                Case Else
                    Return Format(Summary(box), box.OutputFormat)
            End Select
        End Function

        ''' <summary>Swaps the fields' values, in their order, with values.</summary>
        Private Sub SwapFields(values As Object())
            For i = 0 To values.Length - 1
                Dim v = Fields(i).Value : Fields(i).Value = values(i) : values(i) = v
            Next
        End Sub

        ''' <summary>Adds the fetched row's field values to every summarised TextBox.</summary>
        Private Sub Accumulate()
            For Each box In Sections.SelectMany(Function(s) s.Controls.OfType(Of SectionReportModel.TextBox)())
                If box.SummaryType = SummaryType.None OrElse box.SummaryType = SummaryType.PageCount OrElse Not Fields.Contains(box.DataField) Then Continue For
                If Not _totals.ContainsKey(box) Then _totals(box) = New List(Of Object)
                _totals(box).Add(Fields(box.DataField).Value)
            Next
        End Sub

        Private Function Summary(box As SectionReportModel.TextBox) As Object
            Dim values = If(_totals.ContainsKey(box), _totals(box), New List(Of Object)).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList()
            Dim numbers = values.Where(Function(v) IsNumeric(v)).Select(Function(v) CDec(v)).ToList()
            Select Case box.SummaryFunc
                Case SummaryFunc.Count : Return values.Count
                Case SummaryFunc.Avg : Return If(numbers.Count = 0, Nothing, CObj(numbers.Average()))
                Case Else : Return numbers.Sum()
            End Select
        End Function

        Private Shared Function Format(value As Object, outputFormat As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If Not String.IsNullOrEmpty(outputFormat) AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(outputFormat, Nothing)
            Return value.ToString()
        End Function
    End Class

    ''' <summary>Prints a document's pages.</summary>
    Public Module PrintExtension
        Public Function Print(document As Global.GrapeCity.ActiveReports.Document.SectionDocument, showPrintDialog As Boolean, showPrintProgressDialog As Boolean, usePrintingThread As Boolean) As Boolean
            Using pd = PrintDocumentOf(document)
                If showPrintDialog Then
                    Using dialog As New Windows.Forms.PrintDialog With {.Document = pd}
                        If dialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False
                    End Using
                End If
                If Not showPrintProgressDialog Then pd.PrintController = New Drawing.Printing.StandardPrintController
                If document.Pages.Count > 0 Then pd.Print()
            End Using
            Return True
        End Function

        ''' <summary>
        ''' A PrintDocument that prints one page a page. Mono's printing takes the paper's orientation
        ''' from the default page settings alone, so they are turned as the first page is.
        ''' </summary>
        Friend Function PrintDocumentOf(document As Global.GrapeCity.ActiveReports.Document.SectionDocument) As Drawing.Printing.PrintDocument
            Dim pd As New Drawing.Printing.PrintDocument
            If document.Printer.PrinterName <> "" Then pd.PrinterSettings.PrinterName = document.Printer.PrinterName
            If document.Pages.Count > 0 Then pd.DefaultPageSettings.Landscape = document.Pages(0).Orientation = PageOrientation.Landscape
            Dim index = 0
            AddHandler pd.QueryPageSettings, Sub(s, e) e.PageSettings.Landscape = document.Pages(index).Orientation = PageOrientation.Landscape
            AddHandler pd.PrintPage,
                Sub(s, e)
                    PrintPage(document.Pages(index), e.Graphics)
                    index += 1
                    e.HasMorePages = index < document.Pages.Count
                End Sub
            Return pd
        End Function

        ''' <summary>Draws a page on a printer's Graphics, in points (see Page.Draw).</summary>
        Friend Sub PrintPage(page As Page, g As Graphics)
            page.Draw(g, New RectangleF(PointF.Empty, page.Size), unit:=GraphicsUnit.Point)
        End Sub
    End Module

End Namespace
