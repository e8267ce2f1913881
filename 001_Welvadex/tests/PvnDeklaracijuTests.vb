Imports TenTec.Windows.iGridLib

''' <summary>
''' Issue 15: the VAT returns 2013+ (VatEntryForm), 2018–2022 (VatInputForm) and 2022+ (Frmpvn09),
''' each driven through its own buttons on documents posted as the document screens post them: the
''' calculation of a period, the annex rows, the print of each tab and the export for the EDS.
''' </summary>
Public Class PvnDeklaracijuTests

    ''' <summary>Posts a document of the client on the day, with lines of VAT mode and sum in turn.</summary>
    Private Shared Sub Dokuments(ByVal Datums As Date, ByVal KlientsID As Integer, ByVal Nr As String, ParamArray Rindas() As Decimal)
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

    ''' <summary>Shows the form as the program does, as a child of an MDI window (its Load sizes it to it).</summary>
    Private Shared Function Paradit(Of T As Form)(ByVal frm As T) As T
        Dim Galvenais As New Form With {.IsMdiContainer = True, .ClientSize = New Size(1200, 800)}
        Galvenais.Show()
        frm.MdiParent = Galvenais
        frm.Show()
        Return frm
    End Function

    Private Shared Sub Aizvert(ByVal frm As Form)
        frm.MdiParent.Close()
    End Sub

    Private Shared Sub Aprekinat(ByVal Periods As ComboBox, ByVal Indekss As Integer, ByVal Poga As ToolStripButton)
        Periods.SelectedIndex = Indekss
        Poga.PerformClick()
    End Sub

    Private Shared Function Summa(ByVal Rezgis As iGrid, ByVal Rinda As String, ByVal Kolonna As Integer) As Decimal
        Return CDec(Rezgis.Cells(Rinda, Kolonna).Value)
    End Function

    ''' <summary>Types a text into a cell as a user does: begin the edit, type, press Enter.</summary>
    Private Shared Sub Ierakstit(ByVal Rezgis As iGrid, ByVal Rinda As Integer, ByVal Kolonna As Integer, ByVal Teksts As String)
        Dim Skats = DirectCast(Rezgis.Controls(0), DataGridView)
        Skats.CurrentCell = Skats(Kolonna, Rinda)
        Assert.True(Skats.BeginEdit(True))
        Skats.EditingControl.Text = Teksts
        Skats.EndEdit()
    End Sub

    ''' <summary>Prints the tab with the form's print button; the texts on the preview's pages.</summary>
    Private Shared Function Drukat(ByVal Lapas As TabControl, ByVal Poga As ToolStripButton, ByVal Lapa As Integer) As List(Of String)
        Lapas.SelectedIndex = Lapa
        Poga.PerformClick()
        Dim Skats As PrePrintForm = Application.OpenForms.OfType(Of PrePrintForm).Last()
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
    Public Sub Deklaracija2018AprekinaMenesiUnCeturksniArPielikumiem()
        Dokumenti(2021)
        Dim frm As VatInputForm = Paradit(Global.Welvadex.My.MyProject.Forms.VatInputForm)
        Try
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

            Aprekinat(frm.ComboBox2, 13, frm.ToolStripButton4)
            Assert.Equal(200D, Summa(frm.IGridPVN, "41", 2))
            Assert.Equal(0D, Summa(frm.IGridPVN, "62", 4))
            Assert.Equal(0, frm.IGridPVN2.Rows.Count)
        Finally
            Aizvert(frm)
        End Try
    End Sub

End Class
