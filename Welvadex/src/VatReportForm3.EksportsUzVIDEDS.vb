' Builds a VAT return XML file for VID EDS from the values already shown in the form's grids, text
' boxes, combo boxes and check boxes. The click handler runs all of its checks first, then asks
' for confirmation and a new file name, and only after that opens an XmlTextWriter on the chosen
' path. It writes a DokPVNv4 root holding the period, the NmrKods code, the refund fields, the PVN
' totals block and the list sections PVN1I, PVN1II, PVN1III, PVN2 and PVN5, with one R element per
' grid row. Text values pass through xmlTekstaParbaude and amounts through xmlCiparuParbaude
' before they are written. Any runtime error jumps to one handler, which closes the writer and
' reports through Kluda.
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports TenTec.Windows.iGridLib
Imports VistaDB.DDA
Imports App = System.Windows.Forms.Application
Imports System.Text
Imports Microsoft
Imports Microsoft.Win32

Partial Class VatEntryForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every check runs before any file exists, and each failure returns at once. The year in
    ''' ComboBox1 must be 2013 or later. A ticked CheckBox2 needs a numeric TextBox1. Each
    ''' ServicesGrid row needs at least 3 characters in column "2", and an empty cell is first set
    ''' to "". Each IGridPVN2 row needs a PvnNr of at least 3 characters and a ValstsKods of at
    ''' least 2. On a grid failure the cell is made current and scrolled into view, and TabControl1
    ''' switches to tab 2 or 4. A non-numeric year makes CInt throw, which goes to the handler.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
10:     On Error GoTo labojums

        '--------------------------------------------------------------------------------------------
        '09.01.2013.   AState paaugstināta no 18 uz 20%, pieliekam noteikšanos pagaidām neatļaut
        '               veidot failu par veco pārskata periodu
        '08.05.2012. eksportu varēs strādāt no 2013.gada januāra
        '--------------------------------------------------------------------------------------------
11:     If CInt(ComboBox1.Text) < 2013 Then
12:         MessageBox.Show("Šis eksporta variants ir spēkā sākot ar 2013.gada 1.janvāri! Eksports netiks veikts!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
13:         Exit Sub
        End If

40:     Dim vid As String = ""

        '20090207----------------------------------------------------------------------------
        'Paskatamies vai pamatotajā skiltī ierakstīta informācija un tad turpinam bez izmaiņām
        '------------------------------------------------------------------------------------
41:
42:     Dim iii As Integer
        ' Pirmā iegājiena
        '-------------------------------------------------------
45:     ' Pirmā iegājiena
46:     If CheckBox2.Checked Then ' Obligātā prasība ja atzīmēts
47:         If Not IsNumeric(TextBox1.Text) Then
48:             MessageBox.Show("Jums ir norādīts, ka deklarācijā rādīt 'pārskaitīt PVN pārmaksas summu uz apl.personas kontu',  bet neesat ievadījis " _
                                & "saprotamu pārskaitāmo summu!Mēģiniet vēlreiz ievadīt pārskaitāmo summu un var vēl veidot faila eksportu uz VID EDS", "Neizdevusī operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)
49:             Exit Sub
            End If
51:
        End If

        ' Declared without a value, so it stays Nothing until the writer is created, which lets
        ' the error handler tell whether there is a file to close. The writer is made only after
        ' the confirmation and the save dialog. FileName is preset to the empty vid, so a
        ' cancelled dialog leaves it empty and the code stops. An existing path is refused rather
        ' than overwritten. Only FileName is read, never the dialog result.
        Dim xmlWrite As System.Xml.XmlTextWriter
        'Kontroles pirms faila izveides
52:     For iii = 0 To ServicesGrid.Rows.Count - 1
53:         If IsNothing(ServicesGrid.Cells(iii, "2").Value) Then ServicesGrid.Cells(iii, "2").Value = ""
54:         If Len(CStr(ServicesGrid.Cells(iii, "2").Value)) < 3 Then
55:             MessageBox.Show("PVN1 II.daļas sarakstā darījuma partnerim nav norādīts PVN numurs!", "d", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
56:             ServicesGrid.SetCurCell(iii, "2")
57:             ServicesGrid.Cells(iii, "2").EnsureVisible()
58:             TabControl1.SelectedIndex = 2
59:             Exit Sub
            End If
61:
        Next

        ' Holds the set of type codes tested against column "6" of each personal-use row with
        ' IndexOf. "12345V" decides whether partner country, number and name are written. "12345"
        ' decides whether type, document number and date are written. The cell must hold exactly
        ' one character, and that character must be in the set, so "T" or "X" does not match.
        Dim cTorgTemp As String
62:     ' saliekam pie 1.daļas sakara--------------------------------------------------------------
63:     For iii = 0 To PersonalLinesGrid.Rows.Count - 1

64:         If CStr(PersonalLinesGrid.Cells(iii, "6").Value) = "T" Or CStr(PersonalLinesGrid.Cells(iii, "6").Value) = "X" Then
65:
            Else
66:
67:
68:
69:
70:
71:
72:
73:
            End If  'sis te beidzas
74:
        Next
75:     'Kontroles pirms faila izveides-----------------------------------------------------------
        '1.daļas pārbaude
76:     For iii = 0 To IGridPVN2.Rows.Count - 1
77:         If Len(CStr(IGridPVN2.Cells(iii, "PvnNr").Value)) < 3 Then
78:             MessageBox.Show("Sarakstā darījuma partnerim nav norādīts korekts PVN numurs!", "d",
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
79:             IGridPVN2.SetCurCell(iii, "PvnNr")
80:             IGridPVN2.Cells(iii, "PvnNr").EnsureVisible()
81:             TabControl1.SelectedIndex = 4
82:             Exit Sub
            End If
84:
        Next
        ' Tagad izmaiņas 20090207
85:     For iii = 0 To IGridPVN2.Rows.Count - 1
86:         If Len(CStr(IGridPVN2.Cells(iii, "ValstsKods").Value)) < 2 Then
87:             MessageBox.Show("Sarakstā darījuma partnerim nav norādīts korekts valsts kods!", "d",
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
88:             IGridPVN2.SetCurCell(iii, "ValstsKods")
89:             IGridPVN2.Cells(iii, "ValstsKods").EnsureVisible()
90:             TabControl1.SelectedIndex = 4
91:             Exit Sub
            End If
93:
        Next

        'Pārliecināmies vai tiešām lietotājs grib veikt procedūru pirms parametru apstrādes
111:    If System.Windows.Forms.DialogResult.No = MessageBox.Show("Vai izveidot eksportējamo failu xml uz VID EDS ?", My.Application.Info.AssemblyName, _
       MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
112:
114:        Exit Sub
        End If
        'Procedur uzsākšana pēc pareizas pieteikšanās-----------------------------
120:    FileSave.CheckFileExists = False

        'Sagaidīsim vai izdosies veiksmīgi izveidot failu
130:    FileSave.FileName = vid
131:    FileSave.DefaultExt = "*.xml"
132:    FileSave.Filter = "VID EDS datu formāts(*.xml)|*.xml"
140:    FileSave.Title = "Eksportējamā datu faila veidošana uz VID EDS"

        'Pēdējo solījumu izpildām-------------------------------------------------------------------------------
160:    FileSave.ShowDialog()


170:    If FileSave.FileName = "" Then
171:        MessageBox.Show("Faila nosaukums nav ierakstīts! Atkārtojiet veikt eksportu!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
172:        Exit Sub
        Else
174:        vid = FileSave.FileName
        End If

180:
190:    If My.Computer.FileSystem.FileExists(vid) Then
200:        MessageBox.Show("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
210:        Exit Sub
        End If

500:    xmlWrite = New Xml.XmlTextWriter(vid, System.Text.Encoding.UTF8)

        ' Elements are written in a fixed order: the period, NmrKods (the last 11 characters of
        ' the NMR key), the refund fields, the PVN block, then each list. PVN values are read by
        ' row key with a column index per group: 2 for R41 to R51, 6 for R52 to R57 and 4 for R61
        ' to R67. The row "67-57" feeds both R57 and R67. In PVN1I a DarVeids of "T" drops the
        ' partner country and name, "T" or "V" drops the document fields, and "N", "K" or "T"
        ' drops DpNumurs. An empty partner cell writes "LV" as the country.
        With xmlWrite
2110:       .WriteStartDocument()
2120:       .WriteStartElement("DokPVNv4")
2130:       .WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
2140:       .WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")

2150:       .WriteElementString("ParskGads", ComboBox1.Text)

2160:       Select Case ComboBox2.SelectedIndex
                ' Indexes 0 to 11 are months and become 1 to 12, so index 4 writes ParskMen 5.
                ' Only one of ParskMen, ParskCeturksnis or TaksPusgads is written per file, chosen
                ' by the range the index falls in.
                Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
2170:               .WriteElementString("ParskMen", CStr(ComboBox2.SelectedIndex + 1))
2171:
                ' Indexes 12 to 15 are quarters: subtracting 11 maps 12 to 1 and 15 to 4, so
                ' ParskCeturksnis holds 1 to 4.
                Case 12, 13, 14, 15
2172:               .WriteElementString("ParskCeturksnis", CStr((ComboBox2.SelectedIndex - 11)))
2173:
                ' Indexes 16 and 17 are half-years: subtracting 15 gives 1 for 16 and 2 for 17 in
                ' TaksPusgads.
                Case 16, 17
2174:               .WriteElementString("TaksPusgads", CStr((ComboBox2.SelectedIndex - 15)))
2175:
                ' Reached when nothing is selected in ComboBox2 (SelectedIndex -1) or an entry
                ' past index 17 is chosen. By then the file already holds the XML declaration, the
                ' opened root element and ParskGads, so the next steps discard it instead of
                ' finishing it.
                Case Else
2176:               MessageBox.Show("Kļūda case izvēlē !!!!")
                    ' The writer still holds the file open, so it is closed first. Deleting the
                    ' file while it is open would raise an error, which would jump to the handler
                    ' instead of this tidy exit.
                    .Close()
                    ' Removing the partly written file means a retry with the same name passes the
                    ' existing-file check instead of being refused.
                    My.Computer.FileSystem.DeleteFile(vid)
                    ' Leaves directly, so neither the completion message nor the error handler and
                    ' Kluda run for this case.
                    Exit Sub
2177:
            End Select

2190:       .WriteElementString("NmrKods", Strings.Right(xmlTekstaParbaude(GetAtslega("NMR")), 11))
2210:       .WriteElementString("SummaParm", xmlCiparuParbaude(Val(Replace(TextBox3.Text, ",", "."))))

2220:       .WriteElementString("ParmaksUzKontu", IIf(CheckBox2.Checked, "1", "0"))
2229:       If CheckBox2.Checked Then
2230:           .WriteElementString("ParmaksUzKontuSumma", xmlCiparuParbaude(CDec(TextBox1.Text)))
2240:           .WriteElementString("IbanNumurs", Strings.Left(xmlTekstaParbaude(TextBox2.Text.Trim), 21)) ' maksimālais cipars pēc dizaina

2241:
            End If

            '== GALVENĀ PVN deklarācijas daļa

2400:       .WriteStartElement("PVN")
2420:       .WriteElementString("R41", xmlCiparuParbaude(CDec(IGridPVN.Cells("41", 2).Value)))
2421:       .WriteElementString("R411", xmlCiparuParbaude(CDec(IGridPVN.Cells("4101", 2).Value)))
2430:       .WriteElementString("R42", xmlCiparuParbaude(CDec(IGridPVN.Cells("42", 2).Value)))
2440:       .WriteElementString("R43", xmlCiparuParbaude(CDec(IGridPVN.Cells("43", 2).Value)))
            ' where RowKey='43', ColKey='2'
2460:       .WriteElementString("R45", xmlCiparuParbaude(CDec(IGridPVN.Cells("45", 2).Value)))
2470:       .WriteElementString("R46", xmlCiparuParbaude(CDec(IGridPVN.Cells("46", 2).Value)))
            ' where RowKey='46', ColKey='2'
2480:       .WriteElementString("R47", xmlCiparuParbaude(CDec(IGridPVN.Cells("47", 2).Value)))

2490:       .WriteElementString("R48", xmlCiparuParbaude(CDec(IGridPVN.Cells("48", 2).Value)))
            ' where RowKey='48', ColKey='2'

2500:       .WriteElementString("R481", xmlCiparuParbaude(CDec(IGridPVN.Cells("4801", 2).Value)))
            ' where RowKey='4801', ColKey='2'
2501:       .WriteElementString("R482", xmlCiparuParbaude(CDec(IGridPVN.Cells("4802", 2).Value)))
            ' where RowKey='4802', ColKey='2'
2510:       .WriteElementString("R49", xmlCiparuParbaude(CDec(IGridPVN.Cells("49", 2).Value)))
            ' where RowKey='49', ColKey='2'
2520:       .WriteElementString("R50", xmlCiparuParbaude(CDec(IGridPVN.Cells("50", 2).Value)))
            ' where RowKey='50', ColKey='2'
2530:       .WriteElementString("R51", xmlCiparuParbaude(CDec(IGridPVN.Cells("51", 2).Value)))
            ' where RowKey='51', ColKey='2'
2540:       .WriteElementString("R52", xmlCiparuParbaude(CDec(IGridPVN.Cells("52", 6).Value)))
            ' where RowKey='52', ColKey='6'
2550:       .WriteElementString("R53", xmlCiparuParbaude(CDec(IGridPVN.Cells("53", 6).Value)))
            ' where RowKey='53', ColKey='6'
2560:       .WriteElementString("R54", xmlCiparuParbaude(CDec(IGridPVN.Cells("54", 6).Value)))
            ' where RowKey='54', ColKey='6'
2570:       .WriteElementString("R55", xmlCiparuParbaude(CDec(IGridPVN.Cells("55", 6).Value)))
            ' where RowKey='55', ColKey='6'
2580:       .WriteElementString("R56", xmlCiparuParbaude(CDec(IGridPVN.Cells("56", 6).Value)))
            ' where RowKey='56', ColKey='6'
2590:       .WriteElementString("R57", xmlCiparuParbaude(CDec(IGridPVN.Cells("67-57", 6).Value)))

2620:       .WriteElementString("R61", xmlCiparuParbaude(CDec(IGridPVN.Cells("61", 4).Value)))
            ' where RowKey='61', ColKey='4'
2630:       .WriteElementString("R62", xmlCiparuParbaude(CDec(IGridPVN.Cells("62", 4).Value)))
            ' where RowKey='62', ColKey='4'
2640:       .WriteElementString("R63", xmlCiparuParbaude(CDec(IGridPVN.Cells("63", 4).Value)))
            ' where RowKey='63', ColKey='4'
2650:       .WriteElementString("R64", xmlCiparuParbaude(CDec(IGridPVN.Cells("64", 4).Value)))
            ' where RowKey='64', ColKey='4'
2660:       .WriteElementString("R65", xmlCiparuParbaude(CDec(IGridPVN.Cells("65", 4).Value)))
            ' where RowKey='65', ColKey='4'

2670:       .WriteElementString("R66", xmlCiparuParbaude(CDec(IGridPVN.Cells("66", 4).Value)))
            ' where RowKey='66', ColKey='4'


2680:       .WriteElementString("R67", xmlCiparuParbaude(CDec(IGridPVN.Cells("67-57", 4).Value)))

2740:       .WriteEndElement()

5100:       .WriteStartElement("PVN1I")
5120:       For iii = 0 To IGridPVN1I.Rows.Count - 1
5130:           .WriteStartElement("R")
5180:           .WriteElementString("DarVeids", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(iii, "DarVeids").Value))) 'Type R where NmrKolonna='DarVeids'
5190:           .WriteElementString("VertibaBezPvn", xmlCiparuParbaude(CDec(IGridPVN1I.Cells(iii, "Summa").Value))) 'Type S where NmrKolonna='Summa'
5200:           .WriteElementString("PvnVertiba", xmlCiparuParbaude(CDec(IGridPVN1I.Cells(iii, "PVN").Value))) 'Type S where NmrKolonna='PVN'
5210:           If CStr(IGridPVN1I.Cells(iii, "DarVeids").Value) <> "T" Then
5221:               .WriteElementString("DpValsts", If(Len(CStr(IGridPVN1I.Cells(iii, "2").Value)) = 0, "LV", _
                                                        xmlTekstaParbaude(CStr(IGridPVN1I.Cells(iii, "2").Value)).Substring(0, 2))) 'Type R where NmrKolonna='DpNumurs'

5222:               .WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(iii, "1").Value)))
5223:
                End If
5224:           If (CStr(IGridPVN1I.Cells(iii, "DarVeids").Value) <> "T" And CStr(IGridPVN1I.Cells(iii, "DarVeids").Value) <> "V") Then
5225:               .WriteElementString("DokVeids", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(iii, "6").Value))) 'Type R where NmrKolonna='DokVeids'

5226:               .WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(IGridPVN1I.Cells(iii, "7").Value))) 'Type R where NmrKolonna='DokNumurs'

5227:               .WriteElementString("DokDatums", CDate(IGridPVN1I.Cells(iii, "8").Value).ToString("yyyy\-MM\-dd")) 'Type R where NmrKolonna='DokDatums'
5228:
                End If

5240:           If (CStr(IGridPVN1I.Cells(iii, "DarVeids").Value) = "N" Or CStr(IGridPVN1I.Cells(iii, "DarVeids").Value) = "K" Or CStr(IGridPVN1I.Cells(iii, "DarVeids").Value) = "T") Then
5250:               'Jāizlaiž darījuma partnera nosaukums un numurs
                Else
5260:               .WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(IGridPVN1I.Cells(iii, "2").Value)), 3)) 'Type R where NmrKolonna='DpNumurs'
5270:
                End If
5220:           .WriteEndElement()
5230:
            Next
5290:       .WriteEndElement()
5300:       .WriteStartElement("PVN1II")

5320:       For iii = 0 To ServicesGrid.Rows.Count - 1
5330:           .WriteStartElement("R")

5350:           .WriteElementString("DpValsts", xmlTekstaParbaude(CStr(ServicesGrid.Cells(iii, 1).Value)).Substring(0, 2))
5360:           .WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(ServicesGrid.Cells(iii, 1).Value)), 3))
5370:           .WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(ServicesGrid.Cells(iii, 0).Value)))
5380:           .WriteElementString("DarVeids", xmlTekstaParbaude(CStr(ServicesGrid.Cells(iii, 2).Value)))
5390:           .WriteElementString("VertibaBezPvn", xmlCiparuParbaude(CDec(ServicesGrid.Cells(iii, 3).Value)))
5400:           .WriteElementString("PvnVertiba", xmlCiparuParbaude(CDec(ServicesGrid.Cells(iii, 4).Value)))
5410:           .WriteElementString("ValVertiba", xmlCiparuParbaude(CDec(ServicesGrid.Cells(iii, 5).Value)))

                '----PVN1II veidlapas Izmaiņas 20090114----------------------------------------------------
5411:           .WriteElementString("ValKods", xmlTekstaParbaude(CStr(ServicesGrid.Cells(iii, 6).Value)))
5412:           .WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(ServicesGrid.Cells(iii, 7).Value)))
5413:           .WriteElementString("DokDatums", CDate(ServicesGrid.Cells(iii, 8).Value).ToString("yyyy\-MM\-dd"))
5414:           .WriteEndElement()
5415:
            Next
5490:       .WriteEndElement()
5500:

5510:       .WriteStartElement("PVN1III")
5520:       For iii = 0 To PersonalLinesGrid.Rows.Count - 1
5530:           .WriteStartElement("R")
5531:           .WriteElementString("DokVeids", xmlTekstaParbaude(CStr(PersonalLinesGrid.Cells(iii, 5).Value)))
5532:           .WriteElementString("VertibaBezPvn", xmlCiparuParbaude(CDec(PersonalLinesGrid.Cells(iii, 3).Value)))
5533:           .WriteElementString("PvnVertiba", xmlCiparuParbaude(CDec(PersonalLinesGrid.Cells(iii, 4).Value)))
5534:           cTorgTemp = "12345V"
5535:           If Len(CStr(PersonalLinesGrid.Cells(iii, "6").Value)) = 1 AndAlso cTorgTemp.IndexOf(CStr(PersonalLinesGrid.Cells(iii, "6").Value)) <> -1 Then
5536:               If Len(CStr(PersonalLinesGrid.Cells(iii, "2").Value)) > 2 Then
5537:                   .WriteElementString("DpValsts", xmlTekstaParbaude(CStr(PersonalLinesGrid.Cells(iii, "2").Value)).Substring(0, 2))
5538:                   .WriteElementString("DpNumurs", Mid(xmlTekstaParbaude(CStr(PersonalLinesGrid.Cells(iii, "2").Value)), 3))

5539:
                    Else
5540:                   .WriteElementString("DpValsts", "")
5541:                   .WriteElementString("DpNumurs", "")
5542:
                    End If
5543:               .WriteElementString("DpNosaukums", xmlTekstaParbaude(CStr(PersonalLinesGrid.Cells(iii, "1").Value)))
5544:
                End If
5545:           cTorgTemp = "12345"
5546:           If Len(CStr(PersonalLinesGrid.Cells(iii, "6").Value)) = 1 AndAlso cTorgTemp.IndexOf(CStr(PersonalLinesGrid.Cells(iii, "6").Value)) <> -1 Then
5547:               .WriteElementString("DarVeids", xmlTekstaParbaude(CStr(PersonalLinesGrid.Cells(iii, "3").Value)))
5548:               .WriteElementString("DokNumurs", xmlTekstaParbaude(CStr(PersonalLinesGrid.Cells(iii, "7").Value)))
5549:               .WriteElementString("DokDatums", CDate(PersonalLinesGrid.Cells(iii, "8").Value).ToString("yyyy\-MM\-dd"))
5550:
                End If
5551:           .WriteEndElement()
5552:
            Next
5590:       .WriteEndElement()


5600:       .WriteStartElement("PVN2")
5610:       For iii = 0 To IGridPVN2.Rows.Count - 1
5620:           .WriteStartElement("R")

5640:           .WriteElementString("Valsts", xmlTekstaParbaude(CStr(IGridPVN2.Cells(iii, "ValstsKods").Value)))
5650:           .WriteElementString("PVNNumurs", xmlTekstaParbaude(CStr(IGridPVN2.Cells(iii, "PvnNr").Value)))
5660:           .WriteElementString("Summa", xmlCiparuParbaude(CDec(IGridPVN2.Cells(iii, "Summa").Value)))
5670:           .WriteElementString("Pazime", xmlTekstaParbaude(CStr(IGridPVN2.Cells(iii, "K").Value)))
5680:           .WriteEndElement()
5690:
            Next
5691:       .WriteEndElement()

5700:       .WriteStartElement("PVN5")
5710:       .WriteElementString("R1", xmlCiparuParbaude(CDec(IGridPVN5.Cells(0, "Summa").Value)))
5720:       .WriteElementString("R2", xmlCiparuParbaude(CDec(IGridPVN5.Cells(1, "Summa").Value)))
5730:       .WriteElementString("R3", xmlCiparuParbaude(CDec(IGridPVN5.Cells(2, "Summa").Value)))
5740:       .WriteElementString("R4", xmlCiparuParbaude(CDec(IGridPVN5.Cells(3, "Summa").Value)))
5750:       .WriteEndElement()

            '== END of PVN deklarācijas galvenā daļa

2910:       .WriteEndElement()
2920:       .WriteEndDocument()
2925:       .Flush()
2930:       .Close()
        End With

4060:   MessageBox.Show("Eksports ir pabeigts!" & vbCrLf & "Faila adrese:" & vid, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Information)

9200:   Exit Sub
' Reached from any runtime error after On Error GoTo. Examples are CInt on a non-numeric year,
' CDec on an empty or non-numeric grid cell, CDate on a bad date, or Substring(0, 2) on a partner
' number shorter than two characters. xmlWrite is Nothing when the error came before the writer
' was created, so the close is skipped then. Kluda receives the form name, the method name, Erl
' (the numeric label of the failing statement) and the error number, source and description.
labojums:
9201:   If xmlWrite IsNot Nothing Then xmlWrite.Close()
9210:   MessageBox.Show("Eksports nav izdevies!", "Neizdevusī operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)
9230:   Kluda(Name, "ToolStripButton3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
