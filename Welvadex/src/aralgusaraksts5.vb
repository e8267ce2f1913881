Imports VistaDB.Provider

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class aralgusaraksts5
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail prints once for each record the report reads, so anything placed in this section
    ''' repeats row by row.
    ''' </summary>
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Friend access lets any code in this assembly read or change these controls directly, so
    ''' renaming or removing one can break callers outside this class.
    ''' </summary>
    Friend WithEvents TextBox210 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Each control field is WithEvents, so assigning a new object to it moves any Handles-bound
    ''' handler from the old control to the new one. The field stays Nothing until it is assigned,
    ''' and using it before then throws NullReferenceException.
    ''' </summary>
    Friend WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A TextBox shows its Text unless its DataField names a data column, in which case
    ''' ActiveReports fills it from the current record every time its section prints.
    ''' </summary>
    Friend WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The digit in each control name is only an identifier: gaps in the sequence change nothing,
    ''' and neither the name nor its place in this list sets where the control is drawn or in what
    ''' order.
    ''' </summary>
    Friend WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' TextBox also has OutputFormat, a .NET format string applied to the value before it prints,
    ''' so a numeric column can show a fixed number of decimals without changing the data itself.
    ''' </summary>
    Friend WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' With CanGrow on, a TextBox gets taller to fit wrapped text and pushes later content down;
    ''' with it off, text that does not fit is cut at the edge of the box.
    ''' </summary>
    Friend WithEvents TextBox30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A Line draws a straight stroke from (X1, Y1) to (X2, Y2), measured in inches from its
    ''' section; equal Y values give a horizontal rule, and equal X values, as with X1 = X2 = 1.5,
    ''' give a vertical one.
    ''' </summary>
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' TextBox7 sits among the Line fields but is still a TextBox; its type, not its place in this
    ''' list, decides what it can show.
    ''' </summary>
    Friend WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A Line takes no data, so moving or resizing one changes only the drawn grid and never the
    ''' values printed.
    ''' </summary>
    Friend WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' TextBox38 and Label50 are of different types: a Label keeps the caption it is given, while a
    ''' TextBox can also be bound to a column or made to summarise one.
    ''' </summary>
    Friend WithEvents TextBox38 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label50 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' ReportHeader prints once, before the first detail record, whatever the number of pages.
    ''' </summary>
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' A Label has no DataField, so its caption changes only when code sets Label.Text, and because
    ''' these fields are Friend, that code can be anywhere in the assembly.
    ''' </summary>
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' ReportFooter prints once, after the last detail record, so a value shown here appears a
    ''' single time for the whole list rather than on every page.
    ''' </summary>
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label49 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' If a TextBox has SummaryType set to GrandTotal, it adds its bound column over every record,
    ''' so a value of 3 on each of 4 rows prints 12; with no summary type it shows only one record's
    ''' value.
    ''' </summary>
    Friend WithEvents TextBox37 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label51 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox39 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox40 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox41 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox42 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line38 and Line39 also have LineWeight and LineStyle, so a thicker or dashed rule needs only
    ''' a property change, not a new control.
    ''' </summary>
    Friend WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Field3 and Field4 are declared as TextBox despite their names, so they bind, format and
    ''' summarise exactly like the TextBox fields.
    ''' </summary>
    Friend WithEvents Field3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The label numbers run out of order here (54, 52, 30, 53); as with the other controls,
    ''' reordering these declarations has no effect on the output.
    ''' </summary>
    Friend WithEvents Label54 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label52 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label53 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label55 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label56 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label57 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label55 through Label64 have consecutive names, but nothing in this class ties them
    ''' together; each is a separate object whose properties are set on its own.
    ''' </summary>
    Friend WithEvents Label58 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label59 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label60 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label61 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label62 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label63 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label64 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' When a TextBox is bound to a numeric column and its OutputFormat is "#,##0.00", a value of
    ''' 1234.5 prints as 1,234.50.
    ''' </summary>
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line1 is the last report control; dread below is the only field that is not one, and because
    ''' it is declared with Dim it is Private, so only code inside aralgusaraksts5 can reach it.
    ''' </summary>
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' An ADO.NET data reader moves forward only and needs its connection open for as long as rows
    ''' are read, so _connection must not be closed while this reader is still in use.
    ''' </summary>
    Dim dread As VistaDBDataReader

End Class
