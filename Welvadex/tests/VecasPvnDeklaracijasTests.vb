Imports GrapeCity.ActiveReports.Document.Section
Imports TenTec.Windows.iGridLib

''' <summary>
''' The older VAT declarations and annexes. Each form's print runs its report on the values
''' entered (or calculated by the VAT return 2018–2022) and the pages carry them, split into character
''' boxes where the report does so; a period with no rows prints an empty annex.
''' </summary>
Public Class VecasPvnDeklaracijasTests
    Implements IDisposable

    ''' <summary>
    ''' The account number is typed into TextBox2 and must come back one character per box in labels
    ''' 348 to 368, which are 21 boxes for its 21 characters.
    ''' </summary>
    Private Const Iban As String = "LV80BANK0000435195001"

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts with a fresh database, a
    ''' logged-in administrator and the company keys that the reports print. The VAT key keeps its
    ''' LV prefix, and GalvaIr expects only the 11 digits after it.
    ''' </summary>
    Public Sub New()
        TestaDatubaze.Pieslegt()
        SetAtslega("PVN", "LV40003012345")
        SetAtslega("Company", "SIA Vecā")
        SetAtslega("atbildigapersona", "0")
        SetAtslega("DirektorsAmats", "Valdes loceklis")
        SetAtslega("Direktors", "Jānis Bērziņš")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AizvertFormas()
    End Sub

    ''' <summary>Prints with the form's button (no error dialog may open); the preview's pages.</summary>
    Private Shared Function Drukat(ByVal Poga As Button) As List(Of Page)
        ' Every dialog opened by the click is captured in Teksti, so an empty list means the print
        ' raised no error dialog.
        Using d As New Dialogi()
            Poga.PerformClick()
            Assert.Empty(d.Teksti)
        End Using
        ' The preview is taken as the last PrePrintForm among frmMain's MDI children. The pages
        ' are copied into a list before the preview is closed, so they remain readable afterwards.
        Dim Skats As PrePrintForm = Global.Welvadex.My.MyProject.Forms.frmMain.MdiChildren.OfType(Of PrePrintForm).Last()
        Dim Lapas As List(Of Page) = Skats.Viewer1.Document.Pages.Cast(Of Page).ToList()
        Skats.Close()
        Return Lapas
    End Function

    Private Shared Function Teksts(ByVal Lapa As Page, ByVal Vards As String) As String
        ' Single throws when the control is missing or repeated on the page, so a renamed or
        ' dropped report field fails the test.
        Return Lapa.Items.Single(Function(i) i.Control.Name = Vards).Text
    End Function

    ''' <summary>The texts of the boxes named, one after the other.</summary>
    Private Shared Function Rutinas(ByVal Lapa As Page, ParamArray Numuri() As Integer) As String
        ' Rutinas(p, 127, 128) joins the texts of Label127 and Label128; for month index 2 this
        ' gives "03".
        Return String.Concat(Numuri.Select(Function(n) Teksts(Lapa, "Label" & n)))
    End Function

    Private Shared Function Summa(ByVal Vertiba As Decimal) As String
        ' The "0.00" format uses the current culture's decimal separator, so these expectations,
        ' like the literal "114.50" checks, need a culture with a dot.
        Return Vertiba.ToString("0.00")
    End Function

    ''' <summary>The company's VAT number after LV (11 boxes) and the period's year.</summary>
    Private Shared Sub GalvaIr(ByVal Lapa As Page, ByVal Gads As String)
        ' The digit boxes are named in reverse order, so they are listed from 152 down to 142 to
        ' read the number left to right.
        Assert.Equal("40003012345", Rutinas(Lapa, 152, 151, 150, 149, 148, 147, 146, 145, 144, 143, 142))
        Assert.Equal(Gads, Rutinas(Lapa, 122, 123, 124, 125))
    End Sub

    ''' <summary>
    ''' Fills the fields shared by both declaration forms. SelectedIndex 2 is expected to print as
    ''' month "03" in boxes 127 and 128.
    ''' </summary>
    Private Shared Sub Deklaracija(ByVal frm As PvnDeklaracijasForma)
        frm.ComboBox1.Text = "2011"
        frm.ComboBox2.SelectedIndex = 2
        frm.CheckBox2.Checked = True
        frm.TextBox1.Text = "114.50"
        frm.TextBox2.Text = Iban
        frm.TextBox3.Text = "Valdes loceklis"
        frm.TextBox5.Text = "Jānis Bērziņš"
        frm.TextBox6.Text = "67000000"
    End Sub

    ''' <summary>The rows of column 2 and 6 on the first page, the refund and the person on the second.</summary>
    Private Shared Sub DeklaracijaIr(ByVal Lapas As List(Of Page))
        Assert.Equal(2, Lapas.Count)
        GalvaIr(Lapas(0), "2011")
        Assert.Equal("03", Rutinas(Lapas(0), 127, 128))
        Assert.Equal("SIA Vecā", Teksts(Lapas(0), "Label158"))
        Assert.Equal(Summa(1500D), Teksts(Lapas(0), "Label161"))
        Assert.Equal(Summa(220D), Teksts(Lapas(0), "Label203"))
        ' The second page repeats the VAT number in boxes 280 down to 269, skipping 279.
        Assert.Equal("40003012345", Rutinas(Lapas(1), 280, 278, 277, 276, 275, 274, 273, 272, 271, 270, 269))
        Assert.Equal(Summa(105.5D), Teksts(Lapas(1), "Label221"))
        Assert.Equal({Summa(1D), Summa(2D)}, {Teksts(Lapas(1), "Label290"), Teksts(Lapas(1), "Label291")})
        Assert.Equal(Summa(114.5D), Teksts(Lapas(1), "Label311"))
        Assert.Equal("X", Teksts(Lapas(1), "Label343"))
        ' The refund amount is printed exactly as typed, not reformatted as a sum.
        Assert.Equal("114.50", Teksts(Lapas(1), "Label346"))
        ' Enumerable.Range(348, 21) yields labels 348 through 368.
        Assert.Equal(Iban, Rutinas(Lapas(1), Enumerable.Range(348, 21).ToArray()))
        Assert.Equal({"Valdes loceklis", "Jānis Bērziņš", "67000000"}, {Teksts(Lapas(1), "Label369"), Teksts(Lapas(1), "Label373"), Teksts(Lapas(1), "Label375")})
        Assert.Equal(WelvadexVersija(), Teksts(Lapas(1), "Label388"))
    End Sub

    <Fact>
    Public Sub Deklaracija05DrukaIevaditasVertibasAbasVeidlapas()
        Dim frm As frmpvn05 = Paradit(Global.Welvadex.My.MyProject.Forms.frmpvn05)
        Deklaracija(frm)
        frm.IGrid1.Cells(0, 2).Value = 1500D
        frm.IGrid1.Cells(14, 6).Value = 220D
        frm.IGrid1.Cells(20, 4).Value = 105.5D
        frm.IGrid1.Cells(27, 4).Value = 1D
        frm.IGrid1.Cells(27, 6).Value = 2D
        frm.IGrid1.Cells(31, 6).Value = 114.5D
        ' The date is printed as ddMMyyyy into boxes 384 down to 377, which makes "15042011" here.
        frm.DateTimePicker2.Value = New Date(2011, 4, 15)
        frm.CheckBox1.Checked = True
        frm.IGrid2.Cells(0, 0).Value = "IIN"
        frm.IGrid2.Cells(0, 2).Value = "50.00"

        Dim Lapas = Drukat(frm.Drukat(0))
        DeklaracijaIr(Lapas)
        Assert.Equal("15042011", Rutinas(Lapas(1), 384, 383, 382, 381, 380, 379, 378, 377))
        ' The first form has no field for overpaid tax directed to other taxes, so the text
        ' entered in IGrid2 must not appear on it.
        Assert.DoesNotContain(Lapas(1).Items, Function(i) i.Control.Name = "Label319")

        ' The other form adds the overpaid tax directed to other taxes.
        Lapas = Drukat(frm.Drukat(1))
        DeklaracijaIr(Lapas)
        Assert.Equal("X", Teksts(Lapas(1), "Label337"))
        Assert.Equal({"IIN", "50.00"}, {Teksts(Lapas(1), "Label319"), Teksts(Lapas(1), "Label321")})
    End Sub

    <Fact>
    Public Sub Deklaracija06DrukaRindu411UnIeprieksejoParmaksu()
        ' Form 06 inserts row 41¹ at index 2, so the rows that form 05 fills at 14, 20 and 27 sit
        ' one row lower here. Row 31 is the same on both forms.
        Dim frm As frmpvn06 = Paradit(Global.Welvadex.My.MyProject.Forms.frmpvn06)
        Deklaracija(frm)
        frm.IGrid1.Cells(0, 2).Value = 1500D
        frm.IGrid1.Cells(2, 2).Value = 300D
        frm.IGrid1.Cells(15, 6).Value = 220D
        frm.IGrid1.Cells(21, 4).Value = 105.5D
        frm.IGrid1.Cells(28, 4).Value = 1D
        frm.IGrid1.Cells(28, 6).Value = 2D
        frm.IGrid1.Cells(31, 6).Value = 114.5D
        frm.TextBox7.Text = "12.30"
        Assert.Equal("41¹", frm.IGrid1.Cells(2, 1).Value)

        Dim Lapas = Drukat(frm.Drukat(0))
        DeklaracijaIr(Lapas)
        Assert.Equal(Summa(300D), Teksts(Lapas(0), "Label9"))
        Assert.Equal("12.30", Teksts(Lapas(1), "Label6"))
        ' No date is set on this form, so the printed date is expected to be today's.
        Assert.Equal(Now.ToString("ddMMyyyy"), Rutinas(Lapas(1), 384, 383, 382, 381, 380, 379, 378, 377))
    End Sub

    ''' <summary>
    ''' Maps the theory's name to the form's default instance. Any name not listed falls through to
    ''' frmpvn2v01.
    ''' </summary>
    Private Shared Function Pielikums(ByVal Nosaukums As String) As PvnPielikumaForma
        With Global.Welvadex.My.MyProject.Forms
            Select Case Nosaukums
                Case "frmpvn35" : Return .frmpvn35
                Case "frmpvn35_1" : Return .frmpvn35_1
                Case "frmpvn36" : Return .frmpvn36
                Case "frmpvn37" : Return .frmpvn37
                Case "frmpvn37_1" : Return .frmpvn37_1
                Case Else : Return .frmpvn2v01
            End Select
        End With
    End Function

    ''' <summary>A value for the row's cell of the column: an amount, a date or a text.</summary>
    Private Shared Function Vertiba(ByVal Kolonna As iGCol, ByVal Rinda As Integer) As Object
        ' The values differ across rows and columns, so each printed line can be matched to its
        ' row. For example, a decimal column at index 3 gives 203.25 in row 1. A date column gives
        ' day 10 plus the row of a fixed month. A text column gives the first two characters of
        ' its key plus the row, such as "Pv1" for a key "PvnNr".
        If Kolonna.CellStyle.ValueType Is GetType(Decimal) Then Return 100D * (Rinda + 1) + Kolonna.Index + 0.25D
        If Kolonna.CellStyle.ValueType Is GetType(Date) Then Return New Date(2011, 5, 10 + Rinda)
        Return Left(Kolonna.Key, 2) & Rinda
    End Function

    <Theory>
    <InlineData("frmpvn35")>
    <InlineData("frmpvn35_1")>
    <InlineData("frmpvn36")>
    <InlineData("frmpvn37")>
    <InlineData("frmpvn37_1")>
    <InlineData("frmpvn2v01")>
    Public Sub PielikumsDrukaDivasIevaditasRindasUnKopsummu(ByVal Nosaukums As String)
        Dim frm As PvnPielikumaForma = Paradit(Pielikums(Nosaukums))
        frm.ComboBox1.Text = "2011"
        frm.ComboBox2.SelectedIndex = 4
        Dim Rindas As New List(Of String())
        For r As Integer = 0 To 1
            ' Command2 adds the row that the loop then fills through CurRow.
            frm.Command2.PerformClick()
            Dim Teksti As New List(Of String)
            For Each Kolonna As iGCol In frm.IGrid1.Cols
                Dim v As Object = Vertiba(Kolonna, r)
                frm.IGrid1.CurRow.Cells(Kolonna.Index).Value = v
                ' The Klients column is left out of the expected line. Dates and amounts are
                ' formatted as the report is expected to print them.
                If Kolonna.Key <> "Klients" Then Teksti.Add(If(TypeOf v Is Date, CDate(v).ToString("dd.MM.yyyy"), If(TypeOf v Is Decimal, CDec(v).ToString("#,##0.00"), CStr(v))))
            Next
            Rindas.Add(Teksti.ToArray())
        Next
        ' A third row added and deleted again.
        frm.Command2.PerformClick()
        ' Command3 removes the row that was just added, and the count returning to 2 shows that
        ' only that row went.
        frm.Command3.PerformClick()
        Assert.Equal(2, frm.IGrid1.Rows.Count)

        Dim Lapas = Drukat(frm.Drukat(0))
        Assert.Single(Lapas)
        GalvaIr(Lapas(0), "2011")
        Assert.Equal("05", Rutinas(Lapas(0), 127, 128))
        Dim Rindinas = Lapas(0).Lines()
        For Each Rinda In Rindas
            ' Each entered row must equal one printed line exactly, in column order.
            Assert.Contains(Rindinas, Function(l) l.SequenceEqual(Rinda))
        Next
        ' The sums of the amount columns stand at the end.
        Dim Summas = frm.IGrid1.Cols.Cast(Of iGCol).Where(Function(k) k.CellStyle.ValueType Is GetType(Decimal) AndAlso k.Index <= 4).
            Select(Function(k) (CDec(frm.IGrid1.Cells(0, k.Index).Value) + CDec(frm.IGrid1.Cells(1, k.Index).Value)).ToString("#,##0.00"))
        ' Each sum adds rows 0 and 1 of a decimal column up to index 4. For index 3 this is 103.25
        ' + 203.25 = 306.50. The total line must hold every such sum.
        Assert.Contains(Rindinas, Function(l) l.Contains("Kopā:") AndAlso Summas.All(Function(s) l.Contains(s)))
        ' The signature may be split across printed lines, so all lines are flattened to
        ' characters before the search.
        Assert.Contains("/Valdes loceklis Jānis Bērziņš/", Rindinas.SelectMany(Function(l) l))
    End Sub

    <Fact>
    Public Sub PielikumiAprekinaArPvnDeklaracijasKoduUnTuksaPeriodaDrukaTuksu()
        ' A partner with a foreign VAT number and two documents in the chosen month, posted
        ' through the helper of the VAT return tests, give the annexes something to calculate.
        Dim Partneris As Integer = AddKlients("VecasPvnDeklaracijasTests", -1, 1, 0, "Partner GmbH", "", "DE", "", "", "", "", "DE123456789", "", "", "", "", "", "")
        PvnDeklaracijuTests.Dokuments(New Date(2021, 3, 20), Partneris, "1", 132, 300D)
        PvnDeklaracijuTests.Dokuments(New Date(2021, 3, 25), Partneris, "1", 150, 400D, 240, 84D)
        Dim Pvn2 As PvnPielikumaForma = Global.Welvadex.My.MyProject.Forms.frmpvn2v01
        Dim Pvn1II As PvnPielikumaForma = Global.Welvadex.My.MyProject.Forms.frmpvn36
        Paradit(Pvn2)
        ' Pvn1II gets the same MDI parent that Paradit gave Pvn2, so both annexes live in one
        ' parent window.
        Pvn1II.MdiParent = Pvn2.MdiParent
        For Each frm In {Pvn2, Pvn1II}
            Paradit(frm)
            frm.ComboBox1.Text = "2021"
            frm.ComboBox2.SelectedIndex = 2
            frm.Command1.PerformClick()
        Next
        ' The partner's VAT number is split into its country code and the remaining digits.
        Assert.Equal({"DE", "123456789"}, {Pvn2.IGrid1.Cells(0, "ValstsKods").Value, Pvn2.IGrid1.Cells(0, "PvnNr").Value})
        Assert.Equal(300D, CDec(Pvn2.IGrid1.Cells(0, "Summa").Value))
        Assert.Equal(84D, CDec(Pvn1II.IGrid1.Cells(0, "5").Value))
        Assert.Contains(Drukat(Pvn2.Drukat(0))(0).Lines(), Function(l) l.SequenceEqual({"DE", "123456789", Summa(300D)}))

        ' April has no documents: the annex empties and prints with no rows.
        Pvn1II.ComboBox2.SelectedIndex = 3
        ' Recalculating for a month without documents must clear the rows left from the previous
        ' period.
        Pvn1II.Command1.PerformClick()
        Assert.Equal(0, Pvn1II.IGrid1.Rows.Count)
        Dim Lapas = Drukat(Pvn1II.Drukat(0))
        Assert.Single(Lapas)
        ' With no rows the detail box is absent, and the total line still prints with zero sums.
        Assert.DoesNotContain(Lapas(0).Items, Function(i) i.Control.Name = "DataBoxTwo")
        Assert.Contains(Lapas(0).Lines(), Function(l) l.SequenceEqual({"Kopā:", "0.00", "0.00"}))
    End Sub
End Class
