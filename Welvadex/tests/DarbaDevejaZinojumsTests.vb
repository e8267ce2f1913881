Imports TenTec.Windows.iGridLib

''' <summary>
''' The monthly employer report (frmalguatskaitesVSAOI, opened from frmMain's Algas menu),
''' computed from pay lists that the payroll screen calculates and from timesheets that their editor
''' saves, split by VSAOI rate group, edited, printed in each period's layout and exported for the EDS.
''' </summary>
Public Class DarbaDevejaZinojumsTests
    Inherits GalvenaLogaTests

    Public Sub New()
        SetAtslega("Company", "SIA Algas")
        SetAtslega("NMR", "LV40003000001")
        SetAtslega("Direktors", "Inese Vadītāja")
        SetAtslega("Phone", "67000000")
        SetAtslega("riskanodeva", "36")
    End Sub

    ''' <summary>An employee (a client of Tips 3) with a monthly salary (10011, in cents) or an hourly rate (10012), of a VSAOI status for the year.</summary>
    Private Overloads Shared Function Darbinieks(ByVal Uzvards As String, ByVal Vards As String, ByVal PersonasKods As String, ByVal Kods As String, ByVal Summa As String,
                                       ByVal Statuss As AlguLikmes.VSAOIpersona, ByVal Gads As Integer) As Integer
        Dim ID = AddKlients("Tests", -1, 3, 0, Uzvards, Vards, "LV", "", "", "", PersonasKods, "", "", "", "", "", "", "")
        AddKlientaNotikumsUniKlientsIDunTips("Tests", ID, New Date(Gads, 1, 1), Kods, Summa, New Date(Gads, 1, 1), 0, "", "", "", "")
        AddAlgaVSAOISTatuss(0, ID, New Date(Gads, 1, 1), New Date(Gads, 12, 31), CInt(Statuss))
        Return ID
    End Function

    ''' <summary>A new timesheet saved in its editor for the month: for each employee, in the editor's order, the hours of days 1, 2, ….</summary>
    Private Shared Sub Tabele(ByVal Menesis As Date, ByVal ParamArray Stundas As String()())
        SQLizpilde("INSERT INTO Darbatabelessaraksts (Numurs, Komentari, AprMenesis, Izversts) VALUES ('1', '', GetDate(), 0)", "Tests")
        Using frm As New frmalgastabelej1 With {.TabulaID = CInt(Zalktis_DAL.DAL.SelectScalar("Tests", "SELECT MAX(DarbatabelessarakstsID) FROM Darbatabelessaraksts"))}
            frm.Show()
            frm.DateTimePicker1.Value = Menesis
            For d = 0 To Stundas.Length - 1
                For i = 0 To Stundas(d).Length - 1
                    frm.IGrid1.Cells(d * 5, CStr(i + 1)).Value = Stundas(d)(i)
                Next
            Next
            frm.Command1.PerformClick()
        End Using
    End Sub

    ''' <summary>Makes the pay list of the month, paid on the day given, on the payroll screen and calculates it.</summary>
    Private Shared Sub Algas(ByVal AprMenesis As Date, ByVal Izmaksa As Date)
        Izvelne("Algu aprēķins")
        Dim frm = Formas.frmalguatskaites
        frm.Text1.Text = AprMenesis.ToString("yyyy/MM")
        frm.DateTimePicker3.Value = AprMenesis
        frm.DateTimePicker4.Value = Izmaksa
        frm.Command1.PerformClick()
        frm.Command2.PerformClick()
    End Sub

    ''' <summary>Opens the report from the Algas menu and calculates the month with hours from nowhere (0), the pay list (1) or the timesheet (2).</summary>
    Private Shared Function Zinojums(ByVal Menesis As Date, ByVal Stundas As Integer) As frmalguatskaitesVSAOI
        Izvelne("Darba devēja ziņojums")
        Dim frm = Formas.frmalguatskaitesVSAOI
        Aprekinat(frm, Menesis, Stundas)
        Return frm
    End Function

    Private Shared Sub Aprekinat(ByVal frm As frmalguatskaitesVSAOI, ByVal Menesis As Date, ByVal Stundas As Integer)
        frm.DateTimePicker1.Value = Menesis
        frm.ComboBox1.SelectedIndex = Stundas
        frm.Command1.PerformClick()
    End Sub

    ''' <summary>
    ''' March 2023, paid on the 31st: Jānis Bērziņš, a pensioner, at 8.50 an hour with 8 hours on days
    ''' 1–3 of the timesheet, and Anna Ozola at the general rates on 1500.00 a month with 6 hours on days
    ''' 1–10; the report computed from the pay list.
    ''' </summary>
    Private Shared Function Marts() As frmalguatskaitesVSAOI
        Darbinieks("Bērziņš", "Jānis", "020290-23456", "10012", "85000", AlguLikmes.VSAOIpersona.Pensionārs, 2023)
        Darbinieks("Ozola", "Anna", "010180-12345", "10011", "150000", AlguLikmes.VSAOIpersona.Vispārējais, 2023)
        Tabele(#3/1/2023#, {"8", "8", "8"}, Enumerable.Repeat("6", 10).ToArray())
        Algas(#3/1/2023#, #3/31/2023#)
        Return Zinojums(#3/1/2023#, 1)
    End Function

    ''' <summary>The lines of the print that Drukāt shows in the preview (an MDI child of frmMain), each line's texts joined by "|".</summary>
    Private Shared Function Druka(ByVal frm As frmalguatskaitesVSAOI) As String()
        For Each f In Formas.frmMain.MdiChildren.OfType(Of PrePrintForm).ToList()
            f.Close()
        Next
        frm.DrukātToolStripMenuItem.PerformClick()
        Return Formas.frmMain.MdiChildren.OfType(Of PrePrintForm).Single().Viewer1.Document.Pages.SelectMany(Function(p) p.Lines()).Select(Function(l) String.Join("|", l)).ToArray()
    End Function

    ''' <summary>Exports the month with the EDS menu item into a new file, confirming each step; the file read back.</summary>
    Private Shared Function Eksports(ByVal frm As frmalguatskaitesVSAOI, ByVal Menesis As Date) As XDocument
        Dim Fails As String = IO.Path.Combine(IO.Path.GetTempPath(), "ddz-" & Guid.NewGuid().ToString("N") & ".xml")
        frm.DateTimePicker1.Value = Menesis
        Using d As New Dialogi("Yes", "OK", Fails, "OK")
            frm.EksportsUzVIDEDSToolStripMenuItem.PerformClick()
            Assert.Equal(4, d.Teksti.Count)
            Assert.Contains("Eksports ir pabeigts!", d.Teksti.Last())
        End Using
        Try
            Return XDocument.Load(Fails)
        Finally
            IO.File.Delete(Fails)
        End Try
    End Function

    Private Shared Function Rinda(ByVal Tab As XElement) As String
        Return String.Join("|", Tab.Descendants("R").Single().Elements().Select(Function(e) e.Name.LocalName & "=" & e.Value))
    End Function

    <Fact>
    Public Sub MenesaZinojumsNoAlgasSarakstaUnNoTabeles()
        Using d As New Dialogi()
            ' From the pay list: Anna 1500.00 for 10 of March's 23 working days, 8 hours a day; Jānis
            ' 24 hours; VSAOI at 34.09 % and, as a pensioner, 30.02 %; no IIN in 2023; the duty 0.36.
            Dim frm = Marts()
            Assert.Equal("31", frm.Text1.Text)
            Assert.Equal({"010180-12345|Anna Ozola|652.17|222.33|0.00|0.00|0.00|0.36||80"}, Rindas(frm.IGrid1))
            Assert.Equal({"020290-23456|Jānis Bērziņš|204.00|61.24|0.00|0.00|0.00|0.36||24"}, Rindas(frm.IGrid3))
            Assert.All({frm.IGrid2, frm.IGrid4, frm.IGrid5, frm.IGrid6, frm.IGrid7, frm.IGrid8}, Sub(g) Assert.Empty(Rindas(g)))
            ' From the timesheet: the hours entered, 6 a day for Anna; with no source, none.
            Aprekinat(frm, #3/1/2023#, 2)
            Assert.Equal({"60", "24"}, {frm.IGrid1.Cells(0, "Stundas").Text, frm.IGrid3.Cells(0, "Stundas").Text})
            Aprekinat(frm, #3/1/2023#, 0)
            Assert.Equal({"", ""}, {frm.IGrid1.Cells(0, "Stundas").Text, frm.IGrid3.Cells(0, "Stundas").Text})
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    <Fact>
    Public Sub DarbiniekiSadalasPecLikmemUnIzmaksasMenesa()
        ' One employee of each VSAOI status on 1000.00 a month; February 2025's list is paid on 10 March.
        Dim Statusi = {(AlguLikmes.VSAOIpersona.Vispārējais, 1), (AlguLikmes.VSAOIpersona.Izdienas_Pensonārs_Un_Invalīds_Spec_Pensionārs, 2),
                       (AlguLikmes.VSAOIpersona.Pensionārs, 3), (AlguLikmes.VSAOIpersona.Vispārējais_Soda_Izciešanas_vieta, 5),
                       (AlguLikmes.VSAOIpersona.Pensionārs_Soda_Izciešanas_vieta, 6), (AlguLikmes.VSAOIpersona.Valdes_loceklis, 7),
                       (AlguLikmes.VSAOIpersona.Pensionārs_Valdes_loceklis, 8)}
        For Each s In Statusi
            Darbinieks("Grupa" & s.Item2, "Persona", "0" & s.Item2, "10011", "100000", s.Item1, 2025)
        Next
        Using d As New Dialogi()
            Algas(#2/1/2025#, #3/10/2025#)
            Dim frm = Zinojums(#2/1/2025#, 1)
            Dim Rezgi = {frm.IGrid1, frm.IGrid2, frm.IGrid3, frm.IGrid4, frm.IGrid5, frm.IGrid6, frm.IGrid7, frm.IGrid8}
            For Each s In Statusi
                Assert.Equal({"Persona Grupa" & s.Item2}, Rezgi(s.Item2 - 1).Rows.Cast(Of iGRow).Select(Function(r) CStr(r.Cells("VU").Value)))
            Next
            Assert.Empty(Rindas(frm.IGrid4))
            ' VSAOI of the general rates (10.5 % and 23.59 %) and of a board member's (27.2 %).
            Assert.Equal({340.9D, 272D}, {CDec(frm.IGrid1.Cells(0, "3").Value), CDec(frm.IGrid7.Cells(0, "3").Value)})
            Assert.Equal("", frm.Text1.Text)
            ' In March, the month of payout with no accrual, all are in the fourth group as "I".
            Aprekinat(frm, #3/1/2025#, 1)
            Assert.Equal("10", frm.Text1.Text)
            Assert.Equal(Statusi.Select(Function(s) "0" & s.Item2 & "|Persona Grupa" & s.Item2 & "|I"), Rindas(frm.IGrid4).Select(Function(r) String.Join("|", r.Split("|"c).Take(3))))
            Assert.All(Rezgi.Where(Function(g) g IsNot frm.IGrid4), Sub(g) Assert.Empty(Rindas(g)))
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    <Fact>
    Public Sub IzdrukaRadaGrupasUnKopsummas()
        Using d As New Dialogi()
            Dim frm = Marts()
            Dim Lapa = Druka(frm)
            Assert.Contains("DARBA DEVĒJA ZIŅOJUMS PAR VSAOI NO DARBA ŅĒMĒJU DARBA IENĀKUMIEM, IIN UN UZŅĒMĒJDARBĪBAS RISKA VALSTS NODEVU", Lapa)
            Assert.Contains("Pārskata periods: 03.2023" & vbCrLf & "Darba devējs: SIA Algas" & vbCrLf & "Nodokļu maksātāja numurs: LV40003000001" & vbCrLf & "Izmaksas diena: 31", Lapa)
            Dim Rindas = Lapa.SkipWhile(Function(l) Not l.StartsWith("Nr.|")).ToArray()
            Assert.Equal({"Nr.|Personas kods|Vārds, uzvārds|Darba ienākumi|Aprēķinātās VSAOI|Precizētie ienākumi|Precizētās VSAOI|Ieturētais IIN|Riska nodeva|Iemaksu datums|Stundas",
                          "Darba ņēmēji", "1|010180-12345|Anna Ozola|652.17|222.33|0.00|0.00|0.00|0.36|80", "Kopā|652.17|222.33|0.00|0.00|0.00|0.36|80",
                          "Pensionāri", "1|020290-23456|Jānis Bērziņš|204.00|61.24|0.00|0.00|0.00|0.36|24", "Kopā|204.00|61.24|0.00|0.00|0.00|0.36|24",
                          "Kopā visās grupās:|856.17|283.57|0.00|0.00|0.00|0.72", "/ Inese Vadītāja/", "Atbildīgās personas paraksts un tā atšifrējums"}, Rindas)
            ' 2009–2010 print the first six groups; before 2009 with no payment date and hours.
            Command3(frm, 7)
            frm.DateTimePicker1.Value = #3/1/2010#
            Assert.DoesNotContain("Valdes locekļi pensionāri", Druka(frm))
            frm.DateTimePicker1.Value = #3/1/2023#
            Assert.Contains("Valdes locekļi pensionāri", Druka(frm))
            frm.DateTimePicker1.Value = #3/1/2008#
            Lapa = Druka(frm)
            Assert.Equal("ZIŅOJUMS PAR VALSTS SOCIĀLĀS APDROŠINĀŠANAS OBLIGĀTAJĀM IEMAKSĀM UN IEDZĪVOTĀJU IENĀKUMA NODOKLI", Lapa(0))
            Assert.Contains("Nr.|Personas kods|Vārds, uzvārds|Darba ienākumi|Aprēķinātās VSAOI|Precizētie ienākumi|Precizētās VSAOI|Ieturētais IIN|Riska nodeva", Lapa)
            Assert.Contains("1|010180-12345|Anna Ozola|652.17|222.33|0.00|0.00|0.00|0.36", Lapa)
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    ''' <summary>Shows the tab of the group and presses Pievienot rindu.</summary>
    Private Shared Sub Command3(ByVal frm As frmalguatskaitesVSAOI, ByVal Lapa As Integer)
        frm.TabControl1.SelectedIndex = Lapa
        frm.Command3.PerformClick()
    End Sub

    <Fact>
    Public Sub LabotaSunaMainaKopsummas()
        Using d As New Dialogi()
            Dim frm = Marts()
            Assert.Contains("Kopā visās grupās:|856.17|283.57|0.00|0.00|0.00|0.72", Druka(frm))
            Ierakstit(frm.IGrid1, 0, "2", "700")
            Ierakstit(frm.IGrid1, 0, "6", "15")
            Dim Lapa = Druka(frm)
            Assert.Contains("1|010180-12345|Anna Ozola|700.00|222.33|0.00|0.00|15.00|0.36|80", Lapa)
            Assert.Contains("Kopā|700.00|222.33|0.00|0.00|15.00|0.36|80", Lapa)
            Assert.Contains("Kopā visās grupās:|904.00|283.57|0.00|0.00|15.00|0.72", Lapa)
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    <Fact>
    Public Sub RindaPievienojasUnIzdzesas()
        Using d As New Dialogi()
            Dim frm = Marts()
            ' A board member pensioner by hand: a blank name becomes "?", a sum is read as Val reads it
            ' and a date that is none takes the report's month.
            Command3(frm, 7)
            Assert.Equal({"||0.00|0.00|0.00|0.00|0.00|0.00||0"}, Rindas(frm.IGrid8))
            Ierakstit(frm.IGrid8, 0, "PK", "030303-34567")
            Ierakstit(frm.IGrid8, 0, "VU", " ")
            Ierakstit(frm.IGrid8, 0, "2", "500abc")
            Ierakstit(frm.IGrid8, 0, "OivDatums", "31.02.2023")
            Assert.Equal({"030303-34567", "?", "500.00"}, {frm.IGrid8.Cells(0, "PK").Text, frm.IGrid8.Cells(0, "VU").Text, frm.IGrid8.Cells(0, "2").Text})
            Assert.Equal(#3/1/2023#, CDate(frm.IGrid8.Cells(0, "OivDatums").Value).Date)
            ' The fourth group's row is of the "I" kind.
            Command3(frm, 3)
            Assert.Equal("I", frm.IGrid4.Cells(0, "DarbaVeids").Value)
            ' Dzēst rindu removes the current row of the tab shown, and with none says so.
            frm.TabControl1.SelectedIndex = 0
            frm.IGrid1.CurRow = frm.IGrid1.Rows(0)
            frm.Command4.PerformClick()
            Assert.Empty(Rindas(frm.IGrid1))
            frm.Command4.PerformClick()
            Assert.Equal(1, frm.IGrid8.Rows.Count)
            Assert.Equal({": Nav izvēlēta rinda nodzēšanai !"}, d.Teksti)
        End Using
    End Sub

    <Fact>
    Public Sub EksportsDokDDZv4Par2023()
        Dim frm = Marts()
        Dim Dok = Eksports(frm, #3/1/2023#)
        Assert.Equal("DokDDZv4", Dok.Root.Name.LocalName)
        Assert.Equal("ParskGads=2023|ParskMen=3|NmrKods=40003000001|Talrunis=67000000", String.Join("|", Dok.Root.Elements().Take(4).Select(Function(e) e.Name.LocalName & "=" & e.Value)))
        Assert.Equal({"Tab1", "Tab2", "Tab3", "Tab4", "Tab5", "Tab6", "Tab7", "Tab8", "Tab9", "Tab10", "Tab11", "Tab12", "Tab13", "Tab14", "Pielikumi"}, Dok.Root.Elements().Skip(4).Select(Function(e) e.Name.LocalName))
        Assert.Equal("PersonasKods=01018012345|VardsUzvards=Anna Ozola|Statuss=DN|Ienakumi=652.17|Iemaksas=222.33|IeturetaisNodoklis=0.00|DarbaVeids=1|RiskaNodevasPazime=1|RiskaNodeva=0.36|Stundas=80", Rinda(Dok.Root.Element("Tab1")))
        Assert.Contains("VardsUzvards=Jānis Bērziņš|Statuss=DP|Ienakumi=204.00|Iemaksas=61.24|", Rinda(Dok.Root.Element("Tab3")))
    End Sub

    <Fact>
    Public Sub EksportsDokDDZv1UnV3PecPerioda()
        Dim frm = Marts()
        ' 2009–2016: DokDDZv1 with the company's data and the totals of all groups, then each group's rows and sums.
        Dim v1 = Eksports(frm, #3/1/2015#)
        Assert.Equal("DokDDZv1", v1.Root.Name.LocalName)
        Assert.Equal("TaksGads=2015|TaksMenesis=3|NmrKods=40003000001|NmNosaukums=SIA Algas|IzmaksasDatums=31|AtbildPers=Inese Vadītāja|Talrunis=67000000",
                     String.Join("|", v1.Root.Elements().Take(7).Select(Function(e) e.Name.LocalName & "=" & e.Value)))
        Assert.Equal({"856.17", "283.57", "0.72"}, {"Ienakumi", "Iemaksas", "RiskaNod"}.Select(Function(n) v1.Root.Element(n).Value))
        Assert.Equal({"Tab1", "Tab2", "Tab3", "Tab4", "Tab5", "Tab6"}, v1.Root.Elements().Where(Function(e) e.HasElements).Select(Function(e) e.Name.LocalName))
        Assert.Equal("Npk=1|PersonasKods=01018012345|VardsUzvards=Anna Ozola|SamStat=DN|Ienakumi=652.17|Iemaksas=222.33|IetIedzNodoklis=0.00|DarbaVeids=1|RiskaNodPazime=1|RiskaNod=0.36|Stundas=80", Rinda(v1.Root.Element("Tab1")))
        Assert.Equal({"652.17", "222.33", "0.36"}, {"Ienakumi", "Iemaksas", "RiskaNod"}.Select(Function(n) v1.Root.Element("Tab1").Element(n).Value))
        Assert.Contains("|SamStat=DP|Ienakumi=204.00|Iemaksas=61.24|PrecizetieIenakumi=0.00|", Rinda(v1.Root.Element("Tab3")))
        ' 2018 to June 2022: DokDDZv3, with the payout day before 2021.
        Dim v3 = Eksports(frm, #3/1/2020#)
        Assert.Equal("DokDDZv3", v3.Root.Name.LocalName)
        Assert.Equal("ParskGads=2020|ParskMen=3|NmrKods=40003000001|IzmaksasDatums=31|Talrunis=67000000", String.Join("|", v3.Root.Elements().Take(5).Select(Function(e) e.Name.LocalName & "=" & e.Value)))
        Assert.Equal(15, v3.Root.Elements().Skip(5).Count())
        Assert.Contains("VardsUzvards=Anna Ozola|Statuss=DN|Ienakumi=652.17|", Rinda(v3.Root.Element("Tab1")))
    End Sub

    <Fact>
    Public Sub EksportsAtsakaGadusUnEsosuFailu()
        Dim frm = Marts()
        For Each Gads In {2017, 2008}
            frm.DateTimePicker1.Value = New Date(Gads, 3, 1)
            Using d As New Dialogi("OK")
                frm.EksportsUzVIDEDSToolStripMenuItem.PerformClick()
                Assert.Equal({WelvadexVersija() & ": Šis eksporta variants par " & Gads & ".gadu netiek veidots!"}, d.Teksti)
            End Using
        Next
        Dim Fails As String = IO.Path.GetTempFileName()
        Try
            frm.DateTimePicker1.Value = #3/1/2023#
            Using d As New Dialogi("Yes", "OK", Fails, "OK", "OK")
                frm.EksportsUzVIDEDSToolStripMenuItem.PerformClick()
                Assert.Contains("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", d.Teksti.Last())
            End Using
            Assert.Equal(0, New IO.FileInfo(Fails).Length)
        Finally
            IO.File.Delete(Fails)
        End Try
    End Sub
End Class
