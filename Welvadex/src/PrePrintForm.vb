' Hosts an ActiveReports viewer, trims its toolbar on load and adds six text buttons that save the
' report currently shown as XLS, HTM, PDF, RTF, TXT or TIF. Every export handler follows the same
' path: GetSaveFile asks for a target path filtered to one extension, an existing file must be
' confirmed for overwrite, an empty path stops the export, and then Viewer1.Document is written
' with the matching export class. Each routine uses On Error to pass the form name, a routine name
' and Erl to Module1.Kluda, so the numeric labels are what identify the failing step. Exports
' depend on Viewer1.Document, which the form disposes on closing, so they only work while the form
' is open.
Imports System.IO
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports GrapeCity.ActiveReports.Export.Html.Section
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Export.Xml.Section
Imports GrapeCity.ActiveReports.Export.Word.Section
Imports GrapeCity.ActiveReports.Export.Image.Tiff.Section
Public Class PrePrintForm
    ''' <summary>
    ''' Releases the report document when the form closes; after this the viewer's document cannot
    ''' be exported or shown again.
    ''' </summary>
    Private Sub frmpirmsdruka_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Viewer1.Document.Dispose()
    End Sub
    ''' <summary>
    ''' Toolbar items are hidden by fixed index before any button is inserted, because each
    ''' Insert(1, ...) shifts every later item one place right; hiding after inserting would hide
    ''' different buttons.
    ''' </summary>
    Private Sub frmpirmsdruka_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
10:     On Error GoTo Kļūda
20:
        ' One variable serves all six buttons: each New makes a separate button, and its Click
        ' handler is attached before the variable is reassigned.
        Dim pogagr As ToolStripButton


110:
        '
120:
        '
200:

        Viewer1.ReportViewer.Zoom = 1
210:    Viewer1.Toolbar.ToolStrip.Items(0).Visible = False '- dizains
217:    Viewer1.Toolbar.ToolStrip.Items(2).Visible = True '- drukāt ActiveReport viewer funkcijas
222:    Viewer1.Toolbar.ToolStrip.Items(24).Visible = False
223:    Viewer1.Toolbar.ToolStrip.Items(25).Visible = False
224:    Viewer1.Toolbar.ToolStrip.Items(26).Visible = False
225:    Viewer1.Toolbar.ToolStrip.Items(27).Visible = False
226:    Viewer1.Toolbar.ToolStrip.Items(28).Visible = False
227:    Viewer1.Toolbar.ToolStrip.Items(29).Visible = False
228:    Viewer1.Toolbar.ToolStrip.Items(30).Visible = False
229:    Viewer1.Toolbar.ToolStrip.Items(31).Visible = False
230:    Viewer1.Toolbar.ToolStrip.Items(32).Visible = False
231:    Viewer1.Toolbar.ToolStrip.Items(33).Visible = False
232:    Viewer1.Toolbar.ToolStrip.Items(34).Visible = False
233:    Viewer1.Toolbar.ToolStrip.Items(35).Visible = False
234:    Viewer1.Toolbar.ToolStrip.Items(36).Visible = False
235:    Viewer1.Toolbar.ToolStrip.Items(37).Visible = False
        Viewer1.AnnotationDropDownVisible = True

236:
237:
238:
239:
240:
241:
243:    pogagr = New ToolStripButton("XLS")
244:    pogagr.ToolTipText = "Eksports uz Ecxel datni"
245:    pogagr.DisplayStyle = ToolStripItemDisplayStyle.Text
250:    Viewer1.Toolbar.ToolStrip.Items.Insert(1, pogagr)
260:    AddHandler pogagr.Click, AddressOf btnxls_Click

300:    pogagr = New ToolStripButton("HTM")
320:    pogagr.ToolTipText = "Eksports uz Interneta datni"
330:    pogagr.DisplayStyle = ToolStripItemDisplayStyle.Text
350:    Viewer1.Toolbar.ToolStrip.Items.Insert(1, pogagr)
360:    AddHandler pogagr.Click, AddressOf btnHTM_Click

400:    pogagr = New ToolStripButton("PDF")
420:    pogagr.ToolTipText = "Eksports uz portatīvā dokumenta datni PDF"
430:    pogagr.DisplayStyle = ToolStripItemDisplayStyle.Text
450:    Viewer1.Toolbar.ToolStrip.Items.Insert(1, pogagr)
460:    AddHandler pogagr.Click, AddressOf btnPDF_Click

500:    pogagr = New ToolStripButton("RTF")
520:    pogagr.ToolTipText = "Eksports uz bagātīgā teksta datni RTF"
530:    pogagr.DisplayStyle = ToolStripItemDisplayStyle.Text
550:    Viewer1.Toolbar.ToolStrip.Items.Insert(1, pogagr)
560:    AddHandler pogagr.Click, AddressOf btnRTF_Click

600:    pogagr = New ToolStripButton("TXT")
620:    pogagr.ToolTipText = "Eksports uz vienkāršu teksta datni TXT"
630:    pogagr.DisplayStyle = ToolStripItemDisplayStyle.Text
650:    Viewer1.Toolbar.ToolStrip.Items.Insert(1, pogagr)
660:    AddHandler pogagr.Click, AddressOf btnTXT_Click


700:    pogagr = New ToolStripButton("TIF")
720:    pogagr.ToolTipText = "Eksports uz grafikas datni TIF"
730:    pogagr.DisplayStyle = ToolStripItemDisplayStyle.Text
750:    Viewer1.Toolbar.ToolStrip.Items.Insert(1, pogagr)
760:    AddHandler pogagr.Click, AddressOf btnTTF_Click


1000:   Viewer1.Zoom = -1 'pievēršam uzmanību, ka neveikti zooma un page to width
        '-1 - Автоматически
        '-2 - Вся страница
        '-3 - по ширине страницы

9000:   Exit Sub
' Errors are logged with Erl, the last numbered label reached, then cleared; the form still opens
' with whatever toolbar changes were already made.
Kļūda:
9030:   Module1.Kluda(Me.Name, "frmpirmsdruka_Load", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Returns the path chosen in a save dialog limited to one extension, for example "PDF" gives
    ''' the filter "Fails (*.PDF)|*.PDF" and a typed "report" becomes "report.PDF". The ShowDialog
    ''' result is not checked, so a cancelled dialog returns the dialog's unchanged FileName, which
    ''' callers treat as "" meaning no export.
    ''' </summary>
    Function GetSaveFile(teksts As String) As String
10:     On Error GoTo Kļūda

20:
        Dim varzona As String = ""
        'Save the file dialog
30:
        ' The Using block disposes the dialog once FileName has been copied into varzona.
        Using saveFileDialog1 As New SaveFileDialog
100:    saveFileDialog1.AddExtension = True
110:    saveFileDialog1.DefaultExt = teksts
120:    saveFileDialog1.Filter = "Fails (*." & teksts & ")|*." & teksts

130:    saveFileDialog1.ShowDialog()
131:    Application.DoEvents()

140:    varzona = saveFileDialog1.FileName
        End Using

9000:   Return varzona
Kļūda:
9030:   Module1.Kluda(Me.Name, "Viewer1_ToolClick", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
        ' Reached after an error; returns "" if the failure came before FileName was read,
        ' otherwise the path already chosen.
        Return varzona
    End Function
    ''' <summary>
    ''' Exports the shown document to an Excel file in the Xls97Plus format.
    ''' </summary>
    Private Sub btnxls_Click(sender As Object, e As System.EventArgs)
10:     On Error GoTo Kļūda
        Dim varzona As String

100:
130:    varzona = GetSaveFile("XLS")


140:    If IO.File.Exists(varzona) Then
150:        If MessageBox.Show("Tāds fails eksistē. Vai pārrakstīt tam failam virsū jūsu jauno failu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.No Then
160:            Exit Sub
180:        End If
181:    End If

        ' This empty-path check comes after the existence check, which is harmless:
        ' File.Exists("") is False, so a cancelled dialog skips the overwrite prompt and exits
        ' here.
        If varzona = "" Then Exit Sub

190:    Using s As GrapeCity.ActiveReports.Export.Excel.Section.XlsExport = New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport()
200:        s.FileFormat = GrapeCity.ActiveReports.Export.Excel.Section.FileFormat.Xls97Plus
210:        s.Export(Viewer1.Document, varzona)
220:    End Using

9000:   Exit Sub
Kļūda:
9030:   Module1.Kluda(Me.Name, "btnxls_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Exports the shown document as HTML to the chosen path, with the same overwrite prompt and
    ''' empty-path exit as the XLS export.
    ''' </summary>
    Private Sub btnHTM_Click(sender As Object, e As System.EventArgs)
10:     On Error GoTo Kļūda
        Dim varzona As String

100:
130:    varzona = GetSaveFile("HTM")


140:    If IO.File.Exists(varzona) Then
150:        If MessageBox.Show("Tāds fails eksistē. Vai pārrakstīt tam failam virsū jūsu jauno failu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.No Then
160:            Exit Sub
200:        End If
        End If

210:    If varzona = "" Then Exit Sub

230:    Using s As Html.Section.HtmlExport = New Html.Section.HtmlExport()
240:        s.Export(Viewer1.Document, varzona)
250:    End Using

9000:   Exit Sub
Kļūda:
9030:   Module1.Kluda(Me.Name, "btnHTM_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Exports the shown document to a PDF file, using the same prompt-then-export sequence as the
    ''' other handlers.
    ''' </summary>
    Private Sub btnPDF_Click(sender As Object, e As System.EventArgs)
10:     On Error GoTo Kļūda
        Dim varzona As String

100:
130:    varzona = GetSaveFile("PDF")


140:    If IO.File.Exists(varzona) Then
150:        If MessageBox.Show("Tāds fails eksistē. Vai pārrakstīt tam failam virsū jūsu jauno failu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.No Then
160:            Exit Sub
200:        End If
        End If
210:    If varzona = "" Then Exit Sub

230:    Using s As PdfExport = New PdfExport()
            ' Produces PDF/A-2b output rather than the exporter's default PDF version.
            s.Version = PdfVersion.PDFA2B
            s.NeverEmbedFonts = ""
240:        s.Export(Viewer1.Document, varzona)
250:    End Using

9000:   Exit Sub
Kļūda:
9030:   Module1.Kluda(Me.Name, "btnPDF_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Exports the shown document as RTF to the chosen path; answering No to the overwrite prompt
    ''' leaves the existing file untouched.
    ''' </summary>
    Private Sub btnRTF_Click(sender As Object, e As System.EventArgs)
10:     On Error GoTo Kļūda
        Dim varzona As String

100:
130:    varzona = GetSaveFile("RTF")

140:    If IO.File.Exists(varzona) Then
150:        If MessageBox.Show("Tāds fails eksistē. Vai pārrakstīt tam failam virsū jūsu jauno failu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.No Then
160:            Exit Sub
200:        End If
        End If
210:    If varzona = "" Then Exit Sub

230:    Using s As RtfExport = New RtfExport()
240:        s.Export(Viewer1.Document, varzona)
250:    End Using

9000:   Exit Sub
Kļūda:
9030:   Module1.Kluda(Me.Name, "btnRTF_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Exports the shown document as plain text through TextExport.
    ''' </summary>
    Private Sub btnTXT_Click(sender As Object, e As System.EventArgs)
10:     On Error GoTo Kļūda
        Dim varzona As String

100:
130:    varzona = GetSaveFile("TXT")

140:    If IO.File.Exists(varzona) Then
150:        If MessageBox.Show("Tāds fails eksistē. Vai pārrakstīt tam failam virsū jūsu jauno failu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.No Then
160:            Exit Sub
200:        End If
        End If
210:    If varzona = "" Then Exit Sub

230:    Using s As TextExport = New TextExport()
240:        s.Export(Viewer1.Document, varzona)
250:    End Using

9000:   Exit Sub
Kļūda:
9030:   Module1.Kluda(Me.Name, "btnTXT_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Exports the shown document as a TIFF image; the extension is passed in lower case, so the
    ''' dialog filter is "*.tif" and a typed name gets ".tif" appended.
    ''' </summary>
    Private Sub btnTTF_Click(sender As Object, e As System.EventArgs)
10:     On Error GoTo Kļūda
        Dim varzona As String

100:
130:    varzona = GetSaveFile("tif")

140:    If IO.File.Exists(varzona) Then
150:        If MessageBox.Show("Tāds fails eksistē. Vai pārrakstīt tam failam virsū jūsu jauno failu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.No Then
160:            Exit Sub
200:        End If
        End If
210:    If varzona = "" Then Exit Sub

230:    Using s As TiffExport = New TiffExport()
240:        s.Export(Viewer1.Document, varzona)
250:    End Using

9000:   Exit Sub
' Errors in this handler are logged under the routine name "btnTIF_Click".
Kļūda:
9030:   Module1.Kluda(Me.Name, "btnTIF_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
End Class
