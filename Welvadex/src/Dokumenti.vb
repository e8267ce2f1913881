Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' What the client, cash-order and invoice screens share: a combo of clients (VB6 ItemData =
''' KlientsID), the text templates of frmtekstusagatves, the lists of a posting row's journal column
''' (HronoGram.IenemIzdevTips) and VAT mode (HronoGram.PVNRezims), printing, and the plain layout
''' of an entry screen.
''' </summary>
Friend Module Dokumenti

    ''' <summary>Hronopaligs.Dokumentaveids of each entry screen's documents.</summary>
    Friend Const IenemumuOrderis As Integer = 1, IzdevumuOrderis As Integer = 2, Rekins As Integer = 7

    ''' <summary>Klients.Tips: 0 the company itself, 3 its employees, 10 its structural units (Tips1 = the company).</summary>
    Friend ReadOnly KlientuTipi As String() = {"1|Juridiska persona", "2|Fiziska persona", "3|Darbinieks", "0|Pašu uzņēmums", "10|Struktūrvienība"}

    ''' <summary>
    ''' Fills a combo with every client as "Uzvards Vards", its KlientsID kept as the item's ItemData,
    ''' after "&lt;visi&gt;" (no ItemData: every client) where asked; the client chosen before stays chosen.
    ''' </summary>
    Friend Sub PilditKlientus(ByVal Combo As ComboBox, Optional ByVal Visi As Boolean = False)
        Dim KlientsID As Integer = VB6.GetItemData(Combo, Combo.SelectedIndex)
        Combo.Items.Clear()
        If Visi Then Combo.Items.Add("<visi>")
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable("Dokumenti", "SELECT KlientsID, Uzvards, Vards FROM Klients ORDER BY Uzvards, Vards").Rows
            VB6.SetItemData(Combo, Combo.Items.Add(Trim(r("Uzvards") & " " & r("Vards"))), r("KlientsID"))
        Next
        AutoSetIDCombo(Combo, KlientsID)
    End Sub

    ''' <summary>Runs a report and shows it in PrePrintForm.</summary>
    Friend Sub Drukat(ByVal rpt As GrapeCity.ActiveReports.SectionReport)
        Dim frm As New PrePrintForm
        rpt.Run()
        frm.Viewer1.Document = rpt.Document
        ParaditF(frm)
    End Sub

    ''' <summary>A grid cell's number; 0 where it holds none.</summary>
    Friend Function Skaitlis(ByVal Vertiba As Object) As Decimal
        Return If(IsNumeric(Vertiba), CDec(Vertiba), 0D)
    End Function

    ''' <summary>The filled lines 0 to 19 of a text template of frmtekstusagatves, e.g. "txt-ienemier-pamat".</summary>
    Friend Function Sagataves(ByVal Kods As String) As String()
        Return Enumerable.Range(0, 20).Select(Function(i) GetAtslega(Kods & i)).Where(Function(t) Trim(t) <> "").ToArray()
    End Function

    ''' <summary>
    ''' The journal column of a cash order's row (HronoGram.IenemIzdevTips): the column number of the
    ''' income/expense journal (arsaimnd2_2018, MK Nr. 188 annex 1): 13 to 17 are receipts, 19 to 23
    ''' payments, and 191, 201, 211 the part of 19, 20, 21 that is included in a limited amount.
    ''' </summary>
    Friend Function ZurnalaAilas(ByVal Ienemumi As Boolean) As iGDropDownList
        If Ienemumi Then
            Return Saraksts("13|Ieņēmumi no lauksaimnieciskās ražošanas", "14|Ieņēmumi no citiem saimnieciskās darbības veidiem",
                            "15|Neapliekamās subsīdijas", "16|Citi neapliekamie ienākumi", "17|Ieņēmumi, kas nav attiecināmi uz ienākuma nodokļa aprēķināšanu")
        End If
        Return Saraksts("19|Izdevumi, kas saistīti ar lauksaimniecisko ražošanu", "191|Izdevumi, kas saistīti ar lauksaimniecisko ražošanu (ierobežotā apmērā)",
                        "20|Izdevumi, kas saistīti ar citiem saimnieciskās darbības veidiem", "201|Izdevumi, kas saistīti ar citiem saimnieciskās darbības veidiem (ierobežotā apmērā)",
                        "21|Proporcionāli sadalāmie izdevumi", "211|Proporcionāli sadalāmie izdevumi (ierobežotā apmērā)",
                        "22|Ar saimniecisko darbību nesaistītās izmaksas", "23|Izdevumi, kas nav attiecināmi uz ienākuma nodokļa aprēķināšanu")
    End Function

    ''' <summary>
    ''' The VAT modes of a posting row (HronoGram.PVNRezims), each shown with the VAT return row that
    ''' sums it (VatReportForm*.PVNAtskrindsumma): 1xx the value of supplies, 2xx the VAT on them
    ''' (1xx + 100), 3xx the value of purchases and 4xx their input VAT; 0 is outside VAT. An invoice
    ''' takes only the supplies (TikaiPiegades).
    ''' </summary>
    Friend Function PVNRezimi(Optional ByVal TikaiPiegades As Boolean = False) As iGDropDownList
        PVNRezimi = Saraksts("0|Bez PVN", "110|41 Ar PVN standartlikmi apliekamie darījumi", "111|41.1 Iekšzemē veiktie darījumi, par kuriem nodokli maksā saņēmējs",
                        "120|42 Ar PVN samazināto likmi 12% apliekamie darījumi", "121|42.1 Ar PVN samazināto likmi 5% apliekamie darījumi",
                        "131|44 Darījumi, kas veikti brīvostās un SEZ", "132|45 Uz ES dalībvalstīm piegādātās preces",
                        "133|46 Ārpuskopienas preču piegādes muitas noliktavās un brīvajās zonās", "134|47 Uz ES dalībvalstīm piegādātie jaunie transportlīdzekļi",
                        "135|48 Par sniegtajiem pakalpojumiem", "136|48.1 Eksportētās preces", "140|48.2 Citās valstīs veiktie darījumi", "141|49 Ar PVN neapliekamie darījumi",
                        "150|50 No ES dalībvalstīm saņemtās preces un pakalpojumi (standartlikme)", "160|51 No ES dalībvalstīm saņemtās preces (12 %)",
                        "161|51.1 No ES dalībvalstīm saņemtās preces (5 %)", "210|52 PVN ar standartlikmi apliekamiem darījumiem",
                        "220|53 PVN ar samazināto likmi 12 % apliekamiem darījumiem", "221|53.1 PVN ar samazināto likmi 5 % apliekamiem darījumiem",
                        "230|54 PVN par saņemtajiem pakalpojumiem", "240|55 PVN par precēm un pakalpojumiem no ES dalībvalstīm (standartlikme)",
                        "250|56 PVN par precēm no ES dalībvalstīm (12 %)", "251|56.1 PVN par precēm no ES dalībvalstīm (5 %)", "260|57 Korekcijas (aprēķinātā nodokļa samazinājums)",
                        "310|Importēto preču vērtība", "320|Iekšzemē saņemto preču un pakalpojumu vērtība",
                        "410|61 PVN par importētajām precēm", "420|62 PVN par precēm un pakalpojumiem iekšzemē",
                        "430|63 PVN saskaņā ar likuma 92.panta 1.daļas 4.punktu", "440|64 PVN par precēm un pakalpojumiem no ES dalībvalstīm",
                        "450|65 Lauksaimniekiem izmaksātā kompensācija", "460|66 PVN, kas nav atskaitāms kā priekšnodoklis", "470|67 Korekcijas (priekšnodokļa samazinājums)")
        If TikaiPiegades Then PVNRezimi.Items.RemoveAll(Function(i) i.Value < 100 OrElse i.Value >= 200)
    End Function

    ''' <summary>A drop-down list of "value|text" items.</summary>
    Friend Function Saraksts(ParamArray Vienumi() As String) As iGDropDownList
        Saraksts = New iGDropDownList
        For Each v In Vienumi
            Saraksts.Items.Add(CInt(v.Split("|"c)(0)), v.Split("|"c)(1))
        Next
    End Function

    ''' <summary>
    ''' Lays an entry screen out: the labelled fields in a table on top, the buttons in a row at the
    ''' bottom, and the grids (docked by the caller) between them.
    ''' </summary>
    Friend Sub Izkartot(ByVal frm As Form, ByVal Lauki As Object(), ByVal Pogas As Control(), ParamArray Vidus() As Control)
        Dim Tabula As New TableLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .ColumnCount = 4, .Padding = New Padding(4)}
        For i = 0 To Lauki.Length - 1 Step 2
            Tabula.Controls.Add(New Label With {.Text = Lauki(i), .AutoSize = True, .Anchor = AnchorStyles.Left})
            DirectCast(Lauki(i + 1), Control).Width = 260
            Tabula.Controls.Add(Lauki(i + 1))
        Next
        Dim Josla As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .Padding = New Padding(4)}
        For Each p In Pogas
            p.AutoSize = True
        Next
        Josla.Controls.AddRange(Pogas)
        frm.Controls.AddRange(Vidus)
        frm.Controls.Add(Tabula)
        frm.Controls.Add(Josla)
        frm.ClientSize = New Size(760, 520)
    End Sub

End Module
