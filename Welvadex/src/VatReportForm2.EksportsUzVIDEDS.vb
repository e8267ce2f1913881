' Validates the VAT report grids and then streams them into an XML declaration file for VID EDS.
' Checks run first, in a fixed order: period year, overpayment amount, then partner VAT numbers in
' IGridPVN1I, SummaryGrid and PersonalGrid, then VAT numbers and country codes in IGridPVN2. The
' first failing row stops the export, selects the offending cell and switches to its tab. After a
' Yes/No confirmation and a save dialog that refuses existing files, an XmlTextWriter writes the
' parts in order: header and period, optional overpayment fields, the PVN totals block, then the
' PVN1I, PVN1II, PVN1III and PVN2 rows, then empty closing sections. In the totals block, IGridPVN
' rows feed R41–R51 from column 2, R52–R57 from column 6 and R61–R67 from column 4, and row
' "67-57" supplies both R57 and R67. Any runtime error jumps to the handler at the end, which
' closes and deletes the partial file.
Imports System.Xml

Partial Friend Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is written to disk until every check has passed, so a failed check leaves no file
    ''' behind. Each check shows a message, moves the grid's current cell to the bad column and
    ''' selects the tab holding that grid: 1 for PVN1I, 2 for SummaryGrid, 3 for PersonalGrid and 4
    ''' for IGridPVN2. The length-at-least-3 rule exists because the writer later takes the first
    ''' two characters as the country code (Substring(0, 2)) and the rest as the number (Mid from
    ''' 3). A shorter value would throw there and end in the error handler.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Holds a string of allowed PersonalGrid column "6" codes, and membership is tested with
        ' IndexOf. Because IndexOf of an empty string returns 0, an empty or missing code also
        ' counts as a match.
        Dim cn As String
10:     On Error GoTo Kludas_Apstrade
11:     If CInt(ComboBox1.Text) < 2018 Then
12:         MessageBox.Show("Šis eksporta variants ir spēkā sākot ar 2018.gada 1.janvāri! Eksports netiks veikts!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
13:         Exit Sub
        End If
40:     Dim FailaNosaukums As String = ""
        'Vai ir atļauts pārskaitīt pārmaksas summu uz kontu
46:     If CheckBox2.Checked = True Then
47:         If IsNumeric(TextBox1.Text) = False Then
48:             MessageBox.Show("Jums ir norādīts, ka deklarācijā rādīt 'pārskaitīt PVN pārmaksas summu uz apl.personas kontu', " & " bet neesat ievadījis saprotamu pārskaitāmo summu!" & "Mēģiniet vēlreiz ievadīt pārskaitāmo summu un var vēl veidot faila eksportu uz VID EDS", "Neizdevusī operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)
49:             Exit Sub
            End If
        End If
        'Pārbaudām vai visiem summas ierakstiem ir norādīts Darījuma partnera PVN nr.
        '====================================================================================================
53:     For i = 0 To IGridPVN1I.Rows.Count - 1
            ' DarVeids T, N and K rows skip the partner VAT number check because the writer never
            ' splits their column "2". T rows get no DpValsts, N and K rows get a fixed "LV", and
            ' none of the three writes DpNumurs. Every other row must pass the length check so its
            ' number can be split into country and number.
            If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "T" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "K" Then
                ' Acts as a "continue": it jumps to the Terp label just before Next, so the length
                ' check below is skipped for this row only.
                GoTo Terp
            End If

54:         If Len(CStr(IGridPVN1I.Cells(i, "2").Value)) < 3 Then
                'Ja nav ievadīts darījuma partnera PVN numurs. Izvada par to paziņojumu un parāda lapu
55:             MessageBox.Show("PVN1 I.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                'Parāda norādi, kurā rindā nav ievadīts darījuma PVN Nr. Un pārslēdz tabu.
56:             IGridPVN1I.SetCurCell(i, "2")
57:             IGridPVN1I.Cells(i, "2").EnsureVisible()
58:             TabControl1.SelectedIndex = 1
59:             Exit Sub
            End If
' Target of the skip above; the loop carries on with the next row rather than stopping.
Terp:
        Next
        'Pārbaudām PVN 1 II daļas datus
        '====================================================================================================
143:    For i = 0 To SummaryGrid.Rows.Count - 1
144:        If IsNothing(SummaryGrid.Cells(i, "2").Value) Then
145:            MessageBox.Show("PVN1 II.daļas sarakstā darījuma partnerim nav ievadīts PVN numurs!", "Zalktis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                'Parāda norādi, kurā rindā nav ievadīts darījuma PVN Nr. Un pārslēdz tabu.
146:            SummaryGrid.SetCurCell(i, "2")
147:            SummaryGrid.Cells(i, "2").EnsureVisible()
148:            TabControl1.SelectedIndex = 2
149:            Exit Sub

            End If
154:        If Len(CStr(SummaryGrid.Cells(i, "2").Value)) < 3 Then
                'Ja nav ievadīts darījuma partnera PVN numurs. Izvada par to paziņojumu un parāda lapu
155:            MessageBox.Show("PVN1 II.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "Zalktis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                'Parāda norādi, kurā rindā nav ievadīts darījuma PVN Nr. Un pārslēdz tabu.
156:            SummaryGrid.SetCurCell(i, "2")
157:            SummaryGrid.Cells(i, "2").EnsureVisible()
158:            TabControl1.SelectedIndex = 2
159:            Exit Sub
            End If
        Next
        'Pārbaudām PVN 1 III daļas datus
        '====================================================================================================
163:    For i = 0 To PersonalGrid.Rows.Count - 1
164:        If CStr(PersonalGrid.Cells(i, "6").Value) = "T" Or CStr(PersonalGrid.Cells(i, "6").Value) = "X" Then
                'Ja tomēr ir apakš grupa
            Else
                'Ja nav ievadīts darījuma partnera PVN numurs. Izvada par to paziņojumu un parāda lapu
166:            If IsNothing(PersonalGrid.Cells(i, "2").Value) Then
167:                MessageBox.Show("PVN1 III.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    'Parāda norādi, kurā rindā nav ievadīts darījuma PVN Nr. Un pārslēdz tabu.
168:                PersonalGrid.SetCurCell(i, "2")
169:                PersonalGrid.Cells(i, "2").EnsureVisible()
170:                TabControl1.SelectedIndex = 3
                    ' A missing value and a value shorter than three characters produce the same
                    ' message and the same cell focus. The separate Nothing test simply catches
                    ' the empty cell first.
                    Exit Sub
                End If
                '====================================================================================================
172:            If Len(CStr(PersonalGrid.Cells(i, "2").Value)) < 3 Then
                    'Ja nav ievadīts darījuma partnera PVN numurs. Izvada par to paziņojumu un parāda lapu
173:                MessageBox.Show("PVN1 III.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
174:                PersonalGrid.SetCurCell(i, "2")
175:                PersonalGrid.Cells(i, "2").EnsureVisible()
176:                TabControl1.SelectedIndex = 3
177:                Exit Sub
                End If
            End If
        Next
        'Pārbaudām PVN 2 datus  PVN2 Saraksts
        '====================================================================================================
185:    For i = 0 To IGridPVN2.Rows.Count - 1
186:        If Len(CStr(IGridPVN2.Cells(i, "PvnNr").Value)) < 3 Then
187:            MessageBox.Show("Sarakstā darījuma partnerim nav norādīts korekts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
188:            IGridPVN2.SetCurCell(i, "PvnNr")
189:            IGridPVN2.Cells(i, "PvnNr").EnsureVisible()
190:            TabControl1.SelectedIndex = 4 'Parāda tabu ar kļūdu
191:            Exit Sub
            End If
        Next
        'Pārbaudām PVN 2 datus  PVN2 Saraksts
        '====================================================================================================
285:    For i = 0 To IGridPVN2.Rows.Count - 1
286:        If Len(CStr(IGridPVN2.Cells(i, "ValstsKods").Value)) < 2 Then
287:            MessageBox.Show("Sarakstā darījuma partnerim nav norādīts korekts valsts kods!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
288:            IGridPVN2.SetCurCell(i, "ValstsKods")
289:            IGridPVN2.Cells(i, "ValstsKods").EnsureVisible()
290:            TabControl1.SelectedIndex = 4 'Parāda tabu ar kļūdu
291:            Exit Sub
            End If
        Next
        'Jautā vai gribiet taisīt xml eksportu
311:    If DialogResult.No = MessageBox.Show("Vai izveidot eksportējamo failu xml uz VID EDS ?", My.Application.Info.AssemblyName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
            ' Answering No stops the export before the save dialog opens. At this point every grid
            ' row has passed validation.
            Exit Sub
        End If
320:    FileSave.CheckFileExists = False
330:    FileSave.FileName = FailaNosaukums
331:    FileSave.DefaultExt = "*.xml"
332:    FileSave.Filter = "VID EDS datu formāts(*.xml)|*.xml"
340:    FileSave.Title = "Eksportējamā datu faila veidošana uz VID EDS"
360:    FileSave.ShowDialog()
370:    If FileSave.FileName = "" Then
371:        MessageBox.Show("Faila nosaukums nav ierakstīts! Atkārtojiet veikt eksportu!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
372:        Exit Sub
        End If
374:    FailaNosaukums = FileSave.FileName
390:    If My.Computer.FileSystem.FileExists(FailaNosaukums) Then
400:        MessageBox.Show("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
410:        Exit Sub
        End If
500:    Dim documents As New XmlTextWriter(FailaNosaukums, System.Text.Encoding.UTF8)
2110:   documents.WriteStartDocument()
2120:   If CInt(ComboBox1.Text) < 2022 Or (CInt(ComboBox1.Text) = 2022 And ComboBox2.SelectedIndex < 9) Or (CInt(ComboBox1.Text) = 2022 And (ComboBox2.SelectedIndex >= 12 And ComboBox2.SelectedIndex <= 14)) Then
            'Iepriekšējais eksports
2121:       documents.WriteStartElement("DokPVNv6")
        Else
            'Jaunā eksports
2123:       documents.WriteStartElement("DokPVNv7")
        End If
2130:   documents.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
2140:   documents.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
2150:   documents.WriteElementString("ParskGads", ComboBox1.Text)
2160:   Select Case ComboBox2.SelectedIndex
            ' Indexes 0–11 are months, and ParskMen is index + 1 (index 4 gives 5). Root choice
            ' made above: years before 2022, and 2022 months up to September (index < 9) or
            ' quarters 1–3 (12–14), get DokPVNv6. For example, 2022 with index 9 (October) or 15
            ' (Q4) gets DokPVNv7, as does every later year.
            Case 0 To 11
                'Mēneši
2170:           documents.WriteElementString("ParskMen", ComboBox2.SelectedIndex + 1)
                ' The unused period element is still written, but as an empty element marked
                ' xsi:nil="true". The xsi prefix resolves to the namespace already declared on the
                ' root element.
                documents.WriteStartElement("ParskCeturksnis")
                documents.WriteAttributeString("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance", "true")
                documents.WriteEndElement()
            ' Indexes 12–15 are quarters, numbered index − 11 (index 13 gives quarter 2). ParskMen
            ' is then written as nil, mirroring the month case.
            Case 12 To 15
                'Ceturkšņi
2172:           documents.WriteElementString("ParskCeturksnis", ComboBox2.SelectedIndex - 11)
                documents.WriteStartElement("ParskMen")
                documents.WriteAttributeString("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance", "true")
                documents.WriteEndElement()
            ' Indexes 16–17 are half-years, numbered index − 15 (1 or 2). This branch writes
            ' neither ParskMen nor ParskCeturksnis.
            Case 16 To 17
                'Taksācijas pusgads
2174:           documents.WriteElementString("TaksPusgads", ComboBox2.SelectedIndex - 15)
            ' With no period element the file is closed and removed, and the export stops.
            Case Else
2176:           MessageBox.Show("Kļūda case izvēlē !!!!")
                ' The writer holds the file open, so it must be closed before DeleteFile can
                ' remove it.
                documents.Close()
                My.Computer.FileSystem.DeleteFile(FailaNosaukums)
                Exit Sub
        End Select

2190:   documents.WriteElementString("NmrKods", Strings.Right(xmlTekstaParbaude(GetAtslega("NMR")), 11))

        ' From 2021 on, the overpayment group is left out entirely, so the TextBox1 amount checked
        ' earlier is not written. Before 2021, SummaParm replaces commas with dots because Val
        ' only reads a dot as the decimal point: "12,50" becomes 12.5. CDec(TextBox1.Text) runs
        ' only when CheckBox2 is ticked, the same condition under which IsNumeric was checked at
        ' the start. IbanNumurs is cut to 21 characters and also appears only when the box is
        ' ticked.
        If CInt(ComboBox1.Text) < 2021 Then
2210:       documents.WriteElementString("SummaParm", xmlCiparuParbaude(Val(Replace(TextBox3.Text, ",", "."))))

            'Atzīme kas rāda vai PVN pārmaksu iesniedzējs vēlas, lai tiek pārskaitīta uz viņa kontu vai atstāts atlikumā.
2220:       documents.WriteElementString("ParmaksUzKontu", IIf(CheckBox2.Checked = True, "true", "false"))
2229:       If CheckBox2.Checked = True Then
2230:           documents.WriteElementString("ParmaksUzKontuSumma", xmlCiparuParbaude(CDec(TextBox1.Text)))
                'Rekvizīti jārāda tikai tad, ja ir ķeksis izvēlēts
2240:           documents.WriteElementString("IbanNumurs", Strings.Left(xmlTekstaParbaude(TextBox2.Text.Trim), 21))
            End If
        End If

2400:   documents.WriteStartElement("PVN")
        'ievelk summas
2420:   documents.WriteElementString("R41", xmlCiparuParbaude(IGridPVN.Cells("41", 2).Value))
2421:   documents.WriteElementString("R411", xmlCiparuParbaude(IGridPVN.Cells("4101", 2).Value))
2430:   documents.WriteElementString("R42", xmlCiparuParbaude(IGridPVN.Cells("42", 2).Value))
2431:   documents.WriteElementString("R421", xmlCiparuParbaude(IGridPVN.Cells("4201", 2).Value))
2440:   documents.WriteElementString("R43", xmlCiparuParbaude(IGridPVN.Cells("43", 2).Value))
2450:   documents.WriteElementString("R44", xmlCiparuParbaude(IGridPVN.Cells("44", 2).Value))
2460:   documents.WriteElementString("R45", xmlCiparuParbaude(IGridPVN.Cells("45", 2).Value))

2461:   documents.WriteElementString("R451", xmlCiparuParbaude(IGridPVN.Cells("4501", 2).Value))
2470:   documents.WriteElementString("R46", xmlCiparuParbaude(IGridPVN.Cells("46", 2).Value))
2480:   documents.WriteElementString("R47", xmlCiparuParbaude(IGridPVN.Cells("47", 2).Value))
2490:   documents.WriteElementString("R48", xmlCiparuParbaude(IGridPVN.Cells("48", 2).Value))
2500:   documents.WriteElementString("R481", xmlCiparuParbaude(IGridPVN.Cells("4801", 2).Value))
2501:   documents.WriteElementString("R482", xmlCiparuParbaude(IGridPVN.Cells("4802", 2).Value))
2510:   documents.WriteElementString("R49", xmlCiparuParbaude(IGridPVN.Cells("49", 2).Value))
2520:   documents.WriteElementString("R50", xmlCiparuParbaude(IGridPVN.Cells("50", 2).Value))
2530:   documents.WriteElementString("R51", xmlCiparuParbaude(IGridPVN.Cells("51", 2).Value))

2531:   documents.WriteElementString("R511", xmlCiparuParbaude(IGridPVN.Cells("5101", 2).Value))
2540:   documents.WriteElementString("R52", xmlCiparuParbaude(IGridPVN.Cells("52", 6).Value))
2550:   documents.WriteElementString("R53", xmlCiparuParbaude(IGridPVN.Cells("53", 6).Value))
2551:   documents.WriteElementString("R531", xmlCiparuParbaude(IGridPVN.Cells("5301", 6).Value))
2560:   documents.WriteElementString("R54", xmlCiparuParbaude(IGridPVN.Cells("54", 6).Value))
2570:   documents.WriteElementString("R55", xmlCiparuParbaude(IGridPVN.Cells("55", 6).Value))
2580:   documents.WriteElementString("R56", xmlCiparuParbaude(IGridPVN.Cells("56", 6).Value))
2581:   documents.WriteElementString("R561", xmlCiparuParbaude(IGridPVN.Cells("5601", 6).Value))
2590:   documents.WriteElementString("R57", xmlCiparuParbaude(IGridPVN.Cells("67-57", 6).Value))

2620:   documents.WriteElementString("R61", xmlCiparuParbaude(IGridPVN.Cells("61", 4).Value))
2630:   documents.WriteElementString("R62", xmlCiparuParbaude(IGridPVN.Cells("62", 4).Value))
2640:   documents.WriteElementString("R63", xmlCiparuParbaude(IGridPVN.Cells("63", 4).Value))
2650:   documents.WriteElementString("R64", xmlCiparuParbaude(IGridPVN.Cells("64", 4).Value))
2660:   documents.WriteElementString("R65", xmlCiparuParbaude(IGridPVN.Cells("65", 4).Value))
2670:   documents.WriteElementString("R66", xmlCiparuParbaude(IGridPVN.Cells("66", 4).Value))
2680:   documents.WriteElementString("R67", xmlCiparuParbaude(IGridPVN.Cells("67-57", 4).Value))

2740:   documents.WriteEndElement()
        'PVN1I daļa
        '====================================================================================================
5100:   documents.WriteStartElement("PVN1I")
5120:   For i = 0 To IGridPVN1I.Rows.Count - 1
5130:       documents.WriteStartElement("R")
5180:       documents.WriteElementString("DarVeids", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)))
5190:       documents.WriteElementString("VertibaBezPvn", xmlCiparuParbaude(IGridPVN1I.Cells(i, "Summa").Value))
5200:       documents.WriteElementString("PvnVertiba", xmlCiparuParbaude(IGridPVN1I.Cells(i, "PVN").Value))
            'Neraksta, ja tā ir grupas rinda
5210:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) <> "T" Then
5222:           documents.WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "1").Value)))
            End If

5224:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) <> "T" And CStr(IGridPVN1I.Cells(i, "DarVeids").Value) <> "V" Then
5225:           documents.WriteElementString("DokVeids", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "6").Value)))
5226:           documents.WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "7").Value)))
5227:           documents.WriteElementString("DokDatums", CDate(IGridPVN1I.Cells(i, "8").Value).ToString("yyyy\-MM\-dd"))

            End If
5229:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "T" Then
                'Ja ir grupa darījuma partnerim valsts nav jāraksta
            ElseIf CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "K" Then
5232:           documents.WriteElementString("DpValsts", "LV")
            ElseIf Len(CStr(IGridPVN1I.Cells(i, "2").Value)) = 0 Then
5235:           documents.WriteElementString("DpValsts", "LV")
            Else
                'Valsts kods no PVN numura pirmajām divām zīmēm
5237:           documents.WriteElementString("DpValsts", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "2").Value)).Substring(0, 2))

            End If
5241:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "K" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "T" Then
            Else
                'Ieraksta numuru bez valsts koda
5260:           documents.WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "2").Value)), 3))
            End If
5271:       documents.WriteEndElement()
        Next
5290:   documents.WriteEndElement()

        'PVN1II daļa
        '====================================================================================================
5300:   documents.WriteStartElement("PVN1II")
5320:   For i = 0 To SummaryGrid.Rows.Count - 1
5330:       documents.WriteStartElement("R")
            'darījuma partnera valsts kods
5350:       documents.WriteElementString("DpValsts", xmlTekstaParbaude(CStr(SummaryGrid.Cells(i, "2").Value)).Substring(0, 2))
5360:       documents.WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(SummaryGrid.Cells(i, "2").Value)), 3))
5370:       documents.WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(SummaryGrid.Cells(i, "1").Value)))
5380:       documents.WriteElementString("DarVeids", xmlTekstaParbaude(CStr(SummaryGrid.Cells(i, "3").Value)))
5390:       documents.WriteElementString("VertibaBezPvn", xmlCiparuParbaude(SummaryGrid.Cells(i, "4").Value))
5400:       documents.WriteElementString("PvnVertiba", xmlCiparuParbaude(SummaryGrid.Cells(i, "5").Value))
5410:       documents.WriteElementString("ValVertiba", xmlCiparuParbaude(SummaryGrid.Cells(i, "6").Value))
5411:       documents.WriteElementString("ValKods", xmlTekstaParbaude(CStr(SummaryGrid.Cells(i, "7").Value)))
5412:       documents.WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(SummaryGrid.Cells(i, "8").Value)))
5413:       documents.WriteElementString("DokDatums", CDate(SummaryGrid.Cells(i, "9").Value).ToString("yyyy\-MM\-dd"))
5414:       documents.WriteEndElement()
        Next
5490:   documents.WriteEndElement()

        'PVN1III daļa
        '====================================================================================================
5510:   documents.WriteStartElement("PVN1III")
5520:   For i = 0 To PersonalGrid.Rows.Count - 1
5530:       documents.WriteStartElement("R")
5531:       documents.WriteElementString("DokVeids", xmlTekstaParbaude(CStr(PersonalGrid.Cells(i, "6").Value)))
5532:       documents.WriteElementString("VertibaBezPvn", xmlCiparuParbaude(PersonalGrid.Cells(i, "Summa").Value))
5533:       documents.WriteElementString("PvnVertiba", xmlCiparuParbaude(PersonalGrid.Cells(i, "PVN").Value))

            'Darījuma partnera dati
5534:       cn = "12345V"
5535:       If cn.IndexOf(Convert.ToString(PersonalGrid.Cells(i, "6").Value)) <> -1 Then
                ' Partner data is written only for column "6" codes 1–5 and V. V rows get a fixed
                ' "LV" country, while codes 1–5 take the country from the first two characters of
                ' column "2": "DE123456789" gives DE and then DpNumurs 123456789. DpNumurs drops
                ' the first two characters for V rows as well. Document fields follow only for
                ' codes 1–5, so V rows carry partner data without DarVeids, DokNumurs or
                ' DokDatums.
                If CStr(PersonalGrid.Cells(i, "6").Value) = "V" Then
                    documents.WriteElementString("DpValsts", "LV")
                Else
                    'Valsts kods no PVN numura
5536:               documents.WriteElementString("DpValsts", xmlTekstaParbaude(CStr(PersonalGrid.Cells(i, "2").Value)).Substring(0, 2))
                End If
5537:           documents.WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(PersonalGrid.Cells(i, "2").Value)), 3))
5538:           documents.WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(PersonalGrid.Cells(i, "1").Value)))
            End If

            'Dokumenta dati
5540:       cn = "12345"
5541:       If cn.IndexOf(Convert.ToString(PersonalGrid.Cells(i, "6").Value)) <> -1 Then
5542:           documents.WriteElementString("DarVeids", xmlTekstaParbaude(CStr(PersonalGrid.Cells(i, "3").Value)))
5543:           documents.WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(PersonalGrid.Cells(i, "7").Value)))
5544:           documents.WriteElementString("DokDatums", CDate(PersonalGrid.Cells(i, "8").Value).ToString("yyyy\-MM\-dd"))
            End If
5546:       documents.WriteEndElement()
        Next
5590:   documents.WriteEndElement()

        'PVN 2 datu ierakstīšana
        '====================================================================================================
5600:   documents.WriteStartElement("PVN2")
5610:   For i = 0 To IGridPVN2.Rows.Count - 1
5620:       documents.WriteStartElement("R")
5640:       documents.WriteElementString("Valsts", xmlTekstaParbaude(CStr(IGridPVN2.Cells(i, "ValstsKods").Value)))
5650:       documents.WriteElementString("PVNNumurs", xmlTekstaParbaude(CStr(IGridPVN2.Cells(i, "PvnNr").Value)))
5660:       documents.WriteElementString("Summa", xmlCiparuParbaude(IGridPVN2.Cells(i, "Summa").Value))
5670:       documents.WriteElementString("Pazime", xmlTekstaParbaude(CStr(IGridPVN2.Cells(i, "K").Value)))
5680:       documents.WriteEndElement()
        Next
5691:   documents.WriteEndElement()
        'Tukšie elementi
        documents.WriteStartElement("PVN6I")
        ' Nothing is written between each start and end, so XmlTextWriter emits these as
        ' self-closing empty elements, e.g. <PVN6I />.
        documents.WriteEndElement()
        documents.WriteStartElement("PVN6II")
        documents.WriteEndElement()
        documents.WriteStartElement("PVN6III")
        documents.WriteEndElement()
        documents.WriteStartElement("PVN7I")
        documents.WriteEndElement()
        ' Pielikumi contains an empty CitiPielikumi, so two end calls follow. The end call after
        ' them closes the DokPVNv6/DokPVNv7 root opened at the top.
        documents.WriteStartElement("Pielikumi")
        documents.WriteStartElement("CitiPielikumi")
        documents.WriteEndElement()
        documents.WriteEndElement()
2910:   documents.WriteEndElement()
2920:   documents.WriteEndDocument()
        'raksta un aizver failu
2925:   documents.Flush()
2930:   documents.Close()
4060:   MessageBox.Show("Eksports ir pabeigts!" & vbCrLf & "Faila adrese:" & FailaNosaukums, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
9200:   Exit Sub
' Reached through On Error GoTo from any runtime error after the handler was set. Examples are
' CInt on a non-numeric year, CDate on an empty date cell, CDec on the transfer amount, or a file
' that cannot be created.
Kludas_Apstrade:
        ' documents is still Nothing if the error came before the writer was created, so there is
        ' no file to close or remove. Otherwise the partial file is closed and deleted, so no
        ' half-written XML is left for upload.
        If documents IsNot Nothing Then
            documents.Close()
            ' The delete runs only when the file exists, so the handler does not raise a second
            ' error while cleaning up. Afterwards the user sees a failure message, and Kluda
            ' receives the form name, method name and error details.
            If My.Computer.FileSystem.FileExists(FailaNosaukums) Then My.Computer.FileSystem.DeleteFile(FailaNosaukums)
        End If
9210:   MessageBox.Show("Eksports nav izdevies!", "Neizdevusī operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)
9230:   Kluda("frmpvn09", "ToolStripButton3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
