Imports TenTec.Windows.iGridLib

''' <summary>
''' The VAT returns 2013+ (VatEntryForm), 2018–2022 (VatInputForm) and 2022+ (Frmpvn09),
''' each driven through its own buttons on documents posted as the document screens post them: the
''' calculation of a period, the annex rows, the print of each tab and the export for the EDS.
''' </summary>
Public Class PvnDeklaracijuTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        AizvertFormas()
    End Sub

    ''' <summary>Posts a document of the client on the day, with lines of VAT mode and sum in turn.</summary>
    Friend Shared Sub Dokuments(ByVal Datums As Date, ByVal KlientsID As Integer, ByVal Nr As String, ParamArray Rindas() As Decimal)
        Dim HronoID As Integer = AddHrono(-1, 1, Datums, Datums, 7, 0, "Rēķins", "A", Nr, KlientsID, "", "", "EUR")
        Assert.True(HronoID > 0)
        For i As Integer = 0 To Rindas.Length - 1 Step 2
            Assert.True(AddHronoGram(-1, HronoID, Rindas(i + 1), Rindas(i + 1), 0, CInt(Rindas(i)), "", "", 1, Rindas(i + 1), 21, 0) > 0)
        Next
    End Sub

    Private Shared Function Klients(ByVal Nosaukums As String, ByVal Pvn As String) As Integer
        Return AddKlients("PvnDeklaracijuTests", -1, 1, 0, Nosaukums, "", "LV", "", "", "", "", Pvn, "", "", "", "", "", "")
    End Function

    ''' <summary>
    ''' A database with the documents of one month in several VAT modes: a sale at the standard rate
    ''' (110, 210), a purchase (320, 420), a supply to another EU state (132) and an acquisition from
    ''' one (150, 240), and a sale in the month after.
    ''' </summary>
    Private Shared Sub Dokumenti(ByVal Gads As Integer)
        TestaDatubaze.Pieslegt()
        Dim Partneris As Integer = Klients("SIA Partneris", "LV40003000001")
        Dim EsPartneris As Integer = Klients("Partner GmbH", "DE123456789")
        Dokuments(New Date(Gads, 3, 10), Partneris, "1", 110, 1000D, 210, 210D)
        Dokuments(New Date(Gads, 3, 12), Partneris, "2", 320, 500D, 420, 105D)
        Dokuments(New Date(Gads, 3, 20), EsPartneris, "3", 132, 300D)
        Dokuments(New Date(Gads, 3, 25), EsPartneris, "4", 150, 400D, 240, 84D)
        Dokuments(New Date(Gads, 5, 5), Partneris, "5", 110, 200D, 210, 42D)
    End Sub

    Private Shared Sub Aprekinat(ByVal Periods As ComboBox, ByVal Indekss As Integer, ByVal Poga As ToolStripButton)
        Periods.SelectedIndex = Indekss
        Poga.PerformClick()
    End Sub

    Private Shared Function Summa(ByVal Rezgis As iGrid, ByVal Rinda As String, ByVal Kolonna As Integer) As Decimal
        Return CDec(Rezgis.Cells(Rinda, Kolonna).Value)
    End Function

    ''' <summary>Prints the tab with the form's print button; the texts on the preview's pages.</summary>
    Private Shared Function Drukat(ByVal Lapas As TabControl, ByVal Poga As ToolStripButton, ByVal Lapa As Integer) As List(Of String)
        Lapas.SelectedIndex = Lapa
        Poga.PerformClick()
        Dim Skats As PrePrintForm = Global.Welvadex.My.MyProject.Forms.frmMain.MdiChildren.OfType(Of PrePrintForm).Last()
        Dim Teksti = Skats.Viewer1.Document.Pages.SelectMany(Function(p) p.Lines().SelectMany(Function(l) l)).ToList()
        Skats.Close()
        Return Teksti
    End Function

    ''' <summary>Exports with the form's EDS button into a new file, confirming; the file read back.</summary>
    Private Shared Function Eksportet(ByVal Poga As ToolStripButton) As XDocument
        Dim Fails As String = IO.Path.Combine(IO.Path.GetTempPath(), "pvn-" & Guid.NewGuid().ToString("N") & ".xml")
        Using d As New Dialogi("Yes", Fails, "OK")
            Poga.PerformClick()
            Assert.Contains(d.Teksti, Function(t) t.Contains("Eksports ir pabeigts!"))
        End Using
        Try
            Return XDocument.Load(Fails)
        Finally
            IO.File.Delete(Fails)
        End Try
    End Function

    Private Shared Function Elements(ByVal Dok As XDocument, ByVal Vards As String) As String
        Return Dok.Root.Element(Vards)?.Value
    End Function

    <Fact>
    Public Sub Deklaracija2018AprekinaArPielikumiemUnDrukaKatruLapu()
        Dokumenti(2021)
        Dim frm As VatInputForm = Paradit(Global.Welvadex.My.MyProject.Forms.VatInputForm)
        frm.ComboBox1.Text = "2021"
        Aprekinat(frm.ComboBox2, 2, frm.ToolStripButton4)
        Assert.Equal(1000D, Summa(frm.IGridPVN, "41", 2))
        Assert.Equal(1000D, Summa(frm.IGridPVN, "40", 2))
        Assert.Equal(400D, Summa(frm.IGridPVN, "50", 2))
        Assert.Equal(210D, Summa(frm.IGridPVN, "52", 6))
        Assert.Equal(84D, Summa(frm.IGridPVN, "55", 6))
        Assert.Equal(105D, Summa(frm.IGridPVN, "62", 4))
        Assert.Equal(189D, Summa(frm.IGridPVN, "80", 6))
        ' The annexes: the purchase in part I, the acquisition in part II, the sale in part III, the EU supply in PVN2.
        Assert.Equal(1, frm.IGridPVN1I.Rows.Count)
        Assert.Equal(105D, CDec(frm.IGridPVN1I.Cells(0, "PVN").Value))
        Assert.Equal(84D, CDec(frm.PvnSummaryGrid.Cells(0, "5").Value))
        Assert.Equal({"41"}, frm.VatGrid.Rows.Cast(Of iGRow).Select(Function(r) CStr(r.Cells("3").Value)))
        Assert.Equal(1000D, CDec(frm.VatGrid.Cells(0, "Summa").Value))
        Assert.Equal("DE", frm.IGridPVN2.Cells(0, "ValstsKods").Value)
        Assert.Equal("123456789", frm.IGridPVN2.Cells(0, "PVNNr").Value)
        Assert.Equal(300D, CDec(frm.IGridPVN2.Cells(0, "Summa").Value))

        ' Each tab prints.
        Assert.Contains("1000.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 0))
        Assert.Contains("SIA Partneris ", Drukat(frm.TabControl1, frm.ToolStripButton2, 1))
        Assert.Contains("Partner GmbH ", Drukat(frm.TabControl1, frm.ToolStripButton2, 2))
        Assert.Contains("LV40003000001", Drukat(frm.TabControl1, frm.ToolStripButton2, 3))
        Dim Pvn2 = Drukat(frm.TabControl1, frm.ToolStripButton2, 4)
        Assert.Contains("123456789", Pvn2)
        Assert.Contains("300.00", Pvn2)
        Aprekinat(frm.ComboBox2, 13, frm.ToolStripButton4)
        Assert.Equal(200D, Summa(frm.IGridPVN, "41", 2))
        Assert.Equal(0D, Summa(frm.IGridPVN, "62", 4))
        Assert.Equal(0, frm.IGridPVN2.Rows.Count)
        ' A VAT amount typed into column 6 is kept as a number rounded to cents.
        Ierakstit(frm.IGridPVN, frm.IGridPVN.Rows("54").Index, 6, "10.605")
        Assert.Equal(10.61D, Summa(frm.IGridPVN, "54", 6))
    End Sub

    <Fact>
    Public Sub Deklaracija2022AprekinaArPielikumiemUnDrukaKatruLapu()
        Dokumenti(2023)
        Dim frm As Frmpvn09 = Paradit(Global.Welvadex.My.MyProject.Forms.Frmpvn09)
        frm.ComboBox1.Text = "2023"
        Aprekinat(frm.ComboBox2, 2, frm.ToolStripButton4)
        Assert.Equal(1000D, Summa(frm.IGridPVN, "41", 2))
        Assert.Equal(210D, Summa(frm.IGridPVN, "52", 6))
        Assert.Equal(105D, Summa(frm.IGridPVN, "62", 4))
        Assert.Equal(189D, Summa(frm.IGridPVN, "80", 6))
        Assert.Equal(105D, CDec(frm.IGridPVN1I.Cells(0, "PVN").Value))
        Assert.Equal(400D, CDec(frm.SummaryGrid.Cells(0, "4").Value))
        Assert.Equal(1000D, CDec(frm.PersonalGrid.Cells(0, "Summa").Value))
        Assert.Equal(300D, CDec(frm.IGridPVN2.Cells(0, "Summa").Value))
        ' Each tab prints.
        Assert.Contains("189.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 0))
        Assert.Contains("105.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 1))
        Assert.Contains("Partner GmbH ", Drukat(frm.TabControl1, frm.ToolStripButton2, 2))
        Assert.Contains("210.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 3))
        Assert.Contains("DE", Drukat(frm.TabControl1, frm.ToolStripButton2, 4))
        Aprekinat(frm.ComboBox2, 13, frm.ToolStripButton4)
        Assert.Equal(200D, Summa(frm.IGridPVN, "41", 2))
        Assert.Equal(42D, Summa(frm.IGridPVN, "80", 6))
    End Sub

    <Fact>
    Public Sub Deklaracija2013AprekinaArPielikumiemUnDrukaKatruLapu()
        Dokumenti(2015)
        Dim frm As VatEntryForm = Paradit(Global.Welvadex.My.MyProject.Forms.VatEntryForm)
        frm.ComboBox1.Text = "2015"
        Aprekinat(frm.ComboBox2, 2, frm.ToolStripButton4)
        Assert.Equal(1000D, Summa(frm.IGridPVN, "41", 2))
        Assert.Equal(1000D, Summa(frm.IGridPVN, "40", 2))
        Assert.Equal(210D, Summa(frm.IGridPVN, "52", 6))
        Assert.Equal(189D, Summa(frm.IGridPVN, "80", 6))
        Assert.Equal(84D, CDec(frm.ServicesGrid.Cells(0, "5").Value))
        Assert.Equal(1000D, CDec(frm.PersonalLinesGrid.Cells(0, "Summa").Value))
        Assert.Equal("DE", frm.IGridPVN2.Cells(0, "ValstsKods").Value)
        ' Each tab prints.
        Assert.Contains("189.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 0))
        frm.TabControl1.SelectedIndex = 1
        frm.Command2.PerformClick()
        Ierakstit(frm.IGridPVN1I, 0, 0, "SIA Pārdevējs")
        Assert.Contains("SIA Pārdevējs", Drukat(frm.TabControl1, frm.ToolStripButton2, 1))
        Assert.Contains("84.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 2))
        Assert.Contains("SIA Partneris ", Drukat(frm.TabControl1, frm.ToolStripButton2, 3))
        Assert.Contains("300.00", Drukat(frm.TabControl1, frm.ToolStripButton2, 4))
        Aprekinat(frm.ComboBox2, 13, frm.ToolStripButton4)
        Assert.Equal(200D, Summa(frm.IGridPVN, "41", 2))
        Assert.Equal(0, frm.ServicesGrid.Rows.Count)
        ' A sale below the threshold goes into the "T" row of small deals.
        Dokuments(#6/2/2015#, Klients("SIA Mazā", "LV40003000002"), "6", 110, 100D, 210, 21D)
        Aprekinat(frm.ComboBox2, 5, frm.ToolStripButton4)
        Assert.Equal({"T 100"}, frm.PersonalLinesGrid.Rows.Cast(Of iGRow).Select(Function(r) CStr(r.Cells("6").Value) & " " & CDec(r.Cells("Summa").Value)))
    End Sub

    ''' <summary>A period runs from its first day to its last: a leap February, the quarters and the half-years.</summary>
    <Fact>
    Public Sub PeriodsIetverTikaiSavasDienas()
        TestaDatubaze.Pieslegt()
        Dim Partneris As Integer = Klients("SIA Partneris", "LV40003000001")
        For Each Diena In {(#2/29/2024#, 100D), (#3/1/2024#, 200D), (#6/30/2024#, 400D), (#7/1/2024#, 800D), (#12/31/2024#, 1600D)}
            Dokuments(Diena.Item1, Partneris, "1", 110, Diena.Item2)
        Next
        Dim frm As Frmpvn09 = Paradit(Global.Welvadex.My.MyProject.Forms.Frmpvn09)
        frm.ComboBox1.Text = "2024"
        For Each Periods In {(1, 100D), (12, 300D), (13, 400D), (14, 800D), (15, 1600D), (16, 700D), (17, 2400D)}
            Aprekinat(frm.ComboBox2, Periods.Item1, frm.ToolStripButton4)
            Assert.Equal(Periods.Item2, Summa(frm.IGridPVN, "41", 2))
            Assert.Equal(Periods.Item2, frm.PersonalGrid.Rows.Cast(Of iGRow).Sum(Function(r) CDec(r.Cells("Summa").Value)))
        Next
    End Sub

    ''' <summary>
    ''' Row 52 adds the VAT of the standard rate (210) and of the reverse-charge modes (481-489), which
    ''' row 62 deducts again; the difference to pay is row 80.
    ''' </summary>
    <Fact>
    Public Sub Rinda52SaskaitaApgriezotoMaksu()
        TestaDatubaze.Pieslegt()
        Dim Partneris As Integer = Klients("SIA Partneris", "LV40003000001")
        Dokuments(#4/3/2023#, Partneris, "1", 110, 1000D, 210, 210D)
        Dokuments(#4/4/2023#, Partneris, "2", 483, 50D, 489, 7D)
        Dim frm As Frmpvn09 = Paradit(Global.Welvadex.My.MyProject.Forms.Frmpvn09)
        frm.ComboBox1.Text = "2023"
        Aprekinat(frm.ComboBox2, 3, frm.ToolStripButton4)
        Assert.Equal(267D, Summa(frm.IGridPVN, "52", 6))
        Assert.Equal(57D, Summa(frm.IGridPVN, "62", 4))
        Assert.Equal(210D, Summa(frm.IGridPVN, "80", 6))
        Assert.Equal(0D, Summa(frm.IGridPVN, "70", 4))
    End Sub

    ''' <summary>An edited return row moves the totals; an annex row added and filled, and another deleted, print in the annex and its total.</summary>
    <Fact>
    Public Sub LabotaRindaUnPielikumaRindasMainaKopsummas()
        Dokumenti(2023)
        Dim frm As Frmpvn09 = Paradit(Global.Welvadex.My.MyProject.Forms.Frmpvn09)
        frm.ComboBox1.Text = "2023"
        Aprekinat(frm.ComboBox2, 2, frm.ToolStripButton4)
        Ierakstit(frm.IGridPVN, frm.IGridPVN.Rows("61").Index, 4, "250")
        Assert.Equal(355D, Summa(frm.IGridPVN, "60", 4))
        Assert.Equal(61D, Summa(frm.IGridPVN, "70", 4))
        Assert.Equal(0D, Summa(frm.IGridPVN, "80", 6))

        frm.Button2.PerformClick()
        Dim Jauna As Integer = frm.PersonalGrid.Rows.Count - 1
        Ierakstit(frm.PersonalGrid, Jauna, 0, "SIA Cits")
        Ierakstit(frm.PersonalGrid, Jauna, 3, "50.5")
        Ierakstit(frm.PersonalGrid, Jauna, 4, "10.605")
        Assert.Equal(50.5D, CDec(frm.PersonalGrid.Cells(Jauna, "Summa").Value))
        Assert.Equal(10.61D, CDec(frm.PersonalGrid.Cells(Jauna, "PVN").Value))
        frm.PersonalGrid.CurRow = frm.PersonalGrid.Rows(0)
        frm.Button1.PerformClick()
        Dim Teksti = Drukat(frm.TabControl1, frm.ToolStripButton2, 3)
        Assert.Contains("SIA Cits", Teksti)
        Assert.DoesNotContain("SIA Partneris ", Teksti)
        Assert.Equal(2, Teksti.Where(Function(t) t = "50.50").Count)
        Assert.Equal(2, Teksti.Where(Function(t) t = "10.61").Count)
    End Sub

    ''' <summary>
    ''' The 2018-2022 export: a PVN2 partner with a too short VAT number, then one without a country
    ''' code, is refused by the export's own check, on the PVN2 tab; a correct list gives DokPVNv5.
    ''' </summary>
    <Fact>
    Public Sub Deklaracija2018EksportsParbaudaPartnerusUnRakstaDokPVNv5()
        Dokumenti(2021)
        Dim frm As VatInputForm = Paradit(Global.Welvadex.My.MyProject.Forms.VatInputForm)
        frm.ComboBox1.Text = "2021"
        Aprekinat(frm.ComboBox2, 2, frm.ToolStripButton4)
        frm.IGridPVN2.Cells(0, "PVNNr").Value = "12"
        Using d As New Dialogi("OK")
            frm.ToolStripButton3.PerformClick()
            Assert.Equal({"d: Sarakstā darījuma partnerim nav norādīts korekts PVN numurs!"}, d.Teksti)
        End Using
        frm.IGridPVN2.Cells(0, "PVNNr").Value = "123456789"
        frm.IGridPVN2.Cells(0, "ValstsKods").Value = "D"
        Using d As New Dialogi("OK")
            frm.ToolStripButton3.PerformClick()
            Assert.Equal({"d: Sarakstā darījuma partnerim nav norādīts korekts valsts kods!"}, d.Teksti)
        End Using
        Assert.Equal(4, frm.TabControl1.SelectedIndex)

        frm.IGridPVN2.Cells(0, "ValstsKods").Value = "DE"
        frm.TextBox3.Text = "12,50"
        Dim Dok = Eksportet(frm.ToolStripButton3)
        Assert.Equal("12.50", Elements(Dok, "SummaParm"))
        Assert.Equal("DokPVNv5", Dok.Root.Name.LocalName)
        Assert.Equal("2021", Elements(Dok, "ParskGads"))
        Assert.Equal("3", Elements(Dok, "ParskMen"))
        Assert.Equal("", Elements(Dok, "ParskCeturksnis"))
        Assert.Equal("DE", Dok.Root.Element("PVN2").Element("R").Element("Valsts").Value)
    End Sub

    ''' <summary>The 2022+ export writes DokPVNv6 up to September 2022 (the third quarter) and DokPVNv7 from October.</summary>
    <Fact>
    Public Sub Deklaracija2022EksportsRakstaDokPVNv6UnDokPVNv7()
        Dokumenti(2022)
        Dim frm As Frmpvn09 = Paradit(Global.Welvadex.My.MyProject.Forms.Frmpvn09)
        frm.ComboBox1.Text = "2022"
        For Each Periods In {(8, "DokPVNv6", "ParskMen", "9"), (9, "DokPVNv7", "ParskMen", "10"), (14, "DokPVNv6", "ParskCeturksnis", "3"), (15, "DokPVNv7", "ParskCeturksnis", "4")}
            Aprekinat(frm.ComboBox2, Periods.Item1, frm.ToolStripButton4)
            Dim Dok = Eksportet(frm.ToolStripButton3)
            Assert.Equal(Periods.Item2, Dok.Root.Name.LocalName)
            Assert.Equal("2022", Elements(Dok, "ParskGads"))
            Assert.Equal(Periods.Item4, Elements(Dok, Periods.Item3))
        Next
    End Sub

    <Fact>
    Public Sub Deklaracija2013EksportsRakstaDokPVNv4()
        Dokumenti(2015)
        Dim frm As VatEntryForm = Paradit(Global.Welvadex.My.MyProject.Forms.VatEntryForm)
        frm.ComboBox1.Text = "2015"
        Aprekinat(frm.ComboBox2, 16, frm.ToolStripButton4)
        frm.TextBox3.Text = "12,50"
        Dim Dok = Eksportet(frm.ToolStripButton3)
        Assert.Equal("12.50", Elements(Dok, "SummaParm"))
        Assert.Equal("DokPVNv4", Dok.Root.Name.LocalName)
        Assert.Equal("2015", Elements(Dok, "ParskGads"))
        Assert.Equal("1", Elements(Dok, "TaksPusgads"))
        Assert.Null(Elements(Dok, "ParskMen"))
        Assert.Equal("1200.00", Dok.Root.Element("PVN").Element("R41").Value)
    End Sub

End Class
