' Builds a monthly XML report for VID EDS from six grids on the form and saves it to a new file
' the user chooses. The procedure first totals columns 2 to 7 of all six grids, because the
' document header carries those grand totals before any table. It then asks for confirmation and a
' file name, writes header fields from stored settings read through GetAtslega, and emits Tab1 to
' Tab6, one per grid, each holding per-row R elements followed by that table's own totals. A
' cancelled dialog leaves FileName as the empty string it was given, so cancelling is handled the
' same way as a missing name. A runtime error jumps to ErrorHandler, which discards a half-written
' file and reports the failure through Kluda.
Imports System.Xml

Partial Friend Class frmalguatskaitesVSAOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only for periods from 2009 on. DateTimePicker1 supplies the year for this gate and
    ''' also TaksGads and TaksMenesis, so the picker controls both whether export runs and which
    ''' period is reported. The order of steps matters: XmlTextWriter is forward-only and cannot go
    ''' back to insert values, so the grand totals must be finished before the header is written. No
    ''' file is created until the user has confirmed, picked a name and passed the existing-file
    ''' check.
    ''' </summary>
    Private Sub Eksport_To_VIDEDS_2009_2016()

10:         On Error GoTo ErrorHandler

11:         If DateTimePicker1.Value.Year < 2009 Then
12:             MessageBox.Show("Šis eksporta variants ir spēkā sākot ar 2009.gadu! Eksports netiks veikts!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
13:             Exit Sub
        End If

        ' Grand totals across all six grids, filled by the first six loops and written once in the
        ' header. Decimal keeps money sums exact, so adding 0.10 ten times gives exactly 1.00 with
        ' no rounding drift.
        Dim IenakumiKopa As Decimal
        Dim IemaksasKopa As Decimal
        Dim PrecIenakumiKopa As Decimal
        Dim PrecIemaksasKopa As Decimal
        Dim IetIedzKopa As Decimal
        Dim RiskaKopa As Decimal
        ' Per-table running totals shared by every Tab section. Each one grows only by the amounts
        ' actually written for that table's rows, is emitted after the table's Rs element and is
        ' then set back to 0, so the next table starts from zero.
        Dim IenakumiTab As Decimal
        Dim IemaksasTab As Decimal
        Dim PrecIenakumiTab As Decimal
        Dim PrecIemaksasTab As Decimal
        Dim IetIedzTab As Decimal
        Dim RiskaTab As Decimal
19:         Dim dlg As New SaveFileDialog

20:         Dim FailaNosaukums As String = ""
22:         Dim FailaNr As Integer = FreeFile()

        ' Shared index for every grid loop. In the writing loops Npk is i + 1, so the first row of
        ' each table is numbered 1 again, and numbering follows the grid's current row order.
        Dim i As Integer
        'DIENAS PERIODA DARBA DATI

        With IGrid1
38:             For i = 0 To .Rows.Count - 1
39:                 IenakumiKopa = IenakumiKopa + CDec(.Cells(i, "2").Value)
40:                 IemaksasKopa = IemaksasKopa + CDec(.Cells(i, "3").Value)
41:                 PrecIenakumiKopa = PrecIenakumiKopa + CDec(.Cells(i, "4").Value)
42:                 PrecIemaksasKopa = PrecIemaksasKopa + CDec(.Cells(i, "5").Value)
43:                 IetIedzKopa = IetIedzKopa + CDec(.Cells(i, "6").Value)
44:                 RiskaKopa = RiskaKopa + CDec(.Cells(i, "7").Value)
45:             Next i
        End With

        'DIENAS NEAPLIEKOT PISTU DARBA DATI

        With IGrid2
46:             For i = 0 To .Rows.Count - 1
47:                 IenakumiKopa = IenakumiKopa + CDec(.Cells(i, "2").Value)
48:                 IemaksasKopa = IemaksasKopa + CDec(.Cells(i, "3").Value)
49:                 PrecIenakumiKopa = PrecIenakumiKopa + CDec(.Cells(i, "4").Value)
50:                 PrecIemaksasKopa = PrecIemaksasKopa + CDec(.Cells(i, "5").Value)
51:                 IetIedzKopa = IetIedzKopa + CDec(.Cells(i, "6").Value)
52:                 RiskaKopa = RiskaKopa + CDec(.Cells(i, "7").Value)
53:             Next i
        End With

        'DIENAS IEPRIEKS NESNIEGTIE DARBA DATI

        With IGrid3
54:             For i = 0 To .Rows.Count - 1
55:                 IenakumiKopa = IenakumiKopa + CDec(.Cells(i, "2").Value)
56:                 IemaksasKopa = IemaksasKopa + CDec(.Cells(i, "3").Value)
57:                 PrecIenakumiKopa = PrecIenakumiKopa + CDec(.Cells(i, "4").Value)
58:                 PrecIemaksasKopa = PrecIemaksasKopa + CDec(.Cells(i, "5").Value)
59:                 IetIedzKopa = IetIedzKopa + CDec(.Cells(i, "6").Value)
60:                 RiskaKopa = RiskaKopa + CDec(.Cells(i, "7").Value)
61:             Next i
        End With

        'AUTORDARBA LIGUMI

        With IGrid4
72:             For i = 0 To .Rows.Count - 1

74:                 IenakumiKopa = IenakumiKopa + CDec(.Cells(i, "2").Value)
75:                 IemaksasKopa = IemaksasKopa + CDec(.Cells(i, "3").Value)
76:                 PrecIenakumiKopa = PrecIenakumiKopa + CDec(.Cells(i, "4").Value)
77:                 PrecIemaksasKopa = PrecIemaksasKopa + CDec(.Cells(i, "5").Value)
78:                 IetIedzKopa = IetIedzKopa + CDec(.Cells(i, "6").Value)
79:                 RiskaKopa = RiskaKopa + CDec(.Cells(i, "7").Value)

80:             Next i
        End With

        'OP, NEESOŠI NAV PERSONAS SĪKĀKA A/L NODOKLĮ MAKSĀTĀJI 

        With IGrid5
81:             For i = 0 To .Rows.Count - 1
82:                 IenakumiKopa = IenakumiKopa + CDec(.Cells(i, "2").Value)
83:                 IemaksasKopa = IemaksasKopa + CDec(.Cells(i, "3").Value)
84:                 PrecIenakumiKopa = PrecIenakumiKopa + CDec(.Cells(i, "4").Value)
85:                 PrecIemaksasKopa = PrecIemaksasKopa + CDec(.Cells(i, "5").Value)
86:                 IetIedzKopa = IetIedzKopa + CDec(.Cells(i, "6").Value)
87:                 RiskaKopa = RiskaKopa + CDec(.Cells(i, "7").Value)
88:             Next i
        End With

        'AUTORHONORĀRI

        With IGrid6
89:             For i = 0 To .Rows.Count - 1
90:                 IenakumiKopa = IenakumiKopa + CDec(.Cells(i, "2").Value)
91:                 IemaksasKopa = IemaksasKopa + CDec(.Cells(i, "3").Value)
92:                 PrecIenakumiKopa = PrecIenakumiKopa + CDec(.Cells(i, "4").Value)
93:                 PrecIemaksasKopa = PrecIemaksasKopa + CDec(.Cells(i, "5").Value)
94:                 IetIedzKopa = IetIedzKopa + CDec(.Cells(i, "6").Value)
95:                 RiskaKopa = RiskaKopa + CDec(.Cells(i, "7").Value)
96:             Next i
        End With

111:        If MessageBox.Show("Vai izveidot eksportējamo failu uz VID EDS ?", WelvadexVersija, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then

114:            Exit Sub

        End If

120:        dlg.CheckPathExists = True

130:        dlg.FileName = FailaNosaukums

136:        dlg.DefaultExt = "*.xml"
137:        dlg.Filter = "VID EDS datu faila formāts(*.xml)|*.xml"
140:        dlg.Title = "Eksportējamā faila veidošana uz VID EDS"

150:        MessageBox.Show(" Eksportējamam faila nosaukumam rakstīt nosaukumu vienā vārdā bez punkta, garumzīmēm un atšifrējuma "".duf"" vai "".xml"" (Zalktis pats pieliks "".duf"" vai "".xml"")! ", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Warning)
160:        dlg.ShowDialog()

170:        If dlg.FileName = "" Then
171:            MessageBox.Show("Faila nosaukums nav ierakstīts! Atkārtojiet veikt eksportu!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
172:            Exit Sub
        End If

175:        FailaNosaukums = dlg.FileName

        'PĀRBAUDA, VAI JAU NAV TĀDA FAILA DATU FAILU AR IEVADĪTO NOSAUKUMU ATRADUSI

190:        If System.IO.File.Exists(FailaNosaukums) = True Then

200:            MessageBox.Show("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
210:            Exit Sub

        End If
2090:       Dim writer As New XmlTextWriter(FailaNosaukums, System.Text.Encoding.UTF8)

        'XML faila veidošanas galvenie raksti

2110:       writer.WriteStartDocument()
2120:       writer.WriteStartElement("DokDDZv1")
2130:       writer.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
2140:       writer.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
2150:       writer.WriteElementString("TaksGads", DateTimePicker1.Value.Year)
2160:       writer.WriteElementString("TaksMenesis", DateTimePicker1.Value.Month)

2170:       Dim sAtslega As String = "NMR"
        ' Each header field is written only when its setting is non-empty. Otherwise a warning is
        ' shown, the element is left out and export carries on, so the file can still be produced
        ' without it. Right(..., 11) keeps the last 11 characters of the value after
        ' xmlTekstaParbaude, so a 13-character value loses its first two characters.
        If GetAtslega(sAtslega).Length > 0 Then writer.WriteElementString("NmrKods", Strings.Right(xmlTekstaParbaude(GetAtslega("NMR")), 11)) Else MessageBox.Show("Galvenajos parametros nav ievadīts uzņēmuma nodokļu maksātāja numurs!" & vbNewLine & "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Stop)
2180:       sAtslega = "Company"
        ' The company name is cut to its first 120 characters after xmlTekstaParbaude, and shorter
        ' names pass through unchanged. The same 120 limit is applied to VardsUzvards in every
        ' table below.
        If GetAtslega(sAtslega).Length > 0 Then writer.WriteElementString("NmNosaukums", Strings.Left(xmlTekstaParbaude(GetAtslega("Company")), 120)) Else MessageBox.Show("Galvenajos parametros nav ievadīts uzņēmuma nosaukums!" & vbNewLine & "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Stop)
2190:       If Val(Text1.Text) > 0 And Val(Text1.Text) < 32 Then writer.WriteElementString("IzmaksasDatums", Val(Text1.Text).ToString.Trim) Else MessageBox.Show("Nav norādīts vai ir nekorekti norādīts darba ienākumu izmaksas datums!" & vbNewLine & "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Stop)
2200:       sAtslega = "Direktors"
        ' The payment-day element written just before this accepts only Val(Text1.Text) from 1 to
        ' 31. Text "15" is written as 15. Text "0", "32", or text that Val reads as 0, only shows
        ' a warning and leaves the element out. The responsible person's name is limited to 120
        ' characters.
        If GetAtslega(sAtslega).Length > 0 Then writer.WriteElementString("AtbildPers", Strings.Left(xmlTekstaParbaude(GetAtslega("Direktors")), 120)) Else MessageBox.Show("Galvenajos parametros nav ievadīts vadītāja(atbildīgās personas) vārds, uzvārds!" & vbNewLine & "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Stop)
2220:       sAtslega = "Phone"
        ' The phone number is limited to 20 characters. The fill date written next is today's date
        ' with month and day zero-padded by {0:00}, so month 3 becomes "03", followed by a fixed
        ' T00:00:00 time part.
        If GetAtslega(sAtslega).Length > 0 Then writer.WriteElementString("Talrunis", Strings.Left(xmlTekstaParbaude(GetAtslega("Phone")), 20)) Else MessageBox.Show("Galvenajos parametros nav ievadīts tālruņa numurs!" & vbNewLine & "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Stop)
2230:       writer.WriteElementString("DatumsAizp", System.DateTime.Now.Year & "-" & String.Format("{0:00}", System.DateTime.Now.Month) & "-" & String.Format("{0:00}", System.DateTime.Now.Day) & "T" & "00:00:00")

2240:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiKopa))
2250:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasKopa))
2260:       writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(PrecIenakumiKopa))
2270:       writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(PrecIemaksasKopa))
2280:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzKopa))
2290:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaKopa))

        'DIENAS PERIODA DARBA DATI

2300:       writer.WriteStartElement("Tab1")
2310:       writer.WriteStartElement("Rs")

        ' In Tab1 (SamStat DN, DarbaVeids 1), PrecizetieIenakumi and PrecizetasIemaksas are
        ' written only when non-zero, and RiskaNod only when positive. Each of these is added to
        ' its table total inside the same If, so the totals match exactly what the rows contain.
        ' Hyphens are removed from PersonasKods before trimming, so "ab-cd" becomes "abcd".
        ' IemaksuDatums is written only when IsDate accepts the cell, and Stundas only when
        ' IsNumeric accepts it.
        With IGrid1
2320:           For i = 0 To .Rows.Count - 1

2330:               writer.WriteStartElement("R")
2340:               writer.WriteElementString("Npk", i + 1) 'darbinieka kartas numurs sarakstā
2350:               writer.WriteElementString("PersonasKods", Trim(Replace(.Cells(i, "PK").Value, "-", "")))
2360:               writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(CStr(.Cells(i, "VU").Value)), 120))

2370:               writer.WriteElementString("SamStat", "DN")
2380:               writer.WriteElementString("Ienakumi", xmlCiparuParbaude(CDec(.Cells(i, "2").Value)))
                ' Each amount goes through CDec twice, once for the element and once for the
                ' running total. A cell that CDec cannot convert raises an error that jumps to
                ' ErrorHandler, which closes and deletes the partial file.
                IenakumiTab += CDec(.Cells(i, "2").Value)
2390:               writer.WriteElementString("Iemaksas", xmlCiparuParbaude(CDec(.Cells(i, "3").Value)))
                ' Ienakumi and Iemaksas are always written, even when zero, unlike the corrected
                ' amounts on the next two lines.
                IemaksasTab += CDec(.Cells(i, "3").Value)
2400:               If CDec(.Cells(i, "4").Value) <> 0 Then writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(CDec(.Cells(i, "4").Value))) : PrecIenakumiTab += CDec(.Cells(i, "4").Value)
2410:               If CDec(.Cells(i, "5").Value) <> 0 Then writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(CDec(.Cells(i, "5").Value))) : PrecIemaksasTab += CDec(.Cells(i, "5").Value)
2420:               writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(CDec(.Cells(i, "6").Value)))
                ' RiskaNodPazime, written next, is 1 when column 7 is positive and 0 otherwise.
                ' For example, 0.36 gives 1, while 0 or a negative amount gives 0. A value that is
                ' not positive also skips RiskaNod and its total. Stundas goes through CInt, which
                ' rounds halves to even, so 7.5 becomes 8 and 8.5 also becomes 8.
                IetIedzTab += CDec(.Cells(i, "6").Value)

2430:               writer.WriteElementString("DarbaVeids", "1")
2440:               writer.WriteElementString("RiskaNodPazime", IIf(CDec(.Cells(i, "7").Value) > 0, 1, 0))
2450:               If CDec(.Cells(i, "7").Value) > 0 Then writer.WriteElementString("RiskaNod", xmlCiparuParbaude(CDec(.Cells(i, "7").Value))) : RiskaTab += CDec(.Cells(i, "7").Value)

2460:               If IsDate(.Cells(i, "OivDatums").Value) Then
2470:                   writer.WriteElementString("IemaksuDatums", CDate(.Cells(i, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
2480:               End If

2490:               If IsNumeric(.Cells(i, "Stundas").Value) = True Then
2500:                   writer.WriteElementString("Stundas", Trim(CInt(Val(.Cells(i, "Stundas").Value)))) 'Darbinieka darbā pavadītās stundas 
2510:               End If

2520:               writer.WriteEndElement()

2521:           Next i
        End With

2530:       writer.WriteEndElement()
2540:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiTab))
        ' The reset must come after the write: zeroing first would emit 0, and skipping the reset
        ' would carry Tab1 sums into Tab2's totals. The WriteEndElement before these totals closes
        ' Rs, so the totals sit directly inside Tab1.
        IenakumiTab = 0

2550:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasTab))
        IemaksasTab = 0

2560:       writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(PrecIenakumiTab))
        PrecIenakumiTab = 0

2570:       writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(PrecIemaksasTab))
        PrecIemaksasTab = 0

2580:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzTab))
        IetIedzTab = 0

2590:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaTab))
        ' From here all six accumulators are zero, which the Tab2 loop relies on. The next
        ' WriteEndElement closes Tab1.
        RiskaTab = 0

2600:       writer.WriteEndElement()

        'DIENAS NEAPLIEKOT PISTU DARBA DATI

2680:       writer.WriteStartElement("Tab2")
2690:       writer.WriteStartElement("Rs")

        ' Tab2 (SamStat DI) differs from Tab1: the corrected amounts and RiskaNod are written for
        ' every row, even when 0, and every value is added to the totals.
        With IGrid2
2700:           For i = 0 To .Rows.Count - 1

2710:               writer.WriteStartElement("R")
2720:               writer.WriteElementString("Npk", i + 1) 'darbinieka kartas numurs sarakstā
2730:               writer.WriteElementString("PersonasKods", Trim(Replace(.Cells(i, "PK").Value, "-", "")))
2740:               writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(CStr(.Cells(i, "VU").Value)), 120))

2750:               writer.WriteElementString("SamStat", "DI")
2760:               writer.WriteElementString("Ienakumi", xmlCiparuParbaude(CDec(.Cells(i, "2").Value)))
                IenakumiTab += CDec(.Cells(i, "2").Value)
2770:               writer.WriteElementString("Iemaksas", xmlCiparuParbaude(CDec(.Cells(i, "3").Value)))
                IemaksasTab += CDec(.Cells(i, "3").Value)
2780:               writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(CDec(.Cells(i, "4").Value)))
                PrecIenakumiTab += CDec(.Cells(i, "4").Value)
2790:               writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(CDec(.Cells(i, "5").Value)))
                PrecIemaksasTab += CDec(.Cells(i, "5").Value)
2800:               writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(CDec(.Cells(i, "6").Value)))
                IetIedzTab += CDec(.Cells(i, "6").Value)

2810:               writer.WriteElementString("DarbaVeids", "1")
2820:               writer.WriteElementString("RiskaNodPazime", IIf(CDec(.Cells(i, "7").Value) > 0, 1, 0))
2830:               writer.WriteElementString("RiskaNod", xmlCiparuParbaude(CDec(.Cells(i, "7").Value)))
                ' RiskaNod is added here even when zero or negative, so the Tab2 total is the
                ' plain sum of column 7 while RiskaNodPazime still follows the > 0 rule.
                RiskaTab += CDec(.Cells(i, "7").Value)

2840:               If IsDate(.Cells(i, "OivDatums").Value) Then
2850:                   writer.WriteElementString("IemaksuDatums", CDate(.Cells(i, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
2860:               End If

2870:               If IsNumeric(.Cells(i, "Stundas").Value) = True Then
2880:                   writer.WriteElementString("Stundas", Trim(CInt(Val(.Cells(i, "Stundas").Value)))) 'Darbinieka darbā pavadītās stundas 
2890:               End If

2900:               writer.WriteEndElement()

2910:           Next i
        End With

2920:       writer.WriteEndElement()
2930:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiTab))
        ' Same write-then-reset order as Tab1, so Tab3 begins with empty accumulators.
        IenakumiTab = 0

2940:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasTab))
        IemaksasTab = 0

2950:       writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(PrecIenakumiTab))
        PrecIenakumiTab = 0

2960:       writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(PrecIemaksasTab))
        PrecIemaksasTab = 0

2970:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzTab))
        IetIedzTab = 0

2980:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaTab))
        RiskaTab = 0

2990:       writer.WriteEndElement()

        'DIENAS IEPRIEKS NESNIEGTIE DARBA DATI

3010:       writer.WriteStartElement("Tab3")
3020:       writer.WriteStartElement("Rs")

        ' Tab3 (SamStat DP) follows the Tab2 pattern. Every row writes all amounts, including
        ' zeros, and all of them feed the totals.
        With IGrid3
3030:           For i = 0 To .Rows.Count - 1

3040:               writer.WriteStartElement("R")
3050:               writer.WriteElementString("Npk", i + 1) 'darbinieka kartas numurs sarakstā
3060:               writer.WriteElementString("PersonasKods", Trim(Replace(.Cells(i, "PK").Value, "-", "")))
3070:               writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(CStr(.Cells(i, "VU").Value)), 120))

3080:               writer.WriteElementString("SamStat", "DP")
3090:               writer.WriteElementString("Ienakumi", xmlCiparuParbaude(CDec(.Cells(i, "2").Value)))
                IenakumiTab += CDec(.Cells(i, "2").Value)
3100:               writer.WriteElementString("Iemaksas", xmlCiparuParbaude(CDec(.Cells(i, "3").Value)))
                IemaksasTab += CDec(.Cells(i, "3").Value)
3110:               writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(CDec(.Cells(i, "4").Value)))
                PrecIenakumiTab += CDec(.Cells(i, "4").Value)
3120:               writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(CDec(.Cells(i, "5").Value)))
                PrecIemaksasTab += CDec(.Cells(i, "5").Value)
3130:               writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(CDec(.Cells(i, "6").Value)))
                IetIedzTab += CDec(.Cells(i, "6").Value)

3140:               writer.WriteElementString("DarbaVeids", "1")
3150:               writer.WriteElementString("RiskaNodPazime", IIf(CDec(.Cells(i, "7").Value) > 0, 1, 0))
3160:               writer.WriteElementString("RiskaNod", xmlCiparuParbaude(CDec(.Cells(i, "7").Value)))
                ' As in Tab2, the risk amount is summed without the positive-only condition.
                RiskaTab += CDec(.Cells(i, "7").Value)

3170:               If IsDate(.Cells(i, "OivDatums").Value) Then
3180:                   writer.WriteElementString("IemaksuDatums", CDate(.Cells(i, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
3190:               End If

3200:               If IsNumeric(.Cells(i, "Stundas").Value) = True Then
3210:                   writer.WriteElementString("Stundas", Trim(CInt(Val(.Cells(i, "Stundas").Value)))) 'Darbinieka darbā pavadītās stundas 
3220:               End If

3230:               writer.WriteEndElement()

3240:           Next i
        End With

3250:       writer.WriteEndElement()
3260:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiTab))
        IenakumiTab = 0

3270:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasTab))
        IemaksasTab = 0

3280:       writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(PrecIenakumiTab))
        PrecIenakumiTab = 0

3290:       writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(PrecIemaksasTab))
        PrecIemaksasTab = 0

3300:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzTab))
        IetIedzTab = 0

3310:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaTab))
        ' All accumulators are zero again when Tab4 begins.
        RiskaTab = 0

3320:       writer.WriteEndElement()

        'AUTORDARBA LĪGUMI

3340:       writer.WriteStartElement("Tab4")
3350:       writer.WriteStartElement("Rs")

        ' Tab4 (SamStat DN, DarbaVeids "I") writes only IetIedzNodoklis and, when positive,
        ' RiskaNod as amounts for each row. Columns 2 to 5 of IGrid4 were added to the header
        ' grand totals in the first loops but are not added to these table accumulators.
        With IGrid4

3360:           For i = 0 To .Rows.Count - 1

3370:               writer.WriteStartElement("R")
3380:               writer.WriteElementString("Npk", i + 1) 'darbinieka kartas numurs sarakstā
3390:               writer.WriteElementString("PersonasKods", Trim(Replace(.Cells(i, "PK").Value, "-", "")))
3400:               writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(CStr(.Cells(i, "VU").Value)), 120))

3410:               writer.WriteElementString("SamStat", "DN")

3460:               writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(CDec(.Cells(i, "6").Value)))
                ' Only this accumulator and RiskaTab change during the Tab4 loop.
                IetIedzTab += CDec(.Cells(i, "6").Value)

3470:               writer.WriteElementString("DarbaVeids", "I")
3480:               writer.WriteElementString("RiskaNodPazime", IIf(CDec(.Cells(i, "7").Value) > 0, 1, 0))

3490:               If CDec(.Cells(i, "7").Value) > 0 Then writer.WriteElementString("RiskaNod", xmlCiparuParbaude(CDec(.Cells(i, "7").Value))) : RiskaTab += CDec(.Cells(i, "7").Value)

3500:               If IsDate(.Cells(i, "OivDatums").Value) Then
3510:                   writer.WriteElementString("IemaksuDatums", CDate(.Cells(i, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
3520:               End If

3530:               If IsNumeric(.Cells(i, "Stundas").Value) = True Then
3540:                   writer.WriteElementString("Stundas", Trim(CInt(Val(.Cells(i, "Stundas").Value)))) 'Darbinieka darbā pavadītās stundas 
3550:               End If

3560:               writer.WriteEndElement()

3570:           Next i
        End With

3580:       writer.WriteEndElement()
3590:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiTab))
        ' The Tab4 loop never adds to IenakumiTab or IemaksasTab, so after the Tab3 reset these
        ' two elements are written as 0. Tab4 writes no corrected-amount totals.
        IenakumiTab = 0

3600:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasTab))
        IemaksasTab = 0

3630:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzTab))
        IetIedzTab = 0

3640:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaTab))
        ' With this reset every accumulator is zero for Tab5.
        RiskaTab = 0

3650:       writer.WriteEndElement()

        'OP, NEESOŠI NAV PERSONAS SĪKĀKA A/L NODOKLĮ MAKSĀTĀJI 

3700:       writer.WriteStartElement("Tab5")
3710:       writer.WriteStartElement("Rs")

        ' Tab5 (SamStat CN) follows Tab1's rules: corrected amounts are written and summed only
        ' when non-zero, and RiskaNod only when positive.
        With IGrid5
3720:           For i = 0 To .Rows.Count - 1

3730:               writer.WriteStartElement("R")
3740:               writer.WriteElementString("Npk", i + 1) 'darbinieka kartas numurs sarakstā
3750:               writer.WriteElementString("PersonasKods", Trim(Replace(.Cells(i, "PK").Value, "-", "")))
3760:               writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(CStr(.Cells(i, "VU").Value)), 120))

3770:               writer.WriteElementString("SamStat", "CN")

3780:               writer.WriteElementString("Ienakumi", xmlCiparuParbaude(CDec(.Cells(i, "2").Value)))
                IenakumiTab += CDec(.Cells(i, "2").Value)

3790:               writer.WriteElementString("Iemaksas", xmlCiparuParbaude(CDec(.Cells(i, "3").Value)))
                IemaksasTab += CDec(.Cells(i, "3").Value)
3800:               If CDec(.Cells(i, "4").Value) <> 0 Then writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(CDec(.Cells(i, "4").Value))) : PrecIenakumiTab += CDec(.Cells(i, "4").Value)
3810:               If CDec(.Cells(i, "5").Value) <> 0 Then writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(CDec(.Cells(i, "5").Value))) : PrecIemaksasTab += CDec(.Cells(i, "5").Value)

3820:               writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(CDec(.Cells(i, "6").Value)))
                ' The Ienakumi, Iemaksas and IetIedzNodoklis totals in Tab5 always match the row
                ' values, because these three are written and summed unconditionally.
                IetIedzTab += CDec(.Cells(i, "6").Value)

3830:               writer.WriteElementString("DarbaVeids", "1")
3840:               writer.WriteElementString("RiskaNodPazime", IIf(CDec(.Cells(i, "7").Value) > 0, 1, 0))
3850:               If CDec(.Cells(i, "7").Value) > 0 Then writer.WriteElementString("RiskaNod", xmlCiparuParbaude(CDec(.Cells(i, "7").Value))) : RiskaTab += CDec(.Cells(i, "7").Value)

3860:               If IsDate(.Cells(i, "OivDatums").Value) Then
3870:                   writer.WriteElementString("IemaksuDatums", CDate(.Cells(i, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
3880:               End If

3890:               If IsNumeric(.Cells(i, "Stundas").Value) = True Then
3900:                   writer.WriteElementString("Stundas", Trim(CInt(Val(.Cells(i, "Stundas").Value)))) 'Darbinieka darbā pavadītās stundas 
3910:               End If

3920:               writer.WriteEndElement()

3921:           Next i
        End With

3930:       writer.WriteEndElement()
3940:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiTab))
        IenakumiTab = 0

3950:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasTab))
        IemaksasTab = 0

3960:       writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(PrecIenakumiTab))
        PrecIenakumiTab = 0

3970:       writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(PrecIemaksasTab))
        PrecIemaksasTab = 0

3980:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzTab))
        IetIedzTab = 0

3990:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaTab))
        ' This reset leaves every accumulator at zero for Tab6.
        RiskaTab = 0

4000:       writer.WriteEndElement()

        'NODOKĻA AIZTUREŠANA NO AUTORHONORĀRIEM 

4300:       writer.WriteStartElement("Tab6")
4310:       writer.WriteStartElement("Rs")

        ' Tab6 (SamStat CP) repeats the Tab5 rules for IGrid6, including DarbaVeids 1 and the
        ' positive-only RiskaNod.
        With IGrid6
4320:           For i = 0 To .Rows.Count - 1

4330:               writer.WriteStartElement("R")
4340:               writer.WriteElementString("Npk", i + 1) 'darbinieka kartas numurs sarakstā
4350:               writer.WriteElementString("PersonasKods", Trim(Replace(.Cells(i, "PK").Value, "-", "")))
4360:               writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(CStr(.Cells(i, "VU").Value)), 120))

4370:               writer.WriteElementString("SamStat", "CP")

4380:               writer.WriteElementString("Ienakumi", xmlCiparuParbaude(CDec(.Cells(i, "2").Value)))
                IenakumiTab += CDec(.Cells(i, "2").Value)

4390:               writer.WriteElementString("Iemaksas", xmlCiparuParbaude(CDec(.Cells(i, "3").Value)))
                IemaksasTab += CDec(.Cells(i, "3").Value)
4400:               If CDec(.Cells(i, "4").Value) <> 0 Then writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(CDec(.Cells(i, "4").Value))) : PrecIenakumiTab += CDec(.Cells(i, "4").Value)
4410:               If CDec(.Cells(i, "5").Value) <> 0 Then writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(CDec(.Cells(i, "5").Value))) : PrecIemaksasTab += CDec(.Cells(i, "5").Value)

4420:               writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(CDec(.Cells(i, "6").Value)))
                ' Rows whose column 7 is 0 still get RiskaNodPazime 0 but no RiskaNod element.
                IetIedzTab += CDec(.Cells(i, "6").Value)

4430:               writer.WriteElementString("DarbaVeids", "1")
4440:               writer.WriteElementString("RiskaNodPazime", IIf(CDec(.Cells(i, "7").Value) > 0, 1, 0))
4450:               If CDec(.Cells(i, "7").Value) > 0 Then writer.WriteElementString("RiskaNod", xmlCiparuParbaude(CDec(.Cells(i, "7").Value))) : RiskaTab += CDec(.Cells(i, "7").Value)

4460:               If IsDate(.Cells(i, "OivDatums").Value) Then
4470:                   writer.WriteElementString("IemaksuDatums", CDate(.Cells(i, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
4480:               End If

4490:               If IsNumeric(.Cells(i, "Stundas").Value) = True Then
4500:                   writer.WriteElementString("Stundas", Trim(CInt(Val(.Cells(i, "Stundas").Value)))) 'Darbinieka darbā pavadītās stundas 
4510:               End If

4520:               writer.WriteEndElement()

4521:           Next i
        End With

4530:       writer.WriteEndElement()
4540:       writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IenakumiTab))
        IenakumiTab = 0

4550:       writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IemaksasTab))
        IemaksasTab = 0

4560:       writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(PrecIenakumiTab))
        PrecIenakumiTab = 0

4570:       writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(PrecIemaksasTab))
        PrecIemaksasTab = 0

4580:       writer.WriteElementString("IetIedzNodoklis", xmlCiparuParbaude(IetIedzTab))
        IetIedzTab = 0

4590:       writer.WriteElementString("RiskaNod", xmlCiparuParbaude(RiskaTab))
        ' The next WriteEndElement closes Tab6 and the one after it closes the DokDDZv1 root. The
        ' file is complete on disk only once Close flushes it, and that happens before the success
        ' message.
        RiskaTab = 0

4600:       writer.WriteEndElement()

5000:       writer.WriteEndElement()
5010:       writer.WriteEndDocument()
5020:       writer.Close()

5070:       MessageBox.Show("Eksports ir pabeigts!" & vbNewLine & "Faila adrese:" & FailaNosaukums, WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Information)

9200:       Exit Sub

' Reached from any runtime error after On Error GoTo, including errors during the first totalling
' loops. FileClose() with no arguments closes every file opened through the VB FileOpen functions.
' Kluda then receives Erl(), which is the last numeric line label reached before the error, along
' with the error number, source and description.
ErrorHandler:
9201:       FileClose()
            ' writer is Nothing when the error happened before the XmlTextWriter was created, so
            ' there is no file to remove. When the error happened after Close, WriteState is
            ' Closed and the finished file is kept.
            If writer IsNot Nothing AndAlso writer.WriteState <> WriteState.Closed Then
                writer.Close()
                ' The delete comes after Close so the writer no longer holds the file open.
                ' Removing the partial file lets the user retry with the same name, which the
                ' existing-file check would otherwise refuse.
                System.IO.File.Delete(FailaNosaukums)
            End If

9220:       System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
9230:       Kluda(Me.Name, "Eksport_To_VIDEDS_2009_2016", Erl(), Err.Number, Err.Source, Err.Description)

    End Sub

End Class
