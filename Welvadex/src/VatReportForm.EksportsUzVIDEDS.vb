' Exports the VAT declaration held in this form's grids to an XML file whose root element is
' DokPVNv5. A single click handler does all the work in a fixed order: it checks the year, the
' overpayment amount, partner VAT numbers and country codes, asks for confirmation and a new file
' name, and only then opens an XmlTextWriter. It writes the header, the PVN totals, the PVN1I,
' PVN1II and PVN1III row lists and the PVN2 list, in that order. Every text value passes through
' xmlTekstaParbaude and every number through xmlCiparuParbaude before it is written. Any runtime
' error jumps to one handler, which removes the partly written file and logs the failure through
' Kluda.
Partial Class VatInputForm
    Inherits System.Windows.Forms.Form
#Region "Funkcijas"

    ''' <summary>
    ''' Each validation failure shows a message, selects the offending cell, switches TabControl1 to
    ''' the matching tab (1 for PVN1I, 2 for PVN1II, 3 for PVN1III, 4 for PVN2) and exits before any
    ''' file exists, so the user can correct the data and click again. Because On Error GoTo is set
    ''' first, even the CInt on the year can fail into InError: a ComboBox1 text that is not a
    ''' number never reaches the 2018 check. The Kluda call in InError passes Erl, which reports the
    ''' last numeric label reached.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
10:     On Error GoTo InError
11:     If CInt(ComboBox1.Text) < 2018 Then
12:         MessageBox.Show("Šis eksporta variants ir spēkā sākot ar 2018.gada 1.janvāri! Eksports netiks veikts!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
13:         Exit Sub
        End If
        'Izveido eksportējamo failu ar VID izstrādāto struktūru
40:     Dim s As String = ""
41:     Dim sErr As String
        ' Holds a string of allowed document-type codes for the PVN1III rows, used as a
        ' containment test through IndexOf. It is first set to "12345V" to decide whether partner
        ' fields are written, then to "12345" to decide whether DarVeids and the document fields
        ' are written.
        Dim cn As String
        '==================================================================================
        'Pārbaudas
        '==================================================================================
45:     'pirms eksporta jāpārbauda
46:     If CheckBox2.Checked Then
47:         If Not IsNumeric(TextBox1.Text) Then
48:             MessageBox.Show("Jums ir norādīts, ka deklarācijā rādīt 'pārskaitīt PVN pārmaksas summu uz apl.personas kontu',  bet neesat ievadījis saprotamu pārskaitāmo summu!Mēģiniet vēlreiz ievadīt pārskaitāmo summu un var vēl veidot faila eksportu uz VID EDS", "Neizdevusī operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)
49:             Exit Sub
50:         End If
51:     End If
        'I daļa
53:     For i As Integer = 0 To IGridPVN1I.Rows.Count - 1
            ' Rows of type T, N or K skip the partner VAT-number check. The export writes no
            ' DpNumurs for these rows, and for N and K it writes a fixed DpValsts. Every other row
            ' needs at least three characters in cell "2", and an empty cell gives Len 0. That
            ' minimum leaves room for the two-letter country prefix taken with Substring(0, 2) and
            ' a remainder taken with Mid(..., 3), for example "LV40003" gives "LV" and "40003".
            If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "T" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "K" Then
                'nepārbauda vairs kontrāgenta numuru, jo tas ir jau objekta īpašumos
            Else
54:             If Len(CStr(IGridPVN1I.Cells(i, "2").Value)) < 3 Then
55:                 MessageBox.Show("PVN1 I.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
56:                 IGridPVN1I.SetCurCell(i, "2")
57:                 IGridPVN1I.Cells(i, "2").EnsureVisible()
58:                 TabControl1.SelectedIndex = 1
59:                 Exit Sub
60:             End If
            End If
61:     Next
        'II daļa

143:    For i As Integer = 0 To PvnSummaryGrid.Rows.Count - 1
144:        If IsNothing(PvnSummaryGrid.Cells(i, "2").Value) Then
145:            MessageBox.Show("PVN1 II.daļas sarakstā darījuma partnerim nav ievadīts PVN numurs!", "Zalktis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
146:            PvnSummaryGrid.SetCurCell(i, "2")
147:            PvnSummaryGrid.Cells(i, "2").EnsureVisible()
148:            TabControl1.SelectedIndex = 2
149:            Exit Sub
            End If
154:        If Len(CStr(PvnSummaryGrid.Cells(i, "2").Value)) < 3 Then
155:            MessageBox.Show("PVN1 II.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "Zalktis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
156:            PvnSummaryGrid.SetCurCell(i, "2")
157:            PvnSummaryGrid.Cells(i, "2").EnsureVisible()
158:            TabControl1.SelectedIndex = 2
159:            Exit Sub
161:        End If
162:    Next
        'III daļa
163:    For i As Integer = 0 To VatGrid.Rows.Count - 1


164:        If CStr(VatGrid.Cells(i, "6").Value) = "T" Or CStr(VatGrid.Cells(i, "6").Value) = "X" Then
165:        Else
166:            If IsNothing(VatGrid.Cells(i, "2").Value) Then
167:                MessageBox.Show("PVN1 III.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
168:                VatGrid.SetCurCell(i, "2")
169:                VatGrid.Cells(i, "2").EnsureVisible()
170:                TabControl1.SelectedIndex = 3
171:                Exit Sub
                End If
172:            If Len(CStr(VatGrid.Cells(i, "2").Value)) < 3 Then
173:                MessageBox.Show("PVN1 III.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
174:                VatGrid.SetCurCell(i, "2")
175:                VatGrid.Cells(i, "2").EnsureVisible()
176:                TabControl1.SelectedIndex = 3
177:                Exit Sub
179:            End If
180:        End If

181:    Next i
        'PVN2 daļa
185:    For i As Integer = 0 To IGridPVN2.Rows.Count - 1


186:        If Len(CStr(IGridPVN2.Cells(i, "PvnNr").Value)) < 3 Then
187:            MessageBox.Show("Sarakstā darījuma partnerim nav norādīts korekts PVN numurs!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
188:            IGridPVN2.SetCurCell(i, "PvnNr")
189:            IGridPVN2.Cells(i, "PvnNr").EnsureVisible()
190:            TabControl1.SelectedIndex = 4
191:            Exit Sub
192:        End If

194:    Next
        'PVN2 daļa
285:    For i As Integer = 0 To IGridPVN2.Rows.Count - 1


286:        If Len(CStr(IGridPVN2.Cells(i, "ValstsKods").Value)) < 2 Then
287:            MessageBox.Show("Sarakstā darījuma partnerim nav norādīts korekts valsts kods!", "d", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
288:            IGridPVN2.SetCurCell(i, "ValstsKods")
289:            IGridPVN2.Cells(i, "ValstsKods").EnsureVisible()
290:            TabControl1.SelectedIndex = 4
291:            Exit Sub
292:        End If

293:    Next
        'Konstrukcijas beigas
311:    If Windows.Forms.DialogResult.No = MessageBox.Show("Vai izveidot eksportējamo failu xml uz VID EDS ?", My.Application.Info.AssemblyName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
312:
314:        Exit Sub
315:    End If
        '=======================================================================
        'Noskaidrot kādā mapē jāliek saglabājamie faili
        '=======================================================================
320:    FileSave.CheckFileExists = False 'Ja ir vecais fails, tad pārrakstīsim jauno zem tā paša nosaukuma
330:    FileSave.FileName = s
331:    FileSave.DefaultExt = "*.xml"
332:    FileSave.Filter = "VID EDS datu formāts(*.xml)|*.xml"

340:    FileSave.Title = "Eksportējamā datu faila veidošana uz VID EDS"
        'Apstrādā datus
        '=======================================================================
360:    FileSave.ShowDialog()
370:    If FileSave.FileName = "" Then
371:        MessageBox.Show("Faila nosaukums nav ierakstīts! Atkārtojiet veikt eksportu!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
372:        Exit Sub
373:    End If
374:    s = FileSave.FileName
        '=======================================================================
        'Pārbauda, vai fails ar tādu nosaukumu eksistē, lai selktu mazāk kļūdu
        '=======================================================================
380:    'Tām sistēmām, kur ir noslēgtas priekš datu view datu mapes.
390:    If My.Computer.FileSystem.FileExists(s) Then
400:        MessageBox.Show("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
410:        Exit Sub
411:    End If
        '=======================================================================
        'Pievieno vērtības parskata datu failam
500:    Dim xwr As New Xml.XmlTextWriter(s, System.Text.Encoding.UTF8)
2110:   xwr.WriteStartDocument()
2120:   xwr.WriteStartElement("DokPVNv5")
2130:   xwr.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
2140:   xwr.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
2150:   xwr.WriteElementString("ParskGads", Me.ComboBox1.Text)
2160:   Select Case Me.ComboBox2.SelectedIndex
            ' Indexes 0 to 11 are the months, so the written month is the index plus one: index 4
            ' gives ParskMen 5. ParskCeturksnis and TaksPusgads are still emitted, as empty
            ' elements marked xsi:nil="true".
            Case 0 To 11 'Izvēlieties periodu : 1.Janvāris ....12.Decembris

2170:           xwr.WriteElementString("ParskMen", CStr(Me.ComboBox2.SelectedIndex + 1)) : xwr.WriteStartElement("ParskCeturksnis") : xwr.WriteAttributeString("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance", "true") : xwr.WriteEndElement() : xwr.WriteStartElement("TaksPusgads") : xwr.WriteAttributeString("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance", "true") : xwr.WriteEndElement()
2171:
            ' Indexes 12 to 15 are the quarters: index 13 minus 11 gives ParskCeturksnis 2.
            ' ParskMen and TaksPusgads are written with xsi:nil="true".
            Case 12 To 15 'Izvēlieties ceturksni : 1. - 4.ceturksnis

2172:           xwr.WriteElementString("ParskCeturksnis", CStr(Me.ComboBox2.SelectedIndex - 11)) : xwr.WriteStartElement("ParskMen") : xwr.WriteAttributeString("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance", "true") : xwr.WriteEndElement() : xwr.WriteStartElement("TaksPusgads") : xwr.WriteAttributeString("xsi", "nil", "http://www.w3.org/2001/XMLSchema-instance", "true") : xwr.WriteEndElement()
2173:
            ' Indexes 16 and 17 are the half-years: 16 minus 15 gives 1 and 17 gives 2. Unlike the
            ' other two branches, this one writes neither ParskMen nor ParskCeturksnis, not even
            ' as nil elements.
            Case 16 To 17 'Izvēlieties pusgadu : 1. un 2.pusgads

2174:           xwr.WriteElementString("TaksPusgads", CStr(Me.ComboBox2.SelectedIndex - 15))
2175:
            ' This branch also covers SelectedIndex -1, when no period is chosen. It shows a
            ' message, then closes and removes the started file and stops the export.
            Case Else
2176:           MessageBox.Show("Kļūda case izvēlē !!!!")
                ' The writer is closed before the delete because the open XmlTextWriter still
                ' holds the file that was just created at path s.
                xwr.Close()
                ' s is the path confirmed in the save dialog, which the earlier existence check
                ' guarantees was a new file. Deleting it therefore removes only what this run
                ' created.
                My.Computer.FileSystem.DeleteFile(s)
                ' Leaving here skips the normal completion message, so the user sees only the
                ' selection error.
                Exit Sub
2177:   End Select

2190:   xwr.WriteElementString("NmrKods", Strings.Right(xmlTekstaParbaude(GetAtslega("NMR")), 11))
2210:   xwr.WriteElementString("SummaParm", xmlCiparuParbaude(Val(Replace(TextBox3.Text, ",", "."))))
2220:   xwr.WriteElementString("ParmaksUzKontu", IIf(CheckBox2.Checked, "1", "0"))
2229:   If CheckBox2.Checked Then
2230:       xwr.WriteElementString("ParmaksUzKontuSumma", xmlCiparuParbaude(CDec(TextBox1.Text)))
2240:       xwr.WriteElementString("IbanNumurs", Strings.Left(xmlTekstaParbaude(TextBox2.Text.Trim), 21))
2241:   End If

        'PARSKATA DALĪTĀJA IZSTRĀDE
2400:   xwr.WriteStartElement("PVN")
2420:   xwr.WriteElementString("R41", xmlCiparuParbaude(CDec(IGridPVN.Cells("41", 2).Value)))
2421:   xwr.WriteElementString("R411", xmlCiparuParbaude(CDec(IGridPVN.Cells("4101", 2).Value)))
2430:   xwr.WriteElementString("R42", xmlCiparuParbaude(CDec(IGridPVN.Cells("42", 2).Value)))
2431:   xwr.WriteElementString("R421", xmlCiparuParbaude(CDec(IGridPVN.Cells("4201", 2).Value)))
2440:   xwr.WriteElementString("R43", xmlCiparuParbaude(CDec(IGridPVN.Cells("43", 2).Value)))
2450:   xwr.WriteElementString("R44", xmlCiparuParbaude(CDec(IGridPVN.Cells("44", 2).Value)))
2460:   xwr.WriteElementString("R45", xmlCiparuParbaude(CDec(IGridPVN.Cells("45", 2).Value)))
2461:   xwr.WriteElementString("R451", xmlCiparuParbaude(CDec(IGridPVN.Cells("4501", 2).Value)))
2470:   xwr.WriteElementString("R46", xmlCiparuParbaude(CDec(IGridPVN.Cells("46", 2).Value)))
2480:   xwr.WriteElementString("R47", xmlCiparuParbaude(CDec(IGridPVN.Cells("47", 2).Value)))
2490:   xwr.WriteElementString("R48", xmlCiparuParbaude(CDec(IGridPVN.Cells("48", 2).Value)))
2500:   xwr.WriteElementString("R481", xmlCiparuParbaude(CDec(IGridPVN.Cells("4801", 2).Value)))
2501:   xwr.WriteElementString("R482", xmlCiparuParbaude(CDec(IGridPVN.Cells("4802", 2).Value)))
2510:   xwr.WriteElementString("R49", xmlCiparuParbaude(CDec(IGridPVN.Cells("49", 2).Value)))
2520:   xwr.WriteElementString("R50", xmlCiparuParbaude(CDec(IGridPVN.Cells("50", 2).Value)))
2530:   xwr.WriteElementString("R51", xmlCiparuParbaude(CDec(IGridPVN.Cells("51", 2).Value)))
2531:   xwr.WriteElementString("R511", xmlCiparuParbaude(CDec(IGridPVN.Cells("5101", 2).Value)))
2540:   xwr.WriteElementString("R52", xmlCiparuParbaude(CDec(IGridPVN.Cells("52", 6).Value)))
2550:   xwr.WriteElementString("R53", xmlCiparuParbaude(CDec(IGridPVN.Cells("53", 6).Value)))
2551:   xwr.WriteElementString("R531", xmlCiparuParbaude(CDec(IGridPVN.Cells("5301", 6).Value)))
2560:   xwr.WriteElementString("R54", xmlCiparuParbaude(CDec(IGridPVN.Cells("54", 6).Value)))
2570:   xwr.WriteElementString("R55", xmlCiparuParbaude(CDec(IGridPVN.Cells("55", 6).Value)))
2580:   xwr.WriteElementString("R56", xmlCiparuParbaude(CDec(IGridPVN.Cells("56", 6).Value)))
2581:   xwr.WriteElementString("R561", xmlCiparuParbaude(CDec(IGridPVN.Cells("5601", 6).Value)))
2590:   xwr.WriteElementString("R57", xmlCiparuParbaude(CDec(IGridPVN.Cells("67-57", 6).Value)))
2620:   xwr.WriteElementString("R61", xmlCiparuParbaude(CDec(IGridPVN.Cells("61", 4).Value)))
2630:   xwr.WriteElementString("R62", xmlCiparuParbaude(CDec(IGridPVN.Cells("62", 4).Value)))
2640:   xwr.WriteElementString("R63", xmlCiparuParbaude(CDec(IGridPVN.Cells("63", 4).Value)))
2650:   xwr.WriteElementString("R64", xmlCiparuParbaude(CDec(IGridPVN.Cells("64", 4).Value)))
2660:   xwr.WriteElementString("R65", xmlCiparuParbaude(CDec(IGridPVN.Cells("65", 4).Value)))
2670:   xwr.WriteElementString("R66", xmlCiparuParbaude(CDec(IGridPVN.Cells("66", 4).Value)))
2680:   xwr.WriteElementString("R67", xmlCiparuParbaude(CDec(IGridPVN.Cells("67-57", 4).Value)))
2740:   xwr.WriteEndElement() 'aizver PVN satuvu
        'Sarežģītākā daļa PVN1 PVN1I daļa, kur norādītas visas pavadzīmes un rēķini
5100:   xwr.WriteStartElement("PVN1I")
5120:   For i As Integer = 0 To IGridPVN1I.Rows.Count - 1
5130:       xwr.WriteStartElement("R")
5180:       xwr.WriteElementString("DarVeids", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)))
5190:       xwr.WriteElementString("VertibaBezPvn", xmlCiparuParbaude(CDec(IGridPVN1I.Cells(i, "Summa").Value)))
5200:       xwr.WriteElementString("PvnVertiba", xmlCiparuParbaude(CDec(IGridPVN1I.Cells(i, "PVN").Value)))
5210:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) <> "T" Then 'izņemot atskaite par kopsavilkumu
5222:           xwr.WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "1").Value)))
5223:       End If

5224:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) <> "T" And CStr(IGridPVN1I.Cells(i, "DarVeids").Value) <> "V" Then
5225:           xwr.WriteElementString("DokVeids", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "6").Value)))
5226:           xwr.WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "7").Value)))
5227:           xwr.WriteElementString("DokDatums", CDate(IGridPVN1I.Cells(i, "8").Value).ToString("yyyy\-MM\-dd"))
5228:       End If

5229:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "T" Then
5230:           'Var droši neko nedarīt
5231:       Else
                ' For N and K rows the country is written as LV without reading cell "2". Other
                ' rows take the first two characters of the VAT number, or fall back to LV when
                ' that cell is empty. T rows write no country at all.
                If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "K" Then
5232:               xwr.WriteElementString("DpValsts", "LV")
5233:           Else
5234:               If Len(CStr(IGridPVN1I.Cells(i, "2").Value)) = 0 Then
5235:                   xwr.WriteElementString("DpValsts", "LV")
5236:               Else
5237:                   xwr.WriteElementString("DpValsts", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "2").Value)).Substring(0, 2))
5238:               End If
5239:           End If
5240:       End If

5241:       If CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "K" Or CStr(IGridPVN1I.Cells(i, "DarVeids").Value) = "T" Then
5250:       Else
5260:           xwr.WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(IGridPVN1I.Cells(i, "2").Value)), 3))
5270:       End If
5271:       xwr.WriteEndElement()
5272:   Next
5290:   xwr.WriteEndElement() 'beidzas PVN1 tabulas I daļa

        'sākas PVN1II
5300:   xwr.WriteStartElement("PVN1II")
        'sākas PVN11 tabulas II daļa
5320:   For i As Integer = 0 To PvnSummaryGrid.Rows.Count - 1
5330:       xwr.WriteStartElement("R")
5350:       xwr.WriteElementString("DpValsts", xmlTekstaParbaude(CStr(PvnSummaryGrid.Cells(i, "2").Value)).Substring(0, 2))
5360:       xwr.WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(PvnSummaryGrid.Cells(i, "2").Value)), 3))
5370:       xwr.WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(PvnSummaryGrid.Cells(i, "1").Value)))
5380:       xwr.WriteElementString("DarVeids", xmlTekstaParbaude(CStr(PvnSummaryGrid.Cells(i, "3").Value)))
5390:       xwr.WriteElementString("VertibaBezPvn", xmlCiparuParbaude(CDec(PvnSummaryGrid.Cells(i, "4").Value)))
5400:       xwr.WriteElementString("PvnVertiba", xmlCiparuParbaude(CDec(PvnSummaryGrid.Cells(i, "5").Value)))
5410:       xwr.WriteElementString("ValVertiba", xmlCiparuParbaude(CDec(PvnSummaryGrid.Cells(i, "6").Value)))
5411:       xwr.WriteElementString("ValKods", xmlTekstaParbaude(CStr(PvnSummaryGrid.Cells(i, "7").Value)))
5412:       xwr.WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(PvnSummaryGrid.Cells(i, "8").Value)))
5413:       xwr.WriteElementString("DokDatums", CDate(PvnSummaryGrid.Cells(i, "9").Value).ToString("yyyy\-MM\-dd"))
5414:       xwr.WriteEndElement()
5415:   Next
5490:   xwr.WriteEndElement() 'beidzas PVN11 tabulas II daļa
5500:
        'sākas PVN11 tabulas III daļa
5510:   xwr.WriteStartElement("PVN1III")
5520:   For i As Integer = 0 To VatGrid.Rows.Count - 1
5530:       xwr.WriteStartElement("R")
5531:       xwr.WriteElementString("DokVeids", xmlTekstaParbaude(CStr(VatGrid.Cells(i, "6").Value)))
5532:       xwr.WriteElementString("VertibaBezPvn", xmlCiparuParbaude(CDec(VatGrid.Cells(i, "Summa").Value)))
5533:       xwr.WriteElementString("PvnVertiba", xmlCiparuParbaude(CDec(VatGrid.Cells(i, "PVN").Value)))
5534:       cn = "12345V"
5535:       If cn.IndexOf(Convert.ToString(VatGrid.Cells(i, "6").Value)) <> -1 Then
                ' PVN1III partner fields are written only when the document type is one of 1 to 5
                ' or V. Types T and X, which the earlier check also exempts, get no DpValsts,
                ' DpNumurs or DpNosaukums. For a type "3" row with VAT number "LV40003", DpValsts
                ' is "LV" and DpNumurs is "40003", and because "3" is also in "12345" the row gets
                ' DarVeids, DokNumurs and DokDatums. A "V" row gets the partner fields but none of
                ' those three.
                If CStr(VatGrid.Cells(i, "6").Value) = "V" Then
                    ' For type V the country is fixed to LV whatever cell "2" holds, while
                    ' DpNumurs below is still cut from that cell from its third character on.
                    xwr.WriteElementString("DpValsts", "LV")
                Else
5536:               xwr.WriteElementString("DpValsts", xmlTekstaParbaude(CStr(VatGrid.Cells(i, "2").Value)).Substring(0, 2))
                End If
5537:           xwr.WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(VatGrid.Cells(i, "2").Value)), 3))
5538:           xwr.WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(VatGrid.Cells(i, "1").Value)))
5539:       End If
5540:       cn = "12345"
5541:       If cn.IndexOf(Convert.ToString(VatGrid.Cells(i, "6").Value)) <> -1 Then
5542:           xwr.WriteElementString("DarVeids", xmlTekstaParbaude(CStr(VatGrid.Cells(i, "3").Value)))
5543:           xwr.WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(VatGrid.Cells(i, "7").Value)))
5544:           xwr.WriteElementString("DokDatums", CDate(VatGrid.Cells(i, "8").Value).ToString("yyyy\-MM\-dd"))
5545:       End If

5546:       xwr.WriteEndElement()
5547:   Next
5590:   xwr.WriteEndElement() 'beidzas PVN11 tabulas III daļa
        'sākas PVN2
5600:   xwr.WriteStartElement("PVN2")
5610:   For i As Integer = 0 To IGridPVN2.Rows.Count - 1
5620:       xwr.WriteStartElement("R")
5640:       xwr.WriteElementString("Valsts", xmlTekstaParbaude(CStr(IGridPVN2.Cells(i, "ValstsKods").Value)))
5650:       xwr.WriteElementString("PVNNumurs", xmlTekstaParbaude(CStr(IGridPVN2.Cells(i, "PvnNr").Value)))
5660:       xwr.WriteElementString("Summa", xmlCiparuParbaude(CDec(IGridPVN2.Cells(i, "Summa").Value)))
5670:       xwr.WriteElementString("Pazime", xmlTekstaParbaude(CStr(IGridPVN2.Cells(i, "K").Value)))
5680:       xwr.WriteEndElement()
5690:   Next
5691:   xwr.WriteEndElement() 'beidzas PVN2
2910:   xwr.WriteEndElement() 'beidzas dokumenta 'DokPVN_v5' labojumi elements (end element) 'aizver dokumenta 'IS'
2920:   xwr.WriteEndDocument() 'aizver dokumenta
2925:   xwr.Flush()
2930:   xwr.Close()
        '=======================================================================
        'Viss ir nokopēts!
4060:   MessageBox.Show("Eksports ir pabeigts!" & vbCrLf & "Faila adrese:" & s, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        '=======================================================================

9200:   Exit Sub
' Reached from any runtime error after On Error GoTo. Examples are a year text that CInt cannot
' convert, a grid cell that CDate or CDec cannot convert, a VAT number too short for Substring(0,
' 2) in rows the checks did not cover, or a file error while writing.
InError:
9201:
        ' xwr is Nothing when the error happened before the writer was created, for example during
        ' validation or in the XmlTextWriter constructor itself. In that case there is no file of
        ' this run to close or delete.
        If xwr IsNot Nothing Then
            ' The writer must be closed first so that the file handle is released; otherwise the
            ' delete on the next line would fail on the still-open file.
            xwr.Close()
            ' Removes the partial XML so that a truncated declaration is never left at the chosen
            ' path. Because an existing file with that name was refused earlier, this delete
            ' cannot remove an older file.
            My.Computer.FileSystem.DeleteFile(s)
        End If
9210:   MessageBox.Show("Eksports nav izdevies!", "Neizdevusī operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)
9230:   Kluda("frmpvn08", "ToolStripButton3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
#End Region 'Funkcijas

End Class
