''' <summary>
''' A fixed-asset list report (arplgrupa, arplsaraksts, arpl1): the company, the title and the
''' selection above the columns' captions on each page, one row of Dati per line, the totals of the
''' summed columns at the end, and the page number and the program's version at the foot.
''' </summary>
Public MustInherit Class PLatskaite
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>A column: the field it prints, its caption, width (inches), format and whether it is totalled.</summary>
    Protected Structure Kolonna
        ''' <summary>
        ''' A column's Platums adds to the report's print width, and an empty Formats marks it as a
        ''' text column.
        ''' </summary>
        Dim Lauks, Virsraksts As String, Platums As Single, Formats As String, Summet As Boolean
        Sub New(Lauks As String, Virsraksts As String, Platums As Single, Optional Formats As String = "", Optional Summet As Boolean = False)
            Me.Lauks = Lauks : Me.Virsraksts = Virsraksts : Me.Platums = Platums : Me.Formats = Formats : Me.Summet = Summet
        End Sub
    End Structure

    ''' <summary>
    ''' Section heights are in inches. The page header's 1.45 holds these items from top to bottom:
    ''' the company lines down to 0.54, the title at 0.6, the selection at 0.86, the captions from
    ''' 1.05 to 1.43 and the rule at 1.44.
    ''' </summary>
    Friend WithEvents PageHeader As New GrapeCity.ActiveReports.SectionReportModel.PageHeader With {.Name = "PageHeader", .Height = 1.45!}
    Friend WithEvents Detail As New GrapeCity.ActiveReports.SectionReportModel.Detail With {.Name = "Detail", .Height = 0.17!}
    Friend WithEvents ReportFooter As New GrapeCity.ActiveReports.SectionReportModel.ReportFooter With {.Name = "ReportFooter", .Height = 0.25!}
    Friend WithEvents PageFooter As New GrapeCity.ActiveReports.SectionReportModel.PageFooter With {.Name = "PageFooter", .Height = 0.2!}
    ''' <summary>
    ''' Firma, Registracija, Adrese and Versija are filled in DataInitialize, and Nosaukums gets the
    ''' constructor's title. Atlase is left for a derived report to fill.
    ''' </summary>
    Friend Firma, Registracija, Adrese, Nosaukums, Atlase, Versija As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Tabula is loaded once, in DataInitialize, and Nr is the index of the next row that FetchData
    ''' hands out.
    ''' </summary>
    Private Tabula As DataTable
    Private Nr As Integer

    ''' <summary>The report's rows, one per line, with a column for each Kolonna's Lauks.</summary>
    Protected MustOverride Function Dati() As DataTable

    Protected Sub New(Virsraksts As String, Ainava As Boolean, ParamArray Kolonnas() As Kolonna)
        ' The print width is the sum of the column widths. For example, widths of 1.2, 3 and 0.9
        ' give 5.1 inches, and the header labels and both rules span that width.
        Dim Platums As Single = Kolonnas.Sum(Function(k) k.Platums)
        PageSettings.PaperKind = Printing.PaperKind.A4
        If Ainava Then PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        PageSettings.Margins.Left = 0.5! : PageSettings.Margins.Right = 0.5! : PageSettings.Margins.Top = 0.5! : PageSettings.Margins.Bottom = 0.5!
        PrintWidth = Platums
        Firma = Teksts(PageHeader, 0, 0, Platums, 0.2!, "text-align: center")
        Registracija = Teksts(PageHeader, 0, 0.2!, Platums, 0.17!, "font-size: 9pt; text-align: center")
        Adrese = Teksts(PageHeader, 0, 0.37!, Platums, 0.17!, "font-size: 9pt; text-align: center")
        Nosaukums = Teksts(PageHeader, 0, 0.6!, Platums, 0.25!, "font-size: 12pt; text-align: center", Virsraksts)
        Atlase = Teksts(PageHeader, 0, 0.86!, Platums, 0.17!, "font-size: 8pt")
        ' x is the running left edge of each column. With widths 1.2 and 3, the second column
        ' starts at 1.2 and a third starts at 4.2.
        Dim x As Single = 0
        For Each k In Kolonnas
            ' A column with no format is left-aligned. Any format right-aligns it as a number, and
            ' its total in the footer gets the same alignment.
            Dim Pa As String = If(k.Formats = "", "text-align: left", "text-align: right")
            Teksts(PageHeader, x, 1.05!, k.Platums, 0.38!, "font-size: 8pt; font-weight: bold; text-align: center", k.Virsraksts)
            ' The text box's Name and DataField are both Lauks, so Dati must return a column with
            ' exactly that name for the value to print.
            Detail.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = k.Lauks, .DataField = k.Lauks, .OutputFormat = k.Formats, .Left = x, .Width = k.Platums, .Height = 0.17!, .Style = "font-size: 8pt; " & Pa})
            ' A grand total with running All sums the field over every detail row. It sits under
            ' its own column at the same x and uses the same format.
            If k.Summet Then ReportFooter.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Kopa" & k.Lauks, .DataField = k.Lauks, .OutputFormat = k.Formats, .Left = x, .Top = 0.04!, .Width = k.Platums, .Height = 0.17!, .Style = "font-size: 8pt; font-weight: bold; " & Pa,
                .SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal, .SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All})
            x += k.Platums
        Next
        ' The rule sits at 1.44, just below the 0.38-high captions that start at 1.05.
        PageHeader.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line1", .Top = 1.44!, .Width = Platums, .X2 = Platums, .Y1 = 1.44!, .Y2 = 1.44!})
        ReportFooter.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line2", .Width = Platums, .X2 = Platums})
        Teksts(ReportFooter, 0, 0.04!, 1, 0.17!, "font-size: 8pt; font-weight: bold", "Kopā:")
        PageFooter.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.ReportInfo With {.Name = "ReportInfo1", .Top = 0.02!, .Width = 1.4!, .Height = 0.17!, .Style = "font-size: 8pt", .FormatString = "Lpp. {PageNumber}, kopā {PageCount}."})
        ' The version label is right-aligned so that it ends at the print width. With a width of
        ' 5.1 it starts at 1.1.
        Versija = Teksts(PageFooter, Platums - 4, 0.02!, 4, 0.17!, "font-size: 8pt; text-align: right")
        ' The sections print in the order they are added: page header, detail, report footer, then
        ' page footer.
        Sections.Add(PageHeader) : Sections.Add(Detail) : Sections.Add(ReportFooter) : Sections.Add(PageFooter)
    End Sub

    Private Function Teksts(Sekcija As GrapeCity.ActiveReports.SectionReportModel.Section, x As Single, y As Single, w As Single, h As Single, Stils As String, Optional Text As String = "") As GrapeCity.ActiveReports.SectionReportModel.Label
        Return ArUzraksts(Sekcija, x, y, w, h, Text, False, Stils & "; ddo-char-set: 186")
    End Function

    ''' <summary>
    ''' The SQL sums of an asset's entries: its value (codes 0 to 4) as Vertiba, then for each
    ''' depreciation code given (10 financial, 11 tax) the depreciation and what remains of the value.
    ''' </summary>
    Protected Shared Function Summas(ParamArray Nolietojumi() As (Kods As Integer, Nolietojums As String, Atlikums As String)) As String
        ' Only entries with codes 0 to 4 count their PLsumplus as value, and every other code adds
        ' 0.
        Const Vertiba As String = "IIF(PLdatikods >= 0 AND PLdatikods <= 4, PLsumplus, 0)"
        ' For example, Summas((10, "Nol", "Atl")) yields the Vertiba sum, then SUM(IIF(PLdatikods
        ' = 10, PLsumminus, 0)) AS Nol, then the value minus that depreciation AS Atl. With no
        ' tuples, only Vertiba remains. The trailing space lets the caller append the next clause
        ' directly.
        Return "SUM(" & Vertiba & ") AS Vertiba" & String.Concat(Nolietojumi.Select(Function(n) ", SUM(IIF(PLdatikods = " & n.Kods & ", PLsumminus, 0)) AS " & n.Nolietojums &
            ", SUM(" & Vertiba & " - IIF(PLdatikods = " & n.Kods & ", PLsumminus, 0)) AS " & n.Atlikums)) & " "
    End Function

    ''' <summary>
    ''' Runs before any FetchData call. It fills the header labels, calls Dati once and registers
    ''' one field per column, so that Fields(name) exists for every column FetchData copies.
    ''' </summary>
    Private Sub PLatskaite_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler
20:     Firma.Text = GetAtslega("Company")
30:     Registracija.Text = "Reģistrācijas numurs: " & GetAtslega("NMR")
40:     Adrese.Text = "Adrese: " & GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")
50:     Versija.Text = WelvadexVersija()
60:     Tabula = Dati()
70:     For Each c As DataColumn In Tabula.Columns
80:         Fields.Add(c.ColumnName)
        Next
9000:   Exit Sub
' Any failure is reported through Kluda with the numbered line from Erl. Tabula may then stay
' Nothing, which FetchData treats as the end of the data.
ErrorHandler:
9030:   Kluda(Me.Name, "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Hands the report the next row; the data ends after the last one (or when Dati failed).</summary>
    Private Sub PLatskaite_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' An empty table ends the data on the first call, so only the headers and zero totals
        ' print.
        eArgs.EOF = Tabula Is Nothing OrElse Nr >= Tabula.Rows.Count
        If eArgs.EOF Then Exit Sub
        For Each c As DataColumn In Tabula.Columns
            ' Values are copied by column name into the fields that DataInitialize registered.
            Fields(c.ColumnName).Value = Tabula.Rows(Nr)(c)
        Next
        ' Nr advances only after a row was supplied, so each row prints exactly once.
        Nr += 1
    End Sub
End Class
