Imports GrapeCity.ActiveReports.Document.Section

''' <summary>
''' Fixed assets: groups (frmplgrupa), cards (frmplsaraksts, frmpl), depreciation (frmplnol)
''' and the asset reports (frmplgrupa, frmplsaraksts, frmplatskaites), each through its own handlers.
''' </summary>
Public Class PamatlidzekliTests
    Implements IDisposable

    Private Shared ReadOnly Formas As Global.Welvadex.My.MyProject.MyForms = Global.Welvadex.My.MyProject.Forms

    ''' <summary>A fresh database with the company's own client record (Tips 0), as the client screen makes it.</summary>
    Public Sub New()
        TestaDatubaze.Pieslegt()
        AddKlients("tests", -1, 0, 0, "SIA Paraugs", "", "LV", "LV-1010", "Rīga", "Iela 1", "40000000001", "", "", "", "", "", "", "")
        SetAtslega("Company", "SIA Paraugs")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AizvertFormas()
    End Sub

    Private Shared Function Skaitlis(SQL As String) As Decimal
        Return CDec(Zalktis_DAL.DAL.SelectScalar("tests", SQL))
    End Function

    ''' <summary>Two groups made in frmplgrupa and three cards in frmplsaraksts; returns the list form.</summary>
    Private Shared Function GrupasUnKartites() As frmplsaraksts
        Dim Grupas = Formas.frmplgrupa
        Grupas.Show()
        Using d As New Dialogi("10", "Ēkas", "20", "Iekārtas")
            Grupas.ToolStripButton1.PerformClick()
            Grupas.ToolStripButton1.PerformClick()
            Assert.Equal(4, d.Teksti.Count)
        End Using
        Dim Saraksts = Formas.frmplsaraksts
        Saraksts.Show()
        Using d As New Dialogi()
            For i = 1 To 3
                Saraksts.ToolStripButton1.PerformClick()
            Next
            Assert.Empty(d.Teksti)
        End Using
        Return Saraksts
    End Function

    ''' <summary>Opens the card in row Rinda of the list (Atvērt) and returns frmpl showing it.</summary>
    Private Shared Function Atvert(Saraksts As frmplsaraksts, Rinda As Integer) As frmpl
        Saraksts.IGrid1.CurRow = Saraksts.IGrid1.Rows(Rinda)
        Using d As New Dialogi()
            Saraksts.ToolStripButton2.PerformClick()
            Assert.Empty(d.Teksti)
        End Using
        Return Formas.frmpl
    End Function

    ''' <summary>Fills the card open in frmpl and saves it, with an acquisition (code 1) and any further entries.</summary>
    Private Shared Sub Aizpildit(Karte As frmpl, Grupa As Integer, InvNr As String, Nosaukums As String, Fin As String, Nod As String, ParamArray Ieraksti()() As Object)
        Karte.Combo1.SelectedIndex = Grupa
        Karte.Text1.Text = InvNr
        Karte.Text2.Text = "K" & InvNr
        Karte.Text3.Text = Nosaukums
        Karte.Text5.Text = Fin
        Karte.Text6.Text = Nod
        For Each r In Ieraksti
            Karte.Rindas.Rows.Add(-1, r(0), frmpl.Operacijas.First(Function(o) Val(o) = r(1)), r(2), r(3), "")
        Next
        Using d As New Dialogi()
            Karte.ToolStripButton1.PerformClick()
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    ''' <summary>The window system's activation of a form (frmMain, its MDI parent, is not shown in the tests).</summary>
    Private Shared Sub Aktivizet(Forma As Form)
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forma, {EventArgs.Empty})
    End Sub

    ''' <summary>The texts on every page of the report that a print button shows in PrePrintForm, with no error on the way.</summary>
    Private Shared Function Atskaite(Drukat As Action) As List(Of String)
        Using d As New Dialogi()
            Drukat()
            Assert.Empty(d.Teksti)
        End Using
        Dim Forma = Formas.frmMain.MdiChildren.OfType(Of PrePrintForm).Last()
        Dim Teksti = Forma.Viewer1.Document.Pages.Cast(Of Page).SelectMany(Function(p) p.Items.Select(Function(i) i.Text)).ToList()
        Forma.Close()
        Return Teksti
    End Function

    <Fact>
    Public Sub GrupasUnKartitesIzveidoLaboUnDzes()
        Dim Saraksts = GrupasUnKartites()
        Dim Grupas = Formas.frmplgrupa
        Assert.Equal({"10", "20"}, Enumerable.Range(0, Grupas.IGrid1.Rows.Count).Select(Function(i) CStr(Grupas.IGrid1.Cells(i, 1).Value)))
        Assert.Equal(3, Saraksts.IGrid1.Rows.Count)
        Assert.Equal(3, Skaitlis("SELECT COUNT(*) FROM PLsaraksts WHERE PLnosaukums = '?' AND PLgrupaID = (SELECT MIN(PLgrupaID) FROM PLgrupa)"))

        ' A group is renamed; the one in use can't be deleted, the other can.
        Grupas.IGrid1.CurRow = Grupas.IGrid1.Rows(0)
        Using d As New Dialogi("11", "Ēkas un būves", "Yes", "OK", "Yes")
            Grupas.ToolStripButton2.PerformClick()
            Grupas.IGrid1.CurRow = Grupas.IGrid1.Rows(0)
            Grupas.ToolStripButton3.PerformClick()
            Assert.Contains(d.Teksti, Function(t) t.Contains("ar to ir saistīti 3 pamatlīdzekļi"))
            Grupas.IGrid1.CurRow = Grupas.IGrid1.Rows(1)
            Grupas.ToolStripButton3.PerformClick()
        End Using
        Assert.Equal(1, Grupas.IGrid1.Rows.Count)
        Assert.Equal("Ēkas un būves", Grupas.IGrid1.Cells(0, 2).Value)

        ' A card is deleted with its entries.
        Dim ID As Integer = Saraksts.IGrid1.Cells(0, 0).Value
        AddPLdati(-1, ID, #1/15/2024#, 100, 0, 1, "")
        Saraksts.IGrid1.CurRow = Saraksts.IGrid1.Rows(0)
        Using d As New Dialogi("Yes")
            Saraksts.ToolStripButton3.PerformClick()
        End Using
        Assert.Equal(2, Saraksts.IGrid1.Rows.Count)
        Assert.Equal(0, Skaitlis("SELECT COUNT(*) FROM PLdati WHERE PLsarakstsID = " & ID))
    End Sub

    <Fact>
    Public Sub KartiAtverLaboUnSaglaba()
        Dim Saraksts = GrupasUnKartites()
        Dim Karte = Atvert(Saraksts, 0)
        Assert.Equal("?", Karte.Text3.Text)
        Assert.Equal("SIA Paraugs", Karte.Combo2.Text)
        Aizpildit(Karte, 1, "001", "Dators", "20", "25", {#1/15/2024#, 1, 1200D, 0D}, {#3/31/2024#, 5, 200D, 0D})
        Dim ID As Integer = Skaitlis("SELECT PLsarakstsID FROM PLsaraksts WHERE PLinvnr = '001'")
        Assert.Equal("Iekārtas", Zalktis_DAL.DAL.SelectScalar("tests", "SELECT PLgrupanosaukums FROM PLgrupa, PLsaraksts WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID AND PLsarakstsID = " & ID))
        Assert.Equal(20D, Skaitlis("SELECT PLfinnoliet FROM PLsaraksts WHERE PLsarakstsID = " & ID))
        Assert.Equal(2, Karte.Rindas.Rows.Count)

        ' Reopened from the list: an entry changed, one deleted.
        Karte.Close()
        Aktivizet(Saraksts)
        Karte = Atvert(Saraksts, Enumerable.Range(0, 3).First(Function(i) Saraksts.IGrid1.Cells(i, 1).Value = "001"))
        Assert.Equal("Dators", Karte.Text3.Text)
        Assert.Equal("20 Iekārtas", Karte.Combo1.Text)
        Karte.Rindas.Rows(0)("PLsumplus") = 1500D
        Karte.Rindas.Rows(1).Delete()
        Karte.ToolStripButton1.PerformClick()
        Assert.Equal(1500D, Skaitlis("SELECT SUM(PLsumplus) FROM PLdati WHERE PLsarakstsID = " & ID))
        Assert.Equal(1, Karte.Rindas.Rows.Count)
    End Sub

    ''' <summary>
    ''' The groups and cards of GrupasUnKartites filled in frmpl: 001 (group 20) bought for 1200 on
    ''' 15.01.2024, 002 (group 10) for 6000 on 10.03.2024, 003 (group 20) for 500 on 01.02.2024 and
    ''' written off (code 3) on 30.06.2024.
    ''' </summary>
    Private Shared Function TrisKartites() As frmplsaraksts
        Dim Saraksts = GrupasUnKartites()
        Aizpildit(Atvert(Saraksts, 0), 1, "001", "Dators", "20", "25", {#1/15/2024#, 1, 1200D, 0D})
        Aizpildit(Atvert(Saraksts, 1), 0, "002", "Noliktava", "10", "10", {#3/10/2024#, 1, 6000D, 0D})
        Aizpildit(Atvert(Saraksts, 2), 1, "003", "Printeris", "20", "35", {#2/1/2024#, 1, 500D, 0D}, {#6/30/2024#, 3, 0D, 0D})
        Formas.frmpl.Close()
        Aktivizet(Saraksts)
        Return Saraksts
    End Function

    ''' <summary>Runs frmplnol: financial (code 10) or tax (code 11) depreciation calculated, or deleted, on Datums; returns its messages.</summary>
    Private Shared Function Nolietojums(Finansu As Boolean, Aprekinat As Boolean, Datums As Date) As List(Of String)
        Dim Forma = Formas.frmplnol
        Forma.Show()
        Forma.Option1.Checked = Finansu
        Forma.Option2.Checked = Not Finansu
        Forma.Option3.Checked = Aprekinat
        Forma.Option4.Checked = Not Aprekinat
        Forma.DateTimePicker1.Value = Datums
        Using d As New Dialogi("OK", "OK", "OK", "OK")
            Forma.Command1.PerformClick()
            Return d.Teksti
        End Using
    End Function

    ''' <summary>The sums of one kind of entry per card, by inventory number.</summary>
    Private Shared Function Summas(Kods As Integer) As Dictionary(Of String, Decimal)
        Return Zalktis_DAL.DAL.GetDataTable("tests", "SELECT PLinvnr, SUM(PLsumminus) FROM PLsaraksts, PLdati WHERE PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID AND PLdatikods = " & Kods & " GROUP BY PLinvnr").
            Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r(0)), Function(r) CDec(r(1)))
    End Function

    <Fact>
    Public Sub NolietojumsMenesimUnGadamUnDienasDzesana()
        Dim Saraksts = TrisKartites()
        ' June 2024: 5 months of 001 (1200 x 20% : 12 = 20 a month), 3 of 002 (6000 x 10% : 12 = 50); 003 is written off.
        Assert.Contains(Nolietojums(True, True, #6/30/2024#), Function(t) t.Contains("pabeigts 2 pamatlīdzekļiem"))
        Assert.Equal(New Dictionary(Of String, Decimal) From {{"001", 100D}, {"002", 150D}}, Summas(10))
        ' The year 2024: 25% and 10% of the value.
        Assert.Contains(Nolietojums(False, True, #12/31/2024#), Function(t) t.Contains("pabeigts 2 pamatlīdzekļiem"))
        Assert.Equal(New Dictionary(Of String, Decimal) From {{"001", 300D}, {"002", 600D}}, Summas(11))
        ' The rows show on the card.
        Dim Karte = Atvert(Saraksts, 0)
        Assert.Equal({"1 iegāde:1200", "10 finansu nolietojums:0", "11 nodokļu nolietojums:0"}, Karte.Rindas.Rows.Cast(Of DataRow).Select(Function(r) r("Operacija") & ":" & CInt(r("PLsumplus"))))
        Assert.Equal({0D, 100D, 300D}, Karte.Rindas.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("PLsumminus"))))
        Karte.Close()
        ' The financial rows of a day are deleted; the tax rows stay.
        Assert.Contains(Nolietojums(True, False, #6/30/2024#), Function(t) t.Contains("izpildīta 2 nolietojuma ierakstiem"))
        Assert.Empty(Summas(10))
        Assert.Equal(2, Summas(11).Count)
    End Sub

    <Fact>
    Public Sub NolietojumaNoteikumiMenesisGadsNorakstitieUnLikvidacijasVertiba()
        Dim Saraksts = TrisKartites()
        AddPLdati(-1, Skaitlis("SELECT PLsarakstsID FROM PLsaraksts WHERE PLinvnr = '001'"), #1/15/2024#, 1000D, 0D, 5, "")
        ' Monthly: counted from the last code-10 entry; the same month again adds nothing.
        Nolietojums(True, True, #6/30/2024#)
        Assert.Contains(Nolietojums(True, True, #6/15/2024#), Function(t) t.Contains("pabeigts 0 pamatlīdzekļiem"))
        Nolietojums(True, True, #7/31/2024#)
        Assert.Equal(120D, Summas(10)("001"))
        Assert.Equal(200D, Summas(10)("002"))
        ' 17 months more would be 340, but 001 stops at its value less the liquidation value (1200 - 1000).
        Nolietojums(True, True, #12/31/2025#)
        Assert.Equal(200D, Summas(10)("001"))
        Assert.Equal(1050D, Summas(10)("002"))
        ' Yearly: on what remains, once a year, and one year's charge however many have passed.
        Nolietojums(False, True, #12/31/2024#)
        Nolietojums(False, True, #3/31/2024#)
        Nolietojums(False, True, #12/31/2026#)
        Assert.Equal(300D + 225D, Summas(11)("001"))
        Assert.Equal(600D + 540D, Summas(11)("002"))
        ' The written-off card gets none.
        Assert.False(Summas(10).ContainsKey("003") OrElse Summas(11).ContainsKey("003"))
    End Sub

    <Fact>
    Public Sub SlegtaPeriodaNolietojumsTiekAtteikts()
        Dim Saraksts = TrisKartites()
        SetAtslega("Beigbilance", "2024/07/01")
        Dim Teksti = Nolietojums(True, True, #6/30/2024#)
        Assert.Equal(2, Teksti.Where(Function(t) t.Contains("Nav iespējams iegrāmatojums noblokētā laika periodā")).Count)
        Assert.Empty(Summas(10))
        Nolietojums(True, True, #7/1/2024#)
        Assert.Equal(2, Summas(10).Count)
        Formas.frmplnol.Close()
        ' On the card, an entry of the closed period is neither deleted nor added.
        Dim Karte = Atvert(Saraksts, 0)
        Karte.Rindas.Rows(0).Delete()
        Karte.Rindas.Rows.Add(-1, #6/1/2024#, frmpl.Operacijas(2), 50D, 0D, "")
        Using d As New Dialogi("OK", "OK")
            Karte.ToolStripButton1.PerformClick()
            Assert.Contains(d.Teksti, Function(t) t.Contains("Nav iespējams dzēst ierakstu noblokētā laika periodā"))
            Assert.Contains(d.Teksti, Function(t) t.Contains("Nav iespējams iegrāmatojums noblokētā laika periodā"))
        End Using
        Assert.Equal({1200D, 0D}, Karte.Rindas.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("PLsumplus"))))
    End Sub

    <Fact>
    Public Sub GrupuUnKartisuSarakstuIzdrukas()
        Dim Saraksts = TrisKartites()
        Nolietojums(True, True, #6/30/2024#)
        Formas.frmplnol.Close()
        Dim Teksti = Atskaite(Sub() Saraksts.ToolStripButton4.PerformClick())
        Assert.Contains("SIA Paraugs", Teksti)
        Assert.All({"001", "Dators", "20", "1200.00", "100.00", "1100.00", "002", "Noliktava", "6000.00", "150.00", "5850.00", "003", "500.00", "7700.00", "250.00", "7450.00"}, Sub(t) Assert.Contains(t, Teksti))
        Dim Grupas = Formas.frmplgrupa
        Teksti = Atskaite(Sub() Grupas.ToolStripButton5.PerformClick())
        Assert.All({"10", "Ēkas", "1", "6000.00", "150.00", "5850.00", "20", "Iekārtas", "2", "1700.00", "100.00", "1600.00", "3", "7700.00", "250.00", "7450.00"}, Sub(t) Assert.Contains(t, Teksti))
    End Sub

    ''' <summary>arpl2 and arpl3 for all the cards print one card each, its entries above its details.</summary>
    <Fact>
    Public Sub UzskaitesKartiteKatramPamatlidzeklim()
        TrisKartites()
        Dim Forma = Formas.frmplatskaites
        Forma.Show()
        For Each Poga In {"Command2_Click", "Command3_Click"}
            Dim Teksti = Atskaite(Sub() Nospiest(Forma, Poga))
            Assert.Equal({"15.01.2024", "001", "Dators", "10.03.2024", "002", "Noliktava", "01.02.2024", "30.06.2024", "003", "Printeris"},
                         Teksti.Where(Function(t) {"001", "002", "003", "Dators", "Noliktava", "Printeris", "15.01.2024", "10.03.2024", "01.02.2024", "30.06.2024"}.Contains(t)))
        Next
    End Sub

    ''' <summary>
    ''' Mono prints every page on the paper of the PrintDocument's default page settings,
    ''' which the card (arpl2) turns to landscape and the group list (arplgrupa) leaves portrait.
    ''' </summary>
    <Fact>
    Public Sub UzskaitesKartiteDrukajasGuleniski()
        TrisKartites()
        Formas.frmplatskaites.Show()
        Dim Guleniski = Function(Drukat As Action) As Boolean
                            Using d As New Dialogi()
                                Drukat()
                            End Using
                            Dim Skats = Formas.frmMain.MdiChildren.OfType(Of PrePrintForm).Last()
                            Using pd = GrapeCity.ActiveReports.PrintExtension.PrintDocumentOf(Skats.Viewer1.Document)
                                Skats.Close()
                                Return pd.DefaultPageSettings.Landscape
                            End Using
                        End Function
        Assert.True(Guleniski(Sub() Nospiest(Formas.frmplatskaites, "Command2_Click")))
        Assert.False(Guleniski(Sub() Formas.frmplgrupa.ToolStripButton5.PerformClick()))
    End Sub

    <Fact>
    Public Sub PamatlidzekluAtskaites()
        Dim Saraksts = TrisKartites()
        Nolietojums(True, True, #6/30/2024#)
        Nolietojums(False, True, #12/31/2024#)
        Formas.frmplnol.Close()
        Dim Forma = Formas.frmplatskaites
        Forma.Show()
        Forma.DateTimePicker1.Value = #1/1/2024#
        Forma.DateTimePicker2.Value = #12/31/2024#

        ' arpl1: each card at the period end; Check1 (checked at first) leaves the written-off one out.
        Dim Teksti = Atskaite(Sub() Forma.Command1.PerformClick())
        Assert.Contains("Pamalīdzekļu saraksts (stāvoklis uz 31.12.2024)", Teksti)
        Assert.All({"001", "1200.00", "100.00", "1100.00", "300.00", "900.00", "002", "6000.00", "150.00", "5850.00", "600.00", "5400.00", "7200.00", "6950.00", "6300.00"}, Sub(t) Assert.Contains(t, Teksti))
        Assert.DoesNotContain("003", Teksti)
        Forma.Check1.Checked = False
        Teksti = Atskaite(Sub() Forma.Command1.PerformClick())
        Assert.Contains("003", Teksti)
        Assert.Contains("7700.00", Teksti)

        ' arpl2 and arpl3: the card of 001, a row per entry with the running values. Command3 is
        ' hidden in the designer, so its handler is called.
        Forma.Combo4.SelectedIndex = 1
        For Each Poga In {Forma.Command2, Forma.Command3}
            Teksti = Atskaite(Sub() GetType(frmplatskaites).GetMethod(Poga.Name & "_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forma, {Poga, EventArgs.Empty}))
            Assert.Contains(If(Poga Is Forma.Command2, "Pamatlīdzekļu uzskaites kartīte", "Pamatlīdzekļa analītiskās uzskaites un nolietojuma aprēķina karte"), Teksti)
            Assert.All({"15.01.2024", "30.06.2024", "31.12.2024", "1200.00", "100.00", "1100.00", "300.00", "900.00", "001", "Dators", "K001", "SIA Paraugs"}, Sub(t) Assert.Contains(t, Teksti))
        Next

        ' arpl4 and arpl5: the period's turnover, financial and tax.
        Forma.Combo4.SelectedIndex = 0
        Teksti = Atskaite(Sub() Forma.Command4.PerformClick())
        Assert.All({"001", "1200.00", "100.00", "1100.00", "002", "6000.00", "150.00", "5850.00"}, Sub(t) Assert.Contains(t, Teksti))
        Teksti = Atskaite(Sub() Forma.Command5.PerformClick())
        Assert.All({"001", "1200.00", "300.00", "900.00", "002", "6000.00", "600.00", "5400.00"}, Sub(t) Assert.Contains(t, Teksti))
    End Sub

End Class
