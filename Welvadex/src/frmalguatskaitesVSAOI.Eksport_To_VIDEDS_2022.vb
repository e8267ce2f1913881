#Region "Imports"
Imports System.Data.OleDb
Imports TenTec.Windows.iGridLib
Imports ActiveReports.Viewer

Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Xml
Imports System.ComponentModel
Imports System.Security.Policy
Imports System.Web
Imports Welvadex.EDS_API
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Text
Imports System.Net.Mail
#End Region

Partial Friend Class frmalguatskaitesVSAOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a DokDDZv4 XML declaration after the user confirms, picks a file name and that file
    ''' does not already exist. The header takes year and month from DateTimePicker1, the last 11
    ''' characters of NMR, the Text1 day (only for years before 2021) and the first 20 characters of
    ''' Phone. A missing value only warns. Grids IGrid1 to IGrid8 fill Tab1 to Tab8 in that order,
    ''' one R per row, with Statuss DN, DI, DP, DN, CN, CP, VL and DN. Tab2 and Tab3 always write
    ''' both corrections and RiskaNodeva, even when the flag is 0. Tab4 writes no amounts except tax
    ''' and risk duty. Hours pass through Val and CInt, so 7.6 becomes 8.
    ''' </summary>
    Private Sub Eksport_To_VIDEDS_2022()
10:     On Error GoTo ErrorHandler

19:     Dim ImportaInformacija As New SaveFileDialog
20:     Dim VID_file As String = ""
30:     Dim objWriter As Xml.XmlTextWriter
        ' One row index is shared by all eight grid loops, and each runs from 0 to Rows.Count - 1.
        ' An empty grid skips its loop, but its TabN element is still written, empty.
        Dim rindasNr As Integer

111:    If (MessageBox.Show("Vai izveidot eksportējamo failu uz VID EDS ?", WelvadexVersija, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbNo) Then
112:
114:        Exit Sub
        End If
120:    ImportaInformacija.CheckPathExists = True
130:    ImportaInformacija.FileName = VID_file
136:    ImportaInformacija.DefaultExt = "*.xml"
137:    ImportaInformacija.Filter = "VID EDS datu faila formāts(*.xml)|*.xml"
140:    ImportaInformacija.Title = "Eksportējamā faila veidošana uz VID EDS"
150:    MessageBox.Show(" Eksportējamam faila nosaukumam rakstīt nosaukumu vienā vārdā bez punkta, garumzīmēm un atšifrējuma "".xml"" (Programma pats pieliks "".xml"")! ", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
160:    ImportaInformacija.ShowDialog()
170:    If ImportaInformacija.FileName = "" Then
171:        MessageBox.Show("Faila nosaukums nav ierakstīts! Atkārtojiet veikt eksportu!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
172:        Exit Sub
        End If
175:    VID_file = ImportaInformacija.FileName ' Câ saglabâjamais fails
180:

190:    If IO.File.Exists(VID_file) Then
200:        MessageBox.Show("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
210:        Exit Sub
        End If

2090:   objWriter = New Xml.XmlTextWriter(VID_file, Encoding.UTF8)

2110:   objWriter.WriteStartDocument()
2120:   objWriter.WriteStartElement("DokDDZv4")
2130:   objWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
2140:   objWriter.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")

2150:   objWriter.WriteElementString("ParskGads", DateTimePicker1.Value.Year)
2160:   objWriter.WriteElementString("ParskMen", DateTimePicker1.Value.Month)

2170:   If GetAtslega("NMR").Length > 0 Then objWriter.WriteElementString("NmrKods", Strings.Right(xmlTekstaParbaude(GetAtslega("NMR")), 11)) Else MessageBox.Show("Galvenajos parametros nav ievadīts uzņēmuma nodokļu maksātāja numurs!" + vbNewLine + "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ' IzmaksasDatums is written only for report years before 2021; for 2021 and later Text1 is
        ' ignored and the element is left out. It sits between NmrKods and Talrunis, so moving
        ' this block changes the element order in the file.
        If DateTimePicker1.Value.Year < 2021 Then
2190:       If Val(Text1.Text) > 0 And Val(Text1.Text) < 32 Then
                ' Val reads the leading number of the text, so " 7" and "7." both give 7 and write
                ' "7". An empty or non-numeric field gives 0 and fails the 1 to 31 check.
                objWriter.WriteElementString("IzmaksasDatums", Val(Text1.Text).ToString.Trim)
            Else
                ' This is only a warning: the export continues and the file is written without
                ' IzmaksasDatums.
                MessageBox.Show("Nav norādīts vai ir nekorekti norādīts darba ienākumu izmaksas datums!" + vbNewLine + "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If


        End If

2220:   If GetAtslega("Phone").Length > 0 Then objWriter.WriteElementString("Talrunis", Strings.Left(xmlTekstaParbaude(GetAtslega("Phone")), 20)) Else MessageBox.Show("Galvenajos parametros nav ievadīts tālruņa numurs!" + vbNewLine + "Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

2300:   objWriter.WriteStartElement("Tab1")

2320:   For rindasNr = 0 To IGrid1.Rows.Count - 1
2330:       objWriter.WriteStartElement("R")
2350:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid1.Cells(rindasNr, "PK").Value, "-", "")))

2360:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid1.Cells(rindasNr, "VU").Value), 120))
2370:       objWriter.WriteElementString("Statuss", "DN")
2380:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid1.Cells(rindasNr, "2").Value))
2390:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid1.Cells(rindasNr, "3").Value))
2400:       If CDec(IGrid1.Cells(rindasNr, "4").Value) <> 0 Then objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid1.Cells(rindasNr, "4").Value))
2410:       If CDec(IGrid1.Cells(rindasNr, "5").Value) <> 0 Then objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid1.Cells(rindasNr, "5").Value))

2420:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid1.Cells(rindasNr, "6").Value))
2430:       objWriter.WriteElementString("DarbaVeids", "1")
2440:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid1.Cells(rindasNr, "7").Value) > 0, 1, 0))
2450:       If CDec(IGrid1.Cells(rindasNr, "7").Value) > 0 Then objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid1.Cells(rindasNr, "7").Value))

2460:       If IsDate(IGrid1.Cells(rindasNr, "OivDatums").Value) Then
2470:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid1.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
2480:       End If
2490:       If IsNumeric(IGrid1.Cells(rindasNr, "Stundas").Value) Then
2500:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid1.Cells(rindasNr, "Stundas").Value))))

2510:       End If

2520:       objWriter.WriteEndElement()
2521:   Next
2600:   objWriter.WriteEndElement()
2670:   '---------------------------------------------------------------
2680:   objWriter.WriteStartElement("Tab2")

2700:   For rindasNr = 0 To IGrid2.Rows.Count - 1
2710:       objWriter.WriteStartElement("R")
2730:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid2.Cells(rindasNr, "PK").Value, "-", "")))
2740:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid2.Cells(rindasNr, "VU").Value), 120))
2750:       objWriter.WriteElementString("Statuss", "DI")
2760:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid2.Cells(rindasNr, "2").Value))
2770:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid2.Cells(rindasNr, "3").Value))

2780:       objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid2.Cells(rindasNr, "4").Value))
2790:       objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid2.Cells(rindasNr, "5").Value))

2800:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid2.Cells(rindasNr, "6").Value))
2810:       objWriter.WriteElementString("DarbaVeids", "1")
2820:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid2.Cells(rindasNr, "7").Value) > 0, 1, 0))
2830:       objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid2.Cells(rindasNr, "7").Value))

2840:       If IsDate(IGrid2.Cells(rindasNr, "OivDatums").Value) Then
2850:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid2.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
2860:       End If
2870:       If IsNumeric(IGrid2.Cells(rindasNr, "Stundas").Value) Then
2880:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid2.Cells(rindasNr, "Stundas").Value))))
2890:       End If


2900:       objWriter.WriteEndElement()
2910:   Next
2990:   objWriter.WriteEndElement()

3000:   '-------------------------------------------------------------
3010:   objWriter.WriteStartElement("Tab3")

3030:   For rindasNr = 0 To IGrid3.Rows.Count - 1
3040:       objWriter.WriteStartElement("R")
3060:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid3.Cells(rindasNr, "PK").Value, "-", "")))
3070:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid3.Cells(rindasNr, "VU").Value), 120))
3080:       objWriter.WriteElementString("Statuss", "DP")
3090:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid3.Cells(rindasNr, "2").Value))
3100:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid3.Cells(rindasNr, "3").Value))

3110:       objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid3.Cells(rindasNr, "4").Value))
3120:       objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid3.Cells(rindasNr, "5").Value))
3130:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid3.Cells(rindasNr, "6").Value))
3140:       objWriter.WriteElementString("DarbaVeids", "1")
3150:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid3.Cells(rindasNr, "7").Value) > 0, 1, 0))
3160:       objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid3.Cells(rindasNr, "7").Value))

3170:       If IsDate(IGrid3.Cells(rindasNr, "OivDatums").Value) Then
3180:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid3.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
3190:       End If
3200:       If IsNumeric(IGrid3.Cells(rindasNr, "Stundas").Value) Then
3210:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid3.Cells(rindasNr, "Stundas").Value))))
3220:       End If


3230:       objWriter.WriteEndElement()
3240:   Next
3320:   objWriter.WriteEndElement()
3330:   '-------------------------------------------------------------
3340:   objWriter.WriteStartElement("Tab4")

3360:   For rindasNr = 0 To IGrid4.Rows.Count - 1


3370:       objWriter.WriteStartElement("R")
3390:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid4.Cells(rindasNr, "PK").Value, "-", "")))
3400:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid4.Cells(rindasNr, "VU").Value), 120))
3410:       objWriter.WriteElementString("Statuss", "DN")

3460:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid4.Cells(rindasNr, "6").Value))
3470:       objWriter.WriteElementString("DarbaVeids", xmlTekstaParbaude(IGrid4.Cells(rindasNr, "DarbaVeids").Value))
3480:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid4.Cells(rindasNr, "7").Value) > 0, 1, 0))
3490:       If CDec(IGrid4.Cells(rindasNr, "7").Value) > 0 Then objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid4.Cells(rindasNr, "7").Value))

3500:       If IsDate(IGrid4.Cells(rindasNr, "OivDatums").Value) Then
3510:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid4.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
3520:       End If
3530:       If IsNumeric(IGrid4.Cells(rindasNr, "Stundas").Value) Then
3540:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid4.Cells(rindasNr, "Stundas").Value))))

3550:       End If

3560:       objWriter.WriteEndElement()
3570:   Next
3650:   objWriter.WriteEndElement()

3700:   objWriter.WriteStartElement("Tab5")

3720:   For rindasNr = 0 To IGrid5.Rows.Count - 1
3730:       objWriter.WriteStartElement("R")
3750:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid5.Cells(rindasNr, "PK").Value, "-", "")))
3760:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid5.Cells(rindasNr, "VU").Value), 120))
3770:       objWriter.WriteElementString("Statuss", "CN")
3780:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid5.Cells(rindasNr, "2").Value))
3790:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid5.Cells(rindasNr, "3").Value))

3800:       If CDec(IGrid5.Cells(rindasNr, "4").Value) <> 0 Then objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid5.Cells(rindasNr, "4").Value))
3810:       If CDec(IGrid5.Cells(rindasNr, "5").Value) <> 0 Then objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid5.Cells(rindasNr, "5").Value))

3820:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid5.Cells(rindasNr, "6").Value))
3830:       objWriter.WriteElementString("DarbaVeids", "1")
3840:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid5.Cells(rindasNr, "7").Value) > 0, 1, 0))
3850:       If CDec(IGrid5.Cells(rindasNr, "7").Value) > 0 Then objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid5.Cells(rindasNr, "7").Value))

3860:       If IsDate(IGrid5.Cells(rindasNr, "OivDatums").Value) Then
3870:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid5.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
3880:       End If
3890:       If IsNumeric(IGrid5.Cells(rindasNr, "Stundas").Value) Then
3900:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid5.Cells(rindasNr, "Stundas").Value))))

3910:       End If

3920:       objWriter.WriteEndElement()
3921:   Next
4000:   objWriter.WriteEndElement()

4010:

4300:   objWriter.WriteStartElement("Tab6")

4320:   For rindasNr = 0 To IGrid6.Rows.Count - 1
4330:       objWriter.WriteStartElement("R")
4350:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid6.Cells(rindasNr, "PK").Value, "-", "")))
4360:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid6.Cells(rindasNr, "VU").Value), 120))
4370:       objWriter.WriteElementString("Statuss", "CP")
4380:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid6.Cells(rindasNr, "2").Value))
4390:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid6.Cells(rindasNr, "3").Value))
4400:       If CDec(IGrid6.Cells(rindasNr, "4").Value) <> 0 Then objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid6.Cells(rindasNr, "4").Value))
4410:       If CDec(IGrid6.Cells(rindasNr, "5").Value) <> 0 Then objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid6.Cells(rindasNr, "5").Value))

4420:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid6.Cells(rindasNr, "6").Value))
4430:       objWriter.WriteElementString("DarbaVeids", "1")
4440:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid6.Cells(rindasNr, "7").Value) > 0, 1, 0))
4450:       If CDec(IGrid6.Cells(rindasNr, "7").Value) > 0 Then objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid6.Cells(rindasNr, "7").Value))

4460:       If IsDate(IGrid6.Cells(rindasNr, "OivDatums").Value) Then
4470:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid6.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
4480:       End If
4490:       If IsNumeric(IGrid6.Cells(rindasNr, "Stundas").Value) Then
4500:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid6.Cells(rindasNr, "Stundas").Value))))

4510:       End If

4520:       objWriter.WriteEndElement()
4521:   Next
4600:   objWriter.WriteEndElement()
4610:   objWriter.WriteStartElement("Tab7")

4620:   For rindasNr = 0 To IGrid7.Rows.Count - 1
4630:       objWriter.WriteStartElement("R")
4650:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid7.Cells(rindasNr, "PK").Value, "-", "")))
4660:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid7.Cells(rindasNr, "VU").Value), 120))
4670:       objWriter.WriteElementString("Statuss", "VL")

4680:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid7.Cells(rindasNr, "2").Value))
4690:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid7.Cells(rindasNr, "3").Value))
4700:       If CDec(IGrid7.Cells(rindasNr, "4").Value) <> 0 Then objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid7.Cells(rindasNr, "4").Value))
4710:       If CDec(IGrid7.Cells(rindasNr, "5").Value) <> 0 Then objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid7.Cells(rindasNr, "5").Value))

4720:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid7.Cells(rindasNr, "6").Value))
4730:       objWriter.WriteElementString("DarbaVeids", "1")
4740:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid7.Cells(rindasNr, "7").Value) > 0, 1, 0))
4750:       If CDec(IGrid7.Cells(rindasNr, "7").Value) > 0 Then objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid7.Cells(rindasNr, "7").Value))

4760:       If IsDate(IGrid7.Cells(rindasNr, "OivDatums").Value) Then
4770:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid7.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
4780:       End If
4790:       If IsNumeric(IGrid7.Cells(rindasNr, "Stundas").Value) Then
4800:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid7.Cells(rindasNr, "Stundas").Value))))

4810:       End If

4820:       objWriter.WriteEndElement()
4821:   Next
4900:   objWriter.WriteEndElement()

5000:   objWriter.WriteStartElement("Tab8")

5020:   For rindasNr = 0 To IGrid8.Rows.Count - 1
5030:       objWriter.WriteStartElement("R")
5050:       objWriter.WriteElementString("PersonasKods", Trim(Replace(IGrid8.Cells(rindasNr, "PK").Value, "-", "")))
5060:       objWriter.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid8.Cells(rindasNr, "VU").Value), 120))
5070:       objWriter.WriteElementString("Statuss", "DN")
5080:       objWriter.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid8.Cells(rindasNr, "2").Value))
5090:       objWriter.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid8.Cells(rindasNr, "3").Value))
5100:       If CDec(IGrid8.Cells(rindasNr, "4").Value) <> 0 Then objWriter.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid8.Cells(rindasNr, "4").Value))
5110:       If CDec(IGrid8.Cells(rindasNr, "5").Value) <> 0 Then objWriter.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid8.Cells(rindasNr, "5").Value))

5120:       objWriter.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid8.Cells(rindasNr, "6").Value))
5130:       objWriter.WriteElementString("DarbaVeids", "1")
5140:       objWriter.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid8.Cells(rindasNr, "7").Value) > 0, 1, 0))
5150:       If CDec(IGrid8.Cells(rindasNr, "7").Value) > 0 Then objWriter.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid8.Cells(rindasNr, "7").Value))

5160:       If IsDate(IGrid8.Cells(rindasNr, "OivDatums").Value) Then
5170:           objWriter.WriteElementString("IemaksuDatums", CDate(IGrid8.Cells(rindasNr, "OivDatums").Value).ToString("yyyy-MM-dd") & "T00:00:00")
5180:       End If
5190:       If IsNumeric(IGrid8.Cells(rindasNr, "Stundas").Value) Then
5200:           objWriter.WriteElementString("Stundas", Trim(CInt(Val(IGrid8.Cells(rindasNr, "Stundas").Value))))

5210:       End If

5220:       objWriter.WriteEndElement()
5221:   Next
5300:   objWriter.WriteEndElement()

5310:   objWriter.WriteStartElement("Tab9")
5320:   objWriter.WriteEndElement() 'Tab 9 // Darba ņēmēju ienākumiem papildus piešķirtie nodokļa atvieglojumi
5330:   objWriter.WriteStartElement("Tab10")
5340:   objWriter.WriteEndElement() 'Tab 10 // Darba ņēmēju nodarbinātības dati
5350:   objWriter.WriteStartElement("Tab11")
5360:   objWriter.WriteEndElement() 'Tab 11 // Par personām, kuru ienākumiemizmaksāta A un B nodokļakategorijas rezidenta iedzīvotāju ienākuma nodoklis
5370:   objWriter.WriteStartElement("Tab12")
5380:   objWriter.WriteEndElement() 'Tab 12 // Par personām, kuras šajā gadā ir pieteiktas un kuru ienākumiem ir izmaksāts nodoklis, bet VSAOI maksājumi ir saskaņots samazināt
5390:   objWriter.WriteStartElement("Tab13")
5400:   objWriter.WriteEndElement() 'Tab 13 // Par personām, kurām izmaksāts A,B,C,VL,CN,CP,DN,DP kategorijas ienākumu un kurām uzkrātajā gada ienākumā pārsniegta 130%ApNM līknu punkta 2.2.likmei atbilstošs ienākuma slieksnis
5410:   objWriter.WriteStartElement("Tab14")
5420:   objWriter.WriteEndElement() 'Tab 14 // Par turpmāk norādītajām personām, kuras noteikti līgumā, vai kuras apdrošināšanas ņēmēji - juridiskas personas papildus pieteikušas apdrošināšanas sabiedrībā, norāda šādu piemaksu informāciju:
5430:   objWriter.WriteStartElement("Pielikumi")
5440:   objWriter.WriteEndElement() 'Pielikumi

5450:   objWriter.WriteEndElement() ' Faila galotne

5460:   objWriter.WriteEndDocument()
5470:   objWriter.Close()
5480:
5500:   MessageBox.Show("Eksports ir pabeigts!" & vbNewLine & "Faila adrese:" & VID_file, WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Information)

9200:   Exit Sub
' Any runtime error after On Error lands here, such as CDec or CDate on a grid cell that cannot be
' converted. Erl gives the last numbered label passed, so the number Kluda reports points to the
' grid and field being written; 2450, for example, is RiskaNodeva in Tab1. Unnumbered lines report
' the label before them. The cursor is reset before the error is reported.
ErrorHandler:
9201:   FileClose()
        ' Runs only when an error occurred after On Error. If the failure came before the writer
        ' was created, objWriter is still Nothing and is not closed. Otherwise the writer is
        ' closed so its file handle is released. Whatever has already been written stays on disk
        ' under the chosen name, and a new export with that name is refused by the existence
        ' check. The FileClose call above closes any files opened with the Visual Basic FileOpen
        ' functions, which are separate from this XmlTextWriter. The error is then reported
        ' through Kluda and is not passed on to the caller.
        If objWriter IsNot Nothing Then objWriter.Close()
9220:   Cursor.Current = Cursors.Default
9230:   Call Kluda(Me.Name, "Eksport_To_VIDEDS_2022", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
