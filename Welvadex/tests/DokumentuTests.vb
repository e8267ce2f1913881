Imports GrapeCity.ActiveReports.Export.Xml.Section

''' <summary>
''' Clients, cash orders and invoices through their screens (the program's own instances, which their
''' prints read), the posting in Hrono/HronoGram/Hronopaligs, reversal, and LsTx.
''' </summary>
Public Class DokumentuTests
    Implements IDisposable

    ''' <summary>
    ''' These are the program's default form instances, the same objects its prints read.
    ''' </summary>
    Private ReadOnly Formas As Welvadex.My.MyProject.MyForms = Welvadex.My.MyProject.Forms

    Public Sub New()
        ' Each test starts from a new database and a company name, which the envelope print is
        ' later checked for.
        TestaDatubaze.Jauna()
        SetAtslega("Company", "Mana firma")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is copied first, since closing a form removes it from OpenForms while the loop
        ' would still be enumerating it.
        For Each frm In Application.OpenForms.Cast(Of Form).ToList()
            frm.Close()
        Next
    End Sub

    ''' <summary>The text of the report last shown in PrePrintForm, as its text export writes it.</summary>
    Private Shared Function Izdruka() As String
        ' The last PrePrintForm among frmMain's MDI children is the preview opened most recently.
        Dim frm As PrePrintForm = Welvadex.My.MyProject.Forms.frmMain.MdiChildren.OfType(Of PrePrintForm)().Last()
        Dim Fails As String = IO.Path.GetTempFileName()
        Using Eksports As New TextExport
            Eksports.Export(frm.Viewer1.Document, Fails)
        End Using
        ' The preview is closed so that the next call to Izdruka does not find it again as the
        ' last one.
        frm.Close()
        Izdruka = IO.File.ReadAllText(Fails)
        IO.File.Delete(Fails)
    End Function

    Private Shared Function Tabula(ByVal Sql As String) As DataRow()
        Return Zalktis_DAL.DAL.GetDataTable("Tests", Sql).Rows.Cast(Of DataRow).ToArray()
    End Function

    Private Shared Function Klients(ByVal Uzvards As String) As Integer
        ' The fixed registration number 40003000001 is the one the cash order print is checked
        ' for; the returned value is used as a document's client in KlientuArDokumentiemNedzes.
        Return AddKlients("Tests", 0, 1, 0, Uzvards, "", "LV", "LV-1010", "Rīga", "Brīvības iela 1", "40003000001", "LV40003000001", "", "", "", "", "", "")
    End Function

    Private Shared Sub Izvelet(ByVal Combo As ComboBox, ByVal Teksts As String)
        ' FindStringExact gives -1 for a missing text, so a misspelt name clears the selection
        ' instead of throwing, and the test fails later at an assert.
        Combo.SelectedIndex = Combo.FindStringExact(Teksts)
    End Sub

    <Fact>
    Public Sub KlientuKartitesSaglabajasSarakstaUnAploksne()
        Dim Karte As frmklients = Formas.frmklients
        Karte.Show()
        ' Each entry is type|surname|first name|street|city|postcode|VAT number; only the legal
        ' person has a VAT number.
        For Each k In {"Juridiska persona|SIA Koks||Brīvības iela 1|Rīga|LV-1010|LV40003000001", "Fiziska persona|Bērziņš|Jānis|Lāčplēša iela 5|Cēsis|LV-4101|",
                       "Darbinieks|Ozola|Anna|Meža iela 3|Sigulda|LV-2150|"}
            Dim v = k.Split("|"c)
            ' Atvert(0) opens an empty card before each client is entered.
            Karte.Atvert(0)
            Izvelet(Karte.ComboBox1, v(0))
            Karte.TextBox0.Text = v(1) : Karte.TextBox2.Text = v(2) : Karte.Text7.Text = v(3) : Karte.Text1.Text = v(4)
            Karte.IGrid2.Cells(0, "PastsID").Value = v(5)
            Karte.IGrid2.Cells(0, "PVN").Value = v(6)
            Karte.Command1.PerformClick()
        Next
        ' The type codes 1 to 3 follow the combo's order, and the persons' empty VAT number leaves
        ' a trailing space.
        Assert.Equal({"1 SIA Koks LV40003000001", "2 Bērziņš ", "3 Ozola "}, Tabula("SELECT Tips, Uzvards, PVN FROM Klients ORDER BY KlientsID").Select(Function(r) r("Tips") & " " & r("Uzvards") & " " & r("PVN")))

        ' Command2 prints the envelope of the client still on the card, the last one entered:
        ' first name, then surname, then the address, on separate lines.
        Karte.Command2.PerformClick()
        Assert.Contains("Anna Ozola" & vbCrLf & "Meža iela 3" & vbCrLf & "Sigulda" & vbCrLf & "LV-2150", Izdruka())

        Dim Saraksts As frmKlientu_sar = Formas.frmKlientu_sar
        Saraksts.Show()
        ' The list is sorted by displayed name rather than by id, so the company is in row 2.
        Assert.Equal({"Bērziņš Jānis", "Ozola Anna", "SIA Koks"}, Saraksts.IGrid1.Rows.Cast(Of TenTec.Windows.iGridLib.iGRow).Select(Function(r) r.Cells(1).Text))
        Assert.Equal("Darbinieks", Saraksts.IGrid1.Cells(1, "Tips").Text)
        ' Command4 prints the selected row's envelope, which also carries the company name set in
        ' the constructor.
        Saraksts.IGrid1.CurRow = Saraksts.IGrid1.Rows(2)
        Saraksts.Command4.PerformClick()
        Dim Aploksne As String = Izdruka()
        Assert.Contains("SIA Koks", Aploksne)
        Assert.Contains("Brīvības iela 1", Aploksne)
        Assert.Contains("Mana firma", Aploksne)
    End Sub

    <Fact>
    Public Sub KlientuArDokumentiemNedzes()
        Dim Datums As Date = #3/1/2024#
        ' Only SIA Koks gets a document, so only SIA Egle can be deleted.
        AddHrono(0, 1, Datums, Datums, 1, 0, "", "", "", Klients("SIA Koks"), "", "", "EUR")
        Klients("SIA Egle")
        Dim Saraksts As frmKlientu_sar = Formas.frmKlientu_sar
        Saraksts.Show()
        ' In the sorted list SIA Egle is row 0 and SIA Koks row 1; "OK" answers the refusal for
        ' row 1, and "Yes" confirms the deletion for row 0.
        Using Dialogs As New Dialogi("OK", "Yes")
            For Each Rinda In {1, 0}
                Saraksts.IGrid1.CurRow = Saraksts.IGrid1.Rows(Rinda)
                Saraksts.Command3.PerformClick()
            Next
            Assert.Contains("Klientam ir dokumenti, to nevar dzēst!", Dialogs.Teksti(0))
            Assert.Contains("Dzēst klientu SIA Egle?", Dialogs.Teksti(1))
        End Using
        Assert.Equal({"SIA Koks"}, Saraksts.IGrid1.Rows.Cast(Of TenTec.Windows.iGridLib.iGRow).Select(Function(r) r.Cells(1).Text))
        Assert.Equal({"SIA Koks"}, Tabula("SELECT Uzvards FROM Klients").Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub KasesOrderiGramatojasUnDrukajasAbosVeidos()
        Klients("SIA Koks")
        Dim Ienem As frmienemieraksts = Formas.frmienemieraksts
        Ienem.Show()
        ' Each order is a flat list of triplets (income type, VAT mode, amount): the first order
        ' has one row of 12.34, the second two rows of 100 and 21.
        For Each Rindas In {({14, 0, 12.34D}), ({14, 110, 100D, 14, 210, 21D})}
            Ienem.Command7.PerformClick()
            Ienem.DateTimePicker1.Value = #2/1/2024#
            Izvelet(Ienem.ComboBox2, "SIA Koks")
            Ienem.TextBox3.Text = "Par precēm"
            Ienem.TextBox5.Text = "čeks"
            ' Stepping by 3 walks the triplets; i \ 3 is the grid row, and Command1 adds a row
            ' before every row after the first.
            For i = 0 To Rindas.Length - 1 Step 3
                If i > 0 Then Ienem.Command1.PerformClick()
                Ienem.IGrid1.Cells(i \ 3, "1").Value = CInt(Rindas(i))
                Ienem.IGrid1.Cells(i \ 3, "2").Value = CInt(Rindas(i + 1))
                Ienem.IGrid1.Cells(i \ 3, "SummaValutaa").Value = Rindas(i + 2)
            Next
            Ienem.Command3.PerformClick()
            Assert.Equal("Grāmatots", Ienem.Statuss.Text)
        Next
        ' Label8.Tag holds the total of the order on screen, here 100 + 21 = 121.
        Assert.Equal(121D, Ienem.Label8.Tag)
        Ienem.Command4.PerformClick()
        Dim Orderis As String = Izdruka()
        Assert.Contains("Kases ieņēmumu orderis Nr.  2", Orderis)
        ' The sum in words uses LVL in this setup, whereas GalvenieParametriNonakOrderaIzdruka
        ' gets EUR after setting the main parameters.
        Assert.Contains("(121.00 LVL) Viens simts divdesmit viens LVL 0 santīmi", Orderis)
        Assert.Contains("52 PVN ar standartlikmi apliekamiem darījumiem", Orderis)
        Assert.Contains("40003000001", Orderis)
        ' The second print form shows the income-type texts and the total in figures.
        Ienem.ComboBox3.SelectedIndex = 1
        Ienem.Command4.PerformClick()
        Orderis = Izdruka()
        Assert.Contains("Kases ieņēmumu orderis", Orderis)
        Assert.Contains("Ieņēmumi no citiem saimnieciskās darbības veidiem 41 Ar PVN standartlikmi apliekamie darījumi", Orderis)
        Assert.Contains("121.00", Orderis)

        Dim Izdev As frmizdevieraksts = Formas.frmizdevieraksts
        Izdev.Show()
        Izdev.DateTimePicker1.Value = #2/3/2024#
        Izvelet(Izdev.ComboBox2, "SIA Koks")
        Izdev.IGrid1.Cells(0, "1").Value = 20
        Izdev.IGrid1.Cells(0, "SummaValutaa").Value = 1012.5D
        Izdev.Command3.PerformClick()
        Izdev.Command4.PerformClick()
        Assert.Contains("(1012.50 LVL) Viens tūkstotis divpadsmit LVL 50 santīms(i)", Izdruka())
        Izdev.ComboBox3.SelectedIndex = 1
        Izdev.Command4.PerformClick()
        ' The second form writes the amount with a thousands separator.
        Assert.Contains("1,012.50", Izdruka())

        ' GadaID and DokNumurs both run 1 to 3 across income and expense orders; every DokDatums
        ' is stored at 15:00, and the expense order has no Pamatojums.
        Assert.Equal({"1 1 1 1 2024-02-01 15:00 SIA Koks Par precēm LVL", "2 1 1 2 2024-02-01 15:00 SIA Koks Par precēm LVL", "3 1 1 3 2024-02-03 15:00 SIA Koks  LVL"},
                     Tabula("SELECT * FROM Hrono, Klients WHERE DokKlientsID = KlientsID ORDER BY HronoID").Select(Function(r) r("GadaID") & " " & r("Kontets") & " " & r("DokTips") & " " & r("DokNumurs") & " " &
                                                                                                                        CDate(r("DokDatums")).ToString("yyyy-MM-dd HH:mm") & " " & r("Uzvards") & " " & r("Pamatojums") & " " & r("Valuta")))
        ' HronoGram holds one row per grid row; the expense row has type 20 and VAT mode 0.
        Assert.Equal({"1 12.34 14 0", "2 100 14 110", "2 21 14 210", "3 1012.5 20 0"}, Tabula("SELECT * FROM HronoGram ORDER BY HronoGramID").Select(Function(r) r("HronoID") & " " & CDec(r("SummaValutaa")).ToString("0.##", Globalization.CultureInfo.InvariantCulture) & " " & r("IenemIzdevTips") & " " & r("PVNRezims")))
        ' Dokumentaveids is 1 for income orders and 2 for expense orders, and only the income
        ' orders carry the attachment text.
        Assert.Equal({"1 1 čeks", "2 1 čeks", "3 2 "}, Tabula("SELECT * FROM Hronopaligs ORDER BY HronoID").Select(Function(r) r("HronoID") & " " & r("Dokumentaveids") & " " & r("Kasepielikums")))
    End Sub

    ''' <summary>The order's texts whose style names no font size print at 10 pt.</summary>
    <Fact>
    Public Sub OrderaTekstiBezFontaIzmeraIr10pt()
        Klients("SIA Koks")
        Dim Ienem As frmienemieraksts = Formas.frmienemieraksts
        Ienem.Show()
        Izvelet(Ienem.ComboBox2, "SIA Koks")
        Ienem.IGrid1.Cells(0, "SummaValutaa").Value = 5D
        Ienem.Command3.PerformClick()
        Ienem.Command4.PerformClick()
        ' Items on the first page of the newest preview are looked up by control name.
        Dim Lapa = Formas.frmMain.MdiChildren.OfType(Of PrePrintForm)().Last().Viewer1.Document.Pages(0)
        ' Label8 is the sum in words, Label19 the client, Label24 a column header ("text-align: right").
        Assert.Equal({10.0F, 10.0F, 10.0F}, {"Label8", "Label19", "Label24"}.Select(Function(n) Lapa.Items.Single(Function(i) i.Control.Name = n).FontSize()))
    End Sub

    <Fact>
    Public Sub GalvenieParametriNonakOrderaIzdruka()
        ' The twenty answers go, in order, to the twenty dialogs of the main-parameters menu item;
        ' the count below proves none was left over or missing.
        Using d As New Dialogi("SIA Parametri", "40003999999", "LV40003999999", "Skolas iela 2", "Valmiera", "LV-4201", "64000000", "Ieva Liepa", "Valdes locekle",
                               "Rita Kalna", "Grāmatvede", "0", "Banka", "HABALV22", "LV00HABA0000000000000", "0940201", "Valmieras", "36", "2024/01/31", "EUR")
            Formas.frmMain.mnuUzstadijumi.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Galvenie parametri").PerformClick()
            Assert.Equal(20, d.Teksti.Count)
            ' The first dialog shows the current company name as its prompt's value.
            Assert.Equal("Galvenie parametri: Uzņēmuma nosaukums: Mana firma", d.Teksti(0))
        End Using
        ' The answer "EUR" is stored as BilancesValuta_1 and "36" as RiskaNodeva.
        Assert.Equal({"EUR", "36"}, {GetAtslega("BilancesValuta_1"), GetAtslega("RiskaNodeva")})
        Klients("SIA Koks")
        Dim Ienem As frmienemieraksts = Formas.frmienemieraksts
        Ienem.Show()
        Ienem.DateTimePicker1.Value = #2/1/2024#
        Izvelet(Ienem.ComboBox2, "SIA Koks")
        Ienem.IGrid1.Cells(0, "SummaValutaa").Value = 12.34D
        Ienem.Command3.PerformClick()
        Ienem.Command4.PerformClick()
        Dim Orderis As String = Izdruka()
        ' The address prints as street, city and postcode joined by commas, and the sum in words
        ' now uses EUR and centi.
        Assert.All({"SIA Parametri", "40003999999", "Skolas iela 2, Valmiera, LV-4201", "(12.34 EUR) Divpadsmit EUR 34 centi"}, Sub(t) Assert.Contains(t, Orderis))
    End Sub

    <Fact>
    Public Sub RekinsArTrimRindamGramatojasUnDrukajas()
        Klients("SIA Koks")
        Dim Rekins As frmrekins = Formas.frmrekins
        Rekins.Show()
        ' The five answers go in order to the dialogs that Command8 opens; the three texts
        ' reappear on the print.
        Using Dialogs As New Dialogi("2", "Paldies!", "Izsniedza", "Saņēma", "1")
            Rekins.Command8.PerformClick()
        End Using
        Rekins.DateTimePicker1.Value = #3/15/2024#
        Izvelet(Rekins.ComboBox1, "SIA Koks")
        Rekins.Combo1.Text = "AB"
        Rekins.Combo5.Text = "10 dienu laikā"
        Rekins.TB_Sanem_Vieta.Text = "Rīga"
        ' Two added rows give the three grid rows 0 to 2.
        Rekins.Command1.PerformClick()
        Rekins.Command1.PerformClick()
        For Each r In {"0|Galds|gab|2|50", "1|Krēsls|gab|4|12.5", "2|Piegāde|km|10|0.8"}
            Dim v = r.Split("|"c)
            For k = 1 To 4
                ' Columns 1 and 2 take text, and 3 and 4 take decimals; Val always reads a dot as
                ' the decimal point, so "12.5" gives 12.5 in any culture.
                Rekins.IGrid1.Cells(CInt(v(0)), CStr(k)).Value = If(k > 2, CDec(Val(v(k))), CObj(v(k)))
            Next
        Next
        Rekins.Command3.PerformClick()
        Assert.Equal("Grāmatots", Rekins.Statuss.Text)
        Assert.Equal("1", Rekins.txtFields.Text)
        ' 100 + 50 + 8 = 158 at VAT mode 110, plus a separate VAT line (Tips 1, mode 210) of 21%
        ' of 158 = 33.18.
        Assert.Equal({"Galds 2 50 100 110 21 0", "Krēsls 4 12.5 50 110 21 0", "Piegāde 10 0.8 8 110 21 0", "PVN 21% 0 0 33.18 210 21 1"},
                     Tabula("SELECT * FROM Hrono, HronoGram WHERE Hrono.HronoID = HronoGram.HronoID AND DokTips = 7 ORDER BY HronoGramID").Select(
                         Function(r) r("Teksts") & " " & String.Join(" ", {r("Daudzums"), r("Cena"), r("Summa")}.Select(Function(d) CDec(d).ToString("0.##", Globalization.CultureInfo.InvariantCulture))) & " " & r("PVNRezims") & " " & r("PVNlikme") & " " & r("Tips")))

        ' Command7 empties the form, and Command6 reopens the invoice through a dialog whose list
        ' item is date, series, number and client.
        Rekins.Command7.PerformClick()
        Using Dialogs As New Dialogi("15.03.2024  AB 1  SIA Koks")
            Rekins.Command6.PerformClick()
        End Using
        Assert.Equal({"Galds", "Krēsls", "Piegāde"}, Rekins.IGrid1.Rows.Cast(Of TenTec.Windows.iGridLib.iGRow).Select(Function(r) r.Cells("1").Text))
        ' The total is 158 + 33.18 = 191.18.
        Assert.Equal(191.18D, Rekins.IGrid2.Cells(2, 1).Value)
        Rekins.Command4.PerformClick()
        Dim Izdrukats As String = Izdruka()
        Assert.All({"Rēķins Nr.", "AB 1", "SIA Koks", "Galds", "Krēsls", "Piegāde", "158.00", "33.18", "191.18", "Izsniegšanas vieta: Rīga", "10 dienu laikā",
                    "Viens simts deviņdesmit viens euro 18 centi", "Paldies!", "Izsniedza", "Saņēma"}, Sub(Teksts) Assert.Contains(Teksts, Izdrukats))
        Assert.DoesNotContain("Saņemšanas vieta", Izdrukats)
    End Sub

    <Fact>
    Public Sub StornetsDokumentsIrAtzimets()
        Dim ID As Integer = Klients("SIA Koks")
        Dim Ienem As frmienemieraksts = Formas.frmienemieraksts
        Ienem.Show()
        Izvelet(Ienem.ComboBox2, "SIA Koks")
        Ienem.IGrid1.Cells(0, "SummaValutaa").Value = 5D
        Ienem.Command3.PerformClick()
        ' The id is kept because reversing the document resets HronoID to 0.
        Dim HronoID As Integer = Ienem.HronoID
        Assert.True(Ienem.Command5.Enabled)
        ' "Yes" confirms the reversal, and "OK" closes the completion message.
        Using Dialogs As New Dialogi("Yes", "OK")
            Ienem.Command5.PerformClick()
            Assert.Contains("Stornēšana ir pabeigta !", Dialogs.Teksti.Last)
        End Using
        Assert.Equal("Stornēts", Ienem.Statuss.Text)
        Assert.Equal(0, Ienem.HronoID)
        ' After reversal the Hrono row stays with Kontets 2, its HronoGram rows are deleted, and
        ' Log gets one row with operation 3 and sum 0.
        Assert.Equal(2, CInt(Tabula("SELECT Kontets FROM Hrono")(0)(0)))
        Assert.Empty(Tabula("SELECT * FROM HronoGram"))
        Assert.Equal(HronoID & " 3 0", String.Join(" ", Tabula("SELECT HronoID, Operacija, OpSummaLVL FROM Log")(0).ItemArray))
        ' Reopening reads the reversed status back and disables Command5, so the document cannot
        ' be reversed twice.
        Ienem.Atvert(HronoID)
        Assert.Equal("Stornēts", Ienem.Statuss.Text)
        Assert.False(Ienem.Command5.Enabled)
    End Sub

    <Fact>
    Public Sub OrderisBezKlientaUnSlegtaPeriodaNetiekGramatots()
        Klients("SIA Koks")
        ' With the period closed up to 2024/12/31, a posting dated 30 Dec 2024 is refused and one
        ' dated 1 Jan 2025 goes through.
        SetAtslega("Beigbilance", "2024/12/31")
        Dim Izdev As frmizdevieraksts = Formas.frmizdevieraksts
        Izdev.Show()
        Izdev.IGrid1.Cells(0, "SummaValutaa").Value = 5D
        ' The first Command3 runs without a client and the second with a blocked date; each gets
        ' one message.
        Using Dialogs As New Dialogi("OK", "OK")
            Izdev.Command3.PerformClick()
            Izvelet(Izdev.ComboBox2, "SIA Koks")
            Izdev.DateTimePicker1.Value = #12/30/2024#
            Izdev.Command3.PerformClick()
            Assert.Equal(2, Dialogs.Teksti.Count)
            Assert.Contains("Nav izvēlēts klients!", Dialogs.Teksti(0))
            Assert.Contains("Nav iespējams iegrāmatojums noblokētā laika periodā.", Dialogs.Teksti(1))
        End Using
        Assert.Empty(Tabula("SELECT * FROM Hrono"))
        ' No document number is assigned to the refused order.
        Assert.Equal("", Izdev.TextBox2.Text)
        Izdev.DateTimePicker1.Value = #1/1/2025#
        Izdev.Command3.PerformClick()
        Assert.Equal("Grāmatots", Izdev.Statuss.Text)
    End Sub

    <Fact>
    Public Sub AddHronoNumureKatruGaduNoViena()
        ' The dates are out of order, with a 2024 date between 2023 dates, to show that each year
        ' keeps its own counter.
        Dim Datumi As Date() = {#5/1/2023 8:30:00 AM#, #6/1/2023#, #1/2/2024#, #7/1/2023#}
        Dim ID As New List(Of Integer)
        For Each d In Datumi
            ID.Add(AddHrono(0, 1, d, d, 1, 0, "Orderis", "", "", 1, "", "", "EUR"))
        Next
        ' GadaID restarts at 1 for 2024, while 2023 goes on to 3; IerDatums is stored at 15:00
        ' even for the 8:30 input.
        Assert.Equal({"1 2023-05-01 15:00", "2 2023-06-01 15:00", "1 2024-01-02 15:00", "3 2023-07-01 15:00"},
                     Tabula("SELECT GadaID, IerDatums FROM Hrono ORDER BY HronoID").Select(Function(r) r(0) & " " & CDate(r(1)).ToString("yyyy-MM-dd HH:mm")))
        ' The key named by the year holds the last number used in that year.
        Assert.Equal("3", GetAtslega("2023"))
        ' Passing an existing id updates that row (Kontets 2, DokNumurs "5") and returns the same
        ' id, without taking a new number: GadaID stays 2 and the 2023 counter stays 3.
        Assert.Equal(ID(1), AddHrono(ID(1), 2, Datumi(1), Datumi(1), 1, 0, "Orderis", "", "5", 1, "", "", "EUR"))
        Assert.Equal("2 2 5", String.Join(" ", Tabula("SELECT GadaID, Kontets, DokNumurs FROM Hrono WHERE HronoID = " & ID(1))(0).ItemArray))
        Assert.Equal("3", GetAtslega("2023"))
    End Sub

    <Fact>
    Public Sub LsTxRakstaSummuVardiem()
        ' The cases cover zero, a fraction (7.99 gives only the whole part), teens, compound tens,
        ' hundreds, singular and plural thousands, millions and a billion; a negative amount comes
        ' back as digits.
        For Each k In {"0|Nulle", "7.99|Septiņi", "11|Vienpadsmit", "21|Divdesmit viens", "100|Viens simts", "315|Trīs simti piecpadsmit", "1001|Viens tūkstotis viens",
                       "11000|Vienpadsmit tūkstoši", "21000|Divdesmit viens tūkstotis", "2500000|Divi miljoni pieci simti tūkstoši", "1000000000|Viens miljards", "-5|-5"}
            Assert.Equal(k.Split("|"c)(1), LsTx(CDec(Val(k.Split("|"c)(0)))))
        Next
    End Sub

End Class
