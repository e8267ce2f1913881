Imports TenTec.Windows.iGridLib

''' <summary>
''' The journals and invoice lists (frmhrono, frmnorekinuzurnals, frmsaimnd, frmreksaraksti) over
''' cash orders and invoices posted as their screens post them, read from the grids and from the
''' page texts of their prints.
''' </summary>
Public Class ZurnaluTests
    Implements IDisposable

    ''' <summary>
    ''' My.Forms returns each form's shared default instance and creates a new one after the
    ''' previous instance is disposed. Dispose relies on this to give the next test fresh screens.
    ''' </summary>
    Private ReadOnly Formas As Welvadex.My.MyProject.MyForms = Welvadex.My.MyProject.Forms
    ''' <summary>
    ''' The ids of the expense order and the first invoice are kept for the tests that open or
    ''' reverse those documents.
    ''' </summary>
    Private ReadOnly Izdevumi, Rekins As Integer

    ''' <summary>
    ''' Two clients; in 2023 a receipt; in January 2024 a receipt of 100 and a payment of 30 of SIA Koks;
    ''' in February a receipt of 121 (100 + 21 VAT) and a payment of 50 (40 + 10 limited) of SIA Koks
    ''' and a receipt of 7 of SIA Egle; in March an invoice of 150 + 31.50 VAT to SIA Koks and one of 8
    ''' + 1.68 to SIA Egle.
    ''' </summary>
    Public Sub New()
        ' The receipt of 5 in 2023 lies outside every period the tests choose, yet it counts in
        ' the cash balances. Every cash order together gives 5 + 100 − 30 + 121 − 50 + 7 = 153,
        ' the balance expected for a year with no documents.
        TestaDatubaze.Jauna()
        SetAtslega("Company", "Mana firma")
        Dim Koks = AddKlients("Tests", 0, 1, 0, "SIA Koks", "", "LV", "LV-1010", "Rīga", "Brīvības iela 1", "40003000001", "", "", "", "", "", "", "")
        Dim Egle = AddKlients("Tests", 0, 1, 0, "SIA Egle", "", "LV", "LV-1010", "Rīga", "Meža iela 2", "40003000002", "", "", "", "", "", "", "")
        Orderis(IenemumuOrderis, #12/30/2023#, Koks, "Iepriekšējais gads", 13, 0, 5D)
        Orderis(IenemumuOrderis, #1/15/2024#, Koks, "Avanss", 14, 0, 100D)
        Orderis(IzdevumuOrderis, #1/20/2024#, Koks, "Atmaksa", 20, 0, 30D)
        Orderis(IenemumuOrderis, #2/1/2024#, Koks, "Par precēm", 14, 110, 100D, 14, 210, 21D)
        Izdevumi = Orderis(IzdevumuOrderis, #2/3/2024#, Koks, "Īre", 20, 0, 40D, 201, 0, 10D)
        Orderis(IenemumuOrderis, #2/5/2024#, Egle, "Pakalpojumi", 16, 0, 7D)
        Rekins = Rekinu(#3/15/2024#, Koks, "1", "Galds|2|50", "Krēsls|4|12.5")
        Rekinu(#3/20/2024#, Egle, "2", "Piegāde|10|0.8")
    End Sub

    ''' <summary>Ends the screens, the document screens that a journal opened among them, so that the next test gets new ones.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm In Application.OpenForms.Cast(Of Form).Concat(Formas.frmMain.MdiChildren).Distinct().ToList()
            frm.Dispose()
        Next
    End Sub

    ''' <summary>A cash order as KasesOrderis posts it; Rindas are journal column, VAT mode and amount in turn.</summary>
    Private Shared Function Orderis(ByVal Veids As Integer, ByVal Datums As Date, ByVal KlientsID As Integer, ByVal Pamatojums As String, ParamArray Rindas() As Decimal) As Integer
        Dim Nr As String = CStr(Val(GetAtslega(CStr(Datums.Year))) + 1)
        Dim ID As Integer = AddHrono(0, 1, Datums, Datums, 1, 0, If(Veids = IenemumuOrderis, "Kases ieņēmumu orderis", "Kases izdevumu orderis"), "", Nr, KlientsID, Pamatojums, "", BilancesValuta)
        ' Rindas is read in steps of three: journal column, VAT mode and amount. A length that is
        ' not a multiple of three indexes past the end and throws.
        For i = 0 To Rindas.Length - 1 Step 3
            ' The same amount goes into both amount arguments, and the journal column and VAT mode
            ' come from the triple.
            AddHronoGram(0, ID, Rindas(i + 2), Rindas(i + 2), Rindas(i), Rindas(i + 1), "", "", 0, 0, -1, 0)
        Next
        AddHronopaligs(ID, Veids, "", "", "", "", 0, 0, "", "", "", "", "", "", 0)
        Return ID
    End Function

    ''' <summary>An invoice of series AB at 21 % VAT as frmrekins posts it; each line is "name|quantity|price".</summary>
    Private Shared Function Rekinu(ByVal Datums As Date, ByVal KlientsID As Integer, ByVal Numurs As String, ParamArray Rindas() As String) As Integer
        Dim ID As Integer = AddHrono(0, 1, Datums, Datums, 7, 0, "Rēķins", "AB", Numurs, KlientsID, "", "", BilancesValuta)
        Dim Summa As Decimal = 0
        For Each r In Rindas.Select(Function(x) x.Split("|"c))
            ' Val always parses with a dot as the decimal separator, so "12.5" reads as twelve and
            ' a half in any culture.
            Dim Daudzums As Decimal = Val(r(1)), Cena As Decimal = Val(r(2))
            AddHronoGram(0, ID, Daudzums * Cena, Daudzums * Cena, 0, 110, r(0), "gab", Daudzums, Cena, 21, 0)
            Summa += Daudzums * Cena
        Next
        ' The VAT line is 21 % of the net total rounded by Apalot: 150 × 0.21 = 31.50 for SIA Koks
        ' and 8 × 0.21 = 1.68 for SIA Egle.
        AddHronoGram(0, ID, Apalot(Summa * 0.21D), Apalot(Summa * 0.21D), 0, 210, "PVN 21%", "", 0, 0, 21, 1)
        AddHronopaligs(ID, 7, "", "", "", "", 0, 0, "", "", "", "", "", "", 0)
        Return ID
    End Function

    ''' <summary>The texts printed on the pages of the report last shown in PrePrintForm, which is then closed.</summary>
    Private Function Izdruka() As List(Of String)
        Dim frm As PrePrintForm = Formas.frmMain.MdiChildren.OfType(Of PrePrintForm)().Last()
        ' The item texts of all pages are flattened in page order. The preview is closed only
        ' after they have been copied into the list.
        Izdruka = frm.Viewer1.Document.Pages.SelectMany(Function(p) p.Items).Select(Function(i) i.Text).ToList()
        frm.Close()
    End Function

    ''' <summary>Prints with a screen's button; any error dialog is closed and kept in Kludas.</summary>
    Private Function Drukat(ByVal Poga As Button, Optional ByVal Kludas As List(Of String) = Nothing) As List(Of String)
        Using Dialogs As New Dialogi()
            Poga.PerformClick()
            ' Without a list, the dialog texts are discarded, but the dialogs are still answered
            ' and closed.
            Kludas?.AddRange(Dialogs.Teksti)
        End Using
        Return Izdruka()
    End Function

    Private Shared Function Kolonna(ByVal Grid As iGrid, ByVal Kol As String) As String()
        ' Returns the text of the named cell for each row, in the grid's row order.
        Return Grid.Rows.Cast(Of iGRow).Select(Function(r) r.Cells(Kol).Text).ToArray()
    End Function

    ''' <summary>frmhrono with February and March 2024 chosen.</summary>
    Private Function Hronologiskais() As frmhrono
        Hronologiskais = Formas.frmhrono
        Hronologiskais.Show()
        Hronologiskais.DateTimePicker1.Value = #2/1/2024#
        Hronologiskais.DateTimePicker2.Value = #3/31/2024#
        ' The February-to-March period leaves out the January and 2023 orders.
        Hronologiskais.Command1.PerformClick()
    End Function

    <Fact>
    Public Sub HronologiskaisZurnalsAtlasaSummeUnDruka()
        Dim frm As frmhrono = Hronologiskais()
        Assert.Equal({"01.02.2024 14 110 100.00 SIA Koks", "01.02.2024 14 210 21.00 SIA Koks", "03.02.2024 20 0 40.00 SIA Koks", "03.02.2024 201 0 10.00 SIA Koks",
                      "05.02.2024 16 0 7.00 SIA Egle", "15.03.2024 0 110 150.00 SIA Koks", "15.03.2024 0 210 31.50 SIA Koks", "20.03.2024 0 110 8.00 SIA Egle", "20.03.2024 0 210 1.68 SIA Egle"},
                     frm.IGrid1.Rows.Cast(Of iGRow).Select(Function(r) String.Join(" ", r.Cells("1").Text, r.Cells("5").Value, r.Cells("6").Value, r.Cells("SummaValutaa").Text, r.Cells("3").Text)))
        ' 100 + 21 + 40 + 10 + 7 + 150 + 31.50 + 8 + 1.68 = 369.18.
        Assert.Equal("369.18", frm.Kopsumma.Text)
        Dim Lapas = Drukat(frm.Command2)
        Assert.All({"Hronoloģiskais žurnāls", "Atlase: laika periodā no 01.02.2024 līdz 31.03.2024; klients: <visi>; dokumenti: <visi>", "Mana firma", "01.02.2024",
                    "Kases ieņēmumu orderis", "Ieņēmumi no citiem saimnieciskās darbības veidiem", "Izdevumi, kas saistīti ar citiem saimnieciskās darbības veidiem (ierobežotā apmērā)",
                    "52 PVN ar standartlikmi apliekamiem darījumiem", "AB1", "Par precēm", "31.50", "SIA Egle", "369.18"}, Sub(Teksts) Assert.Contains(Teksts, Lapas))

        ' Each entry holds the client, the Combo3 index, the filter text, the expected dates and
        ' the total. SIA Egle gives 7 + 8 + 1.68 = 16.68. Index 2 leaves only the expense order's
        ' 40 + 10. The text "precēm" leaves the receipt's 100 + 21.
        For Each Atlase In {"SIA Egle|0||05.02.2024 20.03.2024 20.03.2024|16.68", "<visi>|2||03.02.2024 03.02.2024|50.00", "<visi>|0|precēm|01.02.2024 01.02.2024|121.00"}
            Dim v = Atlase.Split("|"c)
            frm.Combo1.SelectedIndex = frm.Combo1.FindStringExact(v(0))
            frm.Combo3.SelectedIndex = CInt(v(1))
            frm.TextBox1.Text = v(2)
            frm.Command1.PerformClick()
            Assert.Equal(v(3), String.Join(" ", Kolonna(frm.IGrid1, "1")))
            Assert.Equal(v(4), frm.Kopsumma.Text)
        Next
    End Sub

    <Fact>
    Public Sub HronologiskaisZurnalsAtverDokumentuUnStorne()
        Dim frm As frmhrono = Hronologiskais()
        ' Row 5 is the first line of the SIA Koks invoice, so Command3 opens it in frmrekins.
        frm.IGrid1.CurRow = frm.IGrid1.Rows(5)
        frm.Command3.PerformClick()
        Assert.Equal(Rekins, Formas.frmrekins.HronoID)
        Assert.Equal({"Galds", "Krēsls"}, Kolonna(Formas.frmrekins.IGrid1, "1"))

        ' Row 2 is the first line of the February expense order whose id is kept in Izdevumi.
        frm.IGrid1.CurRow = frm.IGrid1.Rows(2)
        Using Dialogs As New Dialogi("Yes", "OK")
            frm.Command4.PerformClick()
            Assert.Contains("Stornēt šo dokumentu?", Dialogs.Teksti(0))
            Assert.Contains("Stornēšana ir pabeigta !", Dialogs.Teksti(1))
        End Using
        Assert.Equal(2, CInt(Zalktis_DAL.DAL.SelectScalar("Tests", "SELECT Kontets FROM Hrono WHERE HronoID = " & Izdevumi)))
        Assert.Equal("Kases izdevumu orderis (stornēts) 0.00", frm.IGrid1.Cells(2, "7").Text & " " & frm.IGrid1.Cells(2, "SummaValutaa").Text)
        ' After reversal the order's two lines show as one row with 0.00, so the row count drops
        ' from 9 to 8 and the total drops by 50 to 319.18.
        Assert.Equal(8, frm.IGrid1.Rows.Count)
        Assert.Equal("319.18", frm.Kopsumma.Text)
        frm.IGrid1.CurRow = frm.IGrid1.Rows(2)
        frm.Command3.PerformClick()
        Assert.Equal("Stornēts", Formas.frmizdevieraksts.Statuss.Text)
    End Sub

    <Fact>
    Public Sub NorekinuZurnalsRadaKlientaPeriodaAtlikumus()
        Dim frm As frmnorekinuzurnals = Formas.frmnorekinuzurnals
        frm.Show()
        frm.ComboBox1.SelectedIndex = frm.ComboBox1.FindStringExact("SIA Koks")
        frm.DateTimePicker1.Value = #2/1/2024#
        frm.DateTimePicker2.Value = #2/29/2024#
        ' For SIA Koks in February the opening balance is 5 + 100 − 30 = 75 and the closing
        ' balance is 75 + 121 − 50 = 146.
        frm.Command1.PerformClick()
        Assert.Equal({"01.02.2024 Par precēm 121.00 ", "03.02.2024 Īre  50.00"},
                     frm.IGrid1.Rows.Cast(Of iGRow).Select(Function(r) String.Join(" ", r.Cells("Datums").Text, r.Cells("Pamatojums").Text, r.Cells("Ienemums").Text, r.Cells("Izdevums").Text)))
        Assert.Equal("75.00", frm.TextBox1.Text)
        Assert.Equal("146.00", frm.TextBox2.Text)
        Dim Lapas = Drukat(frm.Command2)
        Assert.All({"Norēķinu žurnāls", "Atlase: laika periodā no 01.02.2024 līdz 29.02.2024; norēķinu konts: SIA Koks", "Par precēm", "121.00", "50.00", "75.00", "146.00"}, Sub(Teksts) Assert.Contains(Teksts, Lapas))
    End Sub

    <Fact>
    Public Sub NorekinuZurnalaKlientuSarakstsSakasArVisi()
        Dim frm As frmnorekinuzurnals = Formas.frmnorekinuzurnals
        frm.Show()
        ' The list starts with "<visi>" and then lists the clients by name.
        Assert.Equal({"<visi>", "SIA Egle", "SIA Koks"}, frm.ComboBox1.Items.Cast(Of String))
        frm.ComboBox1.SelectedIndex = 2
        Nospiest(frm, "ComboBox1_DropDown")
        Assert.Equal("SIA Koks", frm.ComboBox1.Text)
        frm.ComboBox1.SelectedIndex = 0
        Nospiest(frm, "ComboBox1_DropDown")
        frm.DateTimePicker1.Value = #2/1/2024#
        frm.DateTimePicker2.Value = #2/29/2024#
        frm.Command1.PerformClick()
        ' With "<visi>" the February orders of both clients appear in date order.
        Assert.Equal({"SIA Koks", "SIA Koks", "SIA Egle"}, Kolonna(frm.IGrid1, "Klients"))
    End Sub

    <Fact>
    Public Sub SaimnieciskasDarbibasZurnalsGrupeGadaAilas()
        Dim frm As frmsaimnd = Formas.frmsaimnd
        frm.Show()
        frm.DateTimePicker1.Value = #6/1/2024#
        ' Only the first picker is set. The grid holds one row per cash order of 2024 and a
        ' closing total row.
        frm.Command1.PerformClick()
        Assert.Equal({"1", "2", "3", "4", "5", ""}, Kolonna(frm.IGrid1, "0"))
        ' Column 13 totals 100 + 121 = 221. Column 23 adds the expense columns, so the February
        ' payment gives 40 + 10 = 50 and the whole year gives 30 + 50 = 80.
        Assert.Equal({"100.00", "", "121.00", "", "", "221.00"}, Kolonna(frm.IGrid1, "13"))
        Assert.Equal({"100.00", "0.00", "121.00", "0.00", "7.00", "228.00"}, Kolonna(frm.IGrid1, "17"))
        Assert.Equal({"", "30.00", "", "40.00", "", "70.00"}, Kolonna(frm.IGrid1, "19"))
        Assert.Equal({"", "", "", "10.00", "", "10.00"}, Kolonna(frm.IGrid1, "191"))
        Assert.Equal({"0.00", "30.00", "0.00", "50.00", "0.00", "80.00"}, Kolonna(frm.IGrid1, "23"))
        Dim Lapas = Drukat(frm.Command2)
        Assert.Contains("1.pielikums" & Environment.NewLine & "MK 2007.gada 20.marta ", String.Join(vbLf, Lapas))
        ' Columns 19 to 21¹ are printed as the grid's text, the others in the report's format.
        Assert.All({"221.00", "7.00", "228.00", "70", "10", "80.00"}, Sub(Teksts) Assert.Contains(Teksts, Lapas))
    End Sub

    <Fact>
    Public Sub RekinuSarakstsUnPreciStatistika()
        Dim frm As frmreksaraksti = Formas.frmreksaraksti
        frm.Show()
        frm.DateTimePicker1.Value = #3/1/2024#
        frm.DateTimePicker2.Value = #3/31/2024#
        frm.Command1.PerformClick()
        ' Cells 4 to 9 are joined: series, number, client, net amount, VAT and total, such as 150
        ' + 31.50 = 181.50.
        Assert.Equal({"AB 1 SIA Koks 150.00 31.50 181.50", "AB 2 SIA Egle 8.00 1.68 9.68"},
                     frm.IGrid1.Rows.Cast(Of iGRow).Select(Function(r) String.Join(" ", Enumerable.Range(4, 6).Select(Function(k) r.Cells(k).Text))))
        Assert.Equal("191.18", frm.Kopsumma.Text)
        Dim Lapas = Drukat(frm.Command2)
        ' 158.00 is the net sum 150 + 8, 33.18 is the VAT sum 31.50 + 1.68, 191.18 is the grand
        ' total, and 2 is the invoice count.
        Assert.All({"Rēķinu saraksts", "Atlase: KLIENTS:<visi>; Laika periodā no 01.03.2024. līdz 31.03.2024.", "15.03.2024", "181.50", "158.00", "33.18", "191.18", "2"}, Sub(Teksts) Assert.Contains(Teksts, Lapas))
        Lapas = Drukat(frm.Command3)
        Assert.All({"Rēķinu statistika", "Galds", "Krēsls", "Piegāde", "12.50", "50.00", "16.00", "191.18", "4"}, Sub(Teksts) Assert.Contains(Teksts, Lapas))

        frm.ComboBox1.SelectedIndex = frm.ComboBox1.FindStringExact("SIA Egle")
        frm.Command1.PerformClick()
        ' Choosing the client and selecting again narrows the list, and the statistics print must
        ' follow that narrowed list.
        Assert.Equal({"SIA Egle"}, Kolonna(frm.IGrid1, "Klients"))
        Lapas = Drukat(frm.Command3)
        Assert.DoesNotContain("Galds", Lapas)
        Assert.Contains("9.68", Lapas)
    End Sub

    <Fact>
    Public Sub TuksaPeriodaZurnaliIrTuksiUnDrukajas()
        ' The Dokumenti menu opens the four screens in frmMain (which loads them only while it is shown).
        For Each Izvele In {"Hronoloģiskais žurnāls", "Norēķinu žurnāls", "Saimnieciskās darbības žurnāls", "Rēķinu saraksts"}
            Formas.frmMain.mnuDokumenti.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = Izvele).PerformClick()
        Next
        ' Titles give both sequences one order, so the comparison does not depend on the order in
        ' which the MDI children were opened.
        Assert.Equal(New Form() {Formas.frmhrono, Formas.frmnorekinuzurnals, Formas.frmsaimnd, Formas.frmreksaraksti}.OrderBy(Function(f) f.Text), Formas.frmMain.MdiChildren.OrderBy(Function(f) f.Text))
        ' Disposing here drops the menu-opened instances, so the forms taken next are new default
        ' instances.
        Dispose()
        Dim Kludas As New List(Of String)
        Dim Hrono As frmhrono = Formas.frmhrono, Norekini As frmnorekinuzurnals = Formas.frmnorekinuzurnals, Saimn As frmsaimnd = Formas.frmsaimnd, Rekini As frmreksaraksti = Formas.frmreksaraksti
        For Each frm As Form In {Hrono, Norekini, Saimn, Rekini}
            frm.Show()
        Next
        ' 2030 has no documents. frmsaimnd has only one date picker.
        Hrono.DateTimePicker1.Value = #1/1/2030# : Norekini.DateTimePicker1.Value = #1/1/2030# : Rekini.DateTimePicker1.Value = #1/1/2030# : Saimn.DateTimePicker1.Value = #1/1/2030#
        Hrono.DateTimePicker2.Value = #12/31/2030# : Norekini.DateTimePicker2.Value = #12/31/2030# : Rekini.DateTimePicker2.Value = #12/31/2030#
        For Each Poga In {Hrono.Command1, Norekini.Command1, Saimn.Command1, Rekini.Command1}
            Poga.PerformClick()
        Next
        For Each Grid In {Hrono.IGrid1, Norekini.IGrid1, Saimn.IGrid1, Rekini.IGrid1}
            Assert.Equal(0, Grid.Rows.Count)
        Next
        ' With no documents in the period, the chronological and invoice totals are 0.00, while
        ' the settlement journal's opening and closing balances both equal the 153 carried from
        ' all cash orders.
        Assert.Equal("0.00 153.00 153.00 0.00", String.Join(" ", Hrono.Kopsumma.Text, Norekini.TextBox1.Text, Norekini.TextBox2.Text, Rekini.Kopsumma.Text))
        Assert.Contains("0.00", Drukat(Hrono.Command2, Kludas))
        Assert.Contains("153.00", Drukat(Norekini.Command2, Kludas))
        Assert.Contains("kopā (13.-17.aile)", Drukat(Saimn.Command2, Kludas))
        Assert.Contains("0", Drukat(Rekini.Command2, Kludas))
        Assert.Contains("Rēķinu statistika", Drukat(Rekini.Command3, Kludas))
        ' The only error reported (by Kluda's dialogs) is the licence numbers that arsaimnd2_2018 prints, which a machine without a licence lacks.
        Assert.All(Kludas, Sub(t) Assert.Contains("Formas vārds:arsaimnd2_2018", t))
    End Sub

End Class
