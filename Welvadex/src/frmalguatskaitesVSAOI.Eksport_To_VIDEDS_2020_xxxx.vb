' Exports the payroll figures shown in the form's eight grids into one UTF-8 XML file with root
' element DokDDZv3, for import into VID EDS. After a yes/no confirmation and a save dialog that
' rejects an empty name or an existing file, it writes a header: report year and month from
' DateTimePicker1, taxpayer number, a payout day from Text1 for years before 2021, and phone. It
' then writes one Tab element per grid, IGrid1 to IGrid8, turning each grid row into an R element
' with a fixed Statuss code, and closes with empty Tab9 to Tab14 and Pielikumi elements. Text
' passes through xmlTekstaParbaude and amounts through xmlCiparuParbaude. Missing header data only
' triggers a warning, while any runtime error jumps to ErrorHandler.
Imports System.Windows.Forms
Imports TenTec.Windows.iGridLib
Imports VistaDB
Imports VistaDB.Engine
Imports System.Text
Partial Friend Class frmalguatskaitesVSAOI
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Error handling uses On Error GoTo with numeric labels, so Erl in the handler reports the
	''' last label reached; new statements should carry labels too. The XmlTextWriter is created
	''' only after every dialog and check has passed, so answering No, cancelling the save dialog or
	''' picking an existing file returns without creating anything. Cancelling works because
	''' FileName starts as the empty FVUvards and stays empty, which the emptiness check catches.
	''' </summary>
	Private Sub Eksport_To_VIDEDS_2020_xxxx()
10:		On Error GoTo ErrorHandler

19:		Dim fv As New SaveFileDialog
20:		Dim FVUvards As String = ""
30:		Dim writer As Xml.XmlTextWriter


111:	If MessageBox.Show("Vai izveidot eksportējamo failu uz VID EDS ?", WelvadexVersija, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
112:
114:		Exit Sub
		End If

120:	fv.CheckPathExists = True

130:	fv.FileName = FVUvards
136:	fv.DefaultExt = "*.xml"
137:	fv.Filter = "VID EDS datu faila formāts(*.xml)|*.xml"

140:	fv.Title = "Eksportējamā faila veidošana uz VID EDS"
150:	MessageBox.Show(" Eksportējamam faila nosaukumam rakstīt nosaukumu vienā vārdā bez punkta, garumzīmēm un atšifrējuma "".xml"" (Programma pats pieliks "".xml"")! ", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
160:	fv.ShowDialog()

170:	If fv.FileName = "" Then
171:		MessageBox.Show("Faila nosaukums nav ierakstīts! Atkārtojiet veikt eksportu!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
172:		Exit Sub
		Else
175:		FVUvards = fv.FileName
180:	End If

		' Pārbaudīt, ka šāds fails neeksistē
190:	If System.IO.File.Exists(FVUvards) Then
200:		MessageBox.Show("Tāds fails ar ievadīto nosaukumu jau eksistē. Nevar pārrakstīt tam datufailam. Lūdzu jaunu failu ar jaunu nosaukumu !", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
210:		Exit Sub
		End If


		'Tagad sākam rakstīt XML
2090:	writer = New Xml.XmlTextWriter(FVUvards, System.Text.Encoding.UTF8) ' apzīmē kodēšanu
2110:	writer.WriteStartDocument()
2120:	writer.WriteStartElement("DokDDZv3") '*.xml faila galvene
2130:	writer.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance") 'jāpieraksta arī šis
2140:	writer.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema") 'jāpieraksta arī šis
2150:	writer.WriteElementString("ParskGads", DateTimePicker1.Value.Year)
2160:	writer.WriteElementString("ParskMen", DateTimePicker1.Value.Month)

2170:	If GetAtslega("NMR").Length > 0 Then
			' Strings.Right keeps the last 11 characters of the cleaned value, so "LV12345678901"
			' becomes "12345678901", while shorter values pass through whole.
			writer.WriteElementString("NmrKods", Strings.Right(xmlTekstaParbaude(GetAtslega("NMR")), 11))
		Else
			' Only a warning: NmrKods is left out and the export carries on. This box and the two
			' below use an empty caption instead of WelvadexVersija.
			MessageBox.Show("Galvenajos parametros nav ievadīts uzņēmuma nodokļu maksātāja numurs!" & vbCrLf & _
							"Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If

		' IzmaksasDatums is written only when the report year is before 2021. From 2021 on the
		' element never appears, whatever Text1 holds.
		If DateTimePicker1.Value.Year < 2021 Then

2190:		If Val(Text1.Text) > 0 And Val(Text1.Text) < 32 Then
				' Val reads leading digits and ignores the rest, so "07 datums" gives 7 and is
				' written as "7". A blank Text1 gives 0 and fails the 1 to 31 range check.
				writer.WriteElementString("IzmaksasDatums", Val(Text1.Text).ToString.Trim)
			Else
				' A blank or out-of-range day, such as 0 or 32, only warns, and IzmaksasDatums is
				' omitted.
				MessageBox.Show("Nav norādīts vai ir nekorekti norādīts darba ienākumu izmaksas datums!" & vbCrLf & _
								"Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If

		End If

2220:	If GetAtslega("Phone").Length > 0 Then
			' The 20-character limit applies after xmlTekstaParbaude, so it counts the processed
			' text, not the raw setting.
			writer.WriteElementString("Talrunis", Strings.Left(xmlTekstaParbaude(GetAtslega("Phone")), 20))
		Else
			' As with the taxpayer number, Talrunis is simply omitted and the file is still
			' produced.
			MessageBox.Show("Galvenajos parametros nav ievadīts tālruņa numurs!" & vbCrLf & _
							"Eksporta fails var būt nederīgs ieimportēšanai VID EDS !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If


2300:	writer.WriteStartElement("Tab1")


2320:	For I = 0 To IGrid1.Rows.Count - 1
2330:		writer.WriteStartElement("R")
2350:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid1.Cells(I, "PK").Value, "-", "")))
2360:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid1.Cells(I, "VU").Value), 120))
2370:		writer.WriteElementString("Statuss", "DN")
2380:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid1.Cells(I, "2").Value))
2390:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid1.Cells(I, "3").Value))

2400:		If CDec(IGrid1.Cells(I, "4").Value) <> 0 Then
				' In Tab1 rows (Statuss DN), PersonasKods loses its hyphens, so "123456-12345"
				' becomes "12345612345", and VardsUzvards is cut to 120 characters. The corrected
				' amounts are written only when nonzero, unlike Tab2 and Tab3, which always write
				' them. CDec needs a numeric cell; a blank or text value raises an error that ends
				' the export in ErrorHandler with the file half written.
				writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid1.Cells(I, "4").Value))
			End If

2410:		If CDec(IGrid1.Cells(I, "5").Value) <> 0 Then
				' The test is <> 0, so negative corrections are exported too; only an exact zero
				' suppresses the element.
				writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid1.Cells(I, "5").Value))
			End If

2420:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid1.Cells(I, "6").Value))
2430:		writer.WriteElementString("DarbaVeids", "1")

2440:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid1.Cells(I, "7").Value) > 0, 1, 0))

2450:		If CDec(IGrid1.Cells(I, "7").Value) > 0 Then
				' RiskaNodevasPazime is 1 only when column 7 is above zero, and RiskaNodeva is
				' written under the same condition, so the flag and the amount always agree in
				' this tab. For example, 0.36 gives flag 1 plus the amount, while 0 or -0.36 gives
				' flag 0 and no amount. Tab2 and Tab3, by contrast, always write RiskaNodeva, even
				' when the flag is 0.
				writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid1.Cells(I, "7").Value))
			End If

2460:		If IsDate(IGrid1.Cells(I, "OivDatums").Value) = True Then
2470:			writer.WriteElementString("IemaksuDatums", CDate(IGrid1.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
2480:		End If

2490:		If IsNumeric(IGrid1.Cells(I, "Stundas").Value) = True Then
2500:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid1.Cells(I, "Stundas").Value)))))
2510:		End If

2520:		writer.WriteEndElement()

2521:	Next I


2600:	writer.WriteEndElement()
		'Tab 1 Beigas

2670:	'Tab 2 sākums
2680:	writer.WriteStartElement("Tab2")

2700:	For I = 0 To IGrid2.Rows.Count - 1
2710:		writer.WriteStartElement("R")
2730:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid2.Cells(I, "PK").Value, "-", "")))
2740:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid2.Cells(I, "VU").Value), 120))
2750:		writer.WriteElementString("Statuss", "DI")
2760:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid2.Cells(I, "2").Value))
2770:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid2.Cells(I, "3").Value))
2780:		writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid2.Cells(I, "4").Value))
2790:		writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid2.Cells(I, "5").Value))
2800:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid2.Cells(I, "6").Value))
2810:		writer.WriteElementString("DarbaVeids", "1")

2820:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid2.Cells(I, "7").Value) > 0, 1, 0))


2830:		writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid2.Cells(I, "7").Value))


2840:		If IsDate(IGrid2.Cells(I, "OivDatums").Value) = True Then
2850:			writer.WriteElementString("IemaksuDatums", CDate(IGrid2.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
2860:		End If

2870:		If IsNumeric(IGrid2.Cells(I, "Stundas").Value) = True Then
2880:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid2.Cells(I, "Stundas").Value)))))
2890:		End If

2900:		writer.WriteEndElement()

2910:	Next I

2990:	writer.WriteEndElement()    'Tab 2 beigas

3000:
3010:	writer.WriteStartElement("Tab3")

3030:	For I = 0 To IGrid3.Rows.Count - 1
3040:		writer.WriteStartElement("R")
3060:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid3.Cells(I, "PK").Value, "-", "")))
3070:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid3.Cells(I, "VU").Value), 120))
3080:		writer.WriteElementString("Statuss", "DP")
3090:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid3.Cells(I, "2").Value))
3100:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid3.Cells(I, "3").Value))
3110:		writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid3.Cells(I, "4").Value))
3120:		writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid3.Cells(I, "5").Value))
3130:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid3.Cells(I, "6").Value))
3140:		writer.WriteElementString("DarbaVeids", "1")

3150:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid3.Cells(I, "7").Value) > 0, 1, 0))


3160:		writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid3.Cells(I, "7").Value))


3170:		If IsDate(IGrid3.Cells(I, "OivDatums").Value) = True Then
3180:			writer.WriteElementString("IemaksuDatums", CDate(IGrid3.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
3190:		End If

3200:		If IsNumeric(IGrid3.Cells(I, "Stundas").Value) = True Then
3210:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid3.Cells(I, "Stundas").Value)))))
3220:		End If

3230:		writer.WriteEndElement()

3240:	Next I

3320:	writer.WriteEndElement()   ' Tab3

3330:	' Tab4
3340:	writer.WriteStartElement("Tab4")

3360:	For I = 0 To IGrid4.Rows.Count - 1
3370:		writer.WriteStartElement("R")
3390:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid4.Cells(I, "PK").Value, "-", "")))
3400:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid4.Cells(I, "VU").Value), 120))
3410:		writer.WriteElementString("Statuss", "DN")
3460:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid4.Cells(I, "6").Value))
3470:		writer.WriteElementString("DarbaVeids", xmlTekstaParbaude(IGrid4.Cells(I, "DarbaVeids").Value))

3480:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid4.Cells(I, "7").Value) > 0, 1, 0))

3490:		If CDec(IGrid4.Cells(I, "7").Value) > 0 Then
				' Tab4 rows carry no income, contribution or correction elements, only the
				' withheld tax. DarbaVeids comes from the grid's own DarbaVeids column through
				' xmlTekstaParbaude rather than the fixed "1" used by every other tab.
				writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid4.Cells(I, "7").Value))
			End If

3500:		If IsDate(IGrid4.Cells(I, "OivDatums").Value) = True Then
3510:			writer.WriteElementString("IemaksuDatums", CDate(IGrid4.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
3520:		End If

3530:		If IsNumeric(IGrid4.Cells(I, "Stundas").Value) = True Then
3540:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid4.Cells(I, "Stundas").Value)))))
3550:		End If

3560:		writer.WriteEndElement()

3570:	Next I

3650:	writer.WriteEndElement()  'Tab 4


		'tab5

3700:	writer.WriteStartElement("Tab5")

3720:	For I = 0 To IGrid5.Rows.Count - 1
3730:		writer.WriteStartElement("R")
3750:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid5.Cells(I, "PK").Value, "-", "")))
3760:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid5.Cells(I, "VU").Value), 120))
3770:		writer.WriteElementString("Statuss", "CN")
3780:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid5.Cells(I, "2").Value))
3790:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid5.Cells(I, "3").Value))

3800:		If CDec(IGrid5.Cells(I, "4").Value) <> 0 Then
				' Tab5 rows use Statuss CN and follow Tab1's pattern, writing corrected income
				' only when nonzero.
				writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid5.Cells(I, "4").Value))
			End If

3810:		If CDec(IGrid5.Cells(I, "5").Value) <> 0 Then
				' Corrected contributions follow the same nonzero rule, so negative values are
				' kept.
				writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid5.Cells(I, "5").Value))
			End If

3820:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid5.Cells(I, "6").Value))
3830:		writer.WriteElementString("DarbaVeids", "1")

3840:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid5.Cells(I, "7").Value) > 0, 1, 0))

3850:		If CDec(IGrid5.Cells(I, "7").Value) > 0 Then
				' The amount appears only with a positive rate, matching the flag written just
				' above.
				writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid5.Cells(I, "7").Value))
			End If

3860:		If IsDate(IGrid5.Cells(I, "OivDatums").Value) = True Then
3870:			writer.WriteElementString("IemaksuDatums", CDate(IGrid5.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
3880:		End If

3890:		If IsNumeric(IGrid5.Cells(I, "Stundas").Value) = True Then
3900:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid5.Cells(I, "Stundas").Value)))))
3910:		End If

3920:		writer.WriteEndElement()

3921:	Next I

4000:	writer.WriteEndElement()  ' Tab 5

4010:	'Tab 6

4300:	writer.WriteStartElement("Tab6")

4320:	For I = 0 To IGrid6.Rows.Count - 1
4330:		writer.WriteStartElement("R")
4350:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid6.Cells(I, "PK").Value, "-", "")))
4360:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid6.Cells(I, "VU").Value), 120))
4370:		writer.WriteElementString("Statuss", "CP")
4380:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid6.Cells(I, "2").Value))
4390:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid6.Cells(I, "3").Value))

4400:		If CDec(IGrid6.Cells(I, "4").Value) <> 0 Then
				' Tab6 rows use Statuss CP; otherwise their elements and order match Tab5, and the
				' element order is the same in each tab.
				writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid6.Cells(I, "4").Value))
			End If

4410:		If CDec(IGrid6.Cells(I, "5").Value) <> 0 Then
				' Same nonzero rule for corrected contributions in Tab6.
				writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid6.Cells(I, "5").Value))
			End If

4420:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid6.Cells(I, "6").Value))
4430:		writer.WriteElementString("DarbaVeids", "1")

4440:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid6.Cells(I, "7").Value) > 0, 1, 0))

4450:		If CDec(IGrid6.Cells(I, "7").Value) > 0 Then
				' IemaksuDatums is written only for cells IsDate accepts, formatted as date plus a
				' fixed midnight time, so 5 March 2020 becomes "2020-03-05T00:00:00". Stundas goes
				' through Val and CInt, which rounds halves to even: "7.5" becomes 8 and "8.5"
				' becomes 8.
				writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid6.Cells(I, "7").Value))
			End If

4460:		If IsDate(IGrid6.Cells(I, "OivDatums").Value) = True Then
4470:			writer.WriteElementString("IemaksuDatums", CDate(IGrid6.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
4480:		End If

4490:		If IsNumeric(IGrid6.Cells(I, "Stundas").Value) = True Then
4500:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid6.Cells(I, "Stundas").Value)))))
4510:		End If

4520:		writer.WriteEndElement()

4521:	Next I

4600:	writer.WriteEndElement()   ' Tab6

		'Tab7

4610:	writer.WriteStartElement("Tab7")

4620:	For I = 0 To IGrid7.Rows.Count - 1
4630:		writer.WriteStartElement("R")
4650:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid7.Cells(I, "PK").Value, "-", "")))
4660:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid7.Cells(I, "VU").Value), 120))
4670:		writer.WriteElementString("Statuss", "VL")
4680:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid7.Cells(I, "2").Value))
4690:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid7.Cells(I, "3").Value))

4700:		If CDec(IGrid7.Cells(I, "4").Value) <> 0 Then
				' Tab7 rows use Statuss VL, with the same optional correction elements as Tab1.
				writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid7.Cells(I, "4").Value))
			End If

4710:		If CDec(IGrid7.Cells(I, "5").Value) <> 0 Then
				' Corrected contributions in Tab7 are skipped only when exactly zero.
				writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid7.Cells(I, "5").Value))
			End If

4720:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid7.Cells(I, "6").Value))
4730:		writer.WriteElementString("DarbaVeids", "1")

4740:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid7.Cells(I, "7").Value) > 0, 1, 0))

4750:		If CDec(IGrid7.Cells(I, "7").Value) > 0 Then
				' As in the other optional-amount tabs, a non-positive column 7 writes flag 0 and
				' no RiskaNodeva.
				writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid7.Cells(I, "7").Value))
			End If

4760:		If IsDate(IGrid7.Cells(I, "OivDatums").Value) = True Then
4770:			writer.WriteElementString("IemaksuDatums", CDate(IGrid7.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
4780:		End If

4790:		If IsNumeric(IGrid7.Cells(I, "Stundas").Value) = True Then
4800:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid7.Cells(I, "Stundas").Value)))))
4810:		End If

4820:		writer.WriteEndElement()

4821:	Next I

4900:	writer.WriteEndElement() '   Tab7

		'tab8

5000:	writer.WriteStartElement("Tab8")

5020:	For I = 0 To IGrid8.Rows.Count - 1
5030:		writer.WriteStartElement("R")
5050:		writer.WriteElementString("PersonasKods", Trim(Replace(IGrid8.Cells(I, "PK").Value, "-", "")))
5060:		writer.WriteElementString("VardsUzvards", Strings.Left(xmlTekstaParbaude(IGrid8.Cells(I, "VU").Value), 120))
5070:		writer.WriteElementString("Statuss", "DN")
5080:		writer.WriteElementString("Ienakumi", xmlCiparuParbaude(IGrid8.Cells(I, "2").Value))
5090:		writer.WriteElementString("Iemaksas", xmlCiparuParbaude(IGrid8.Cells(I, "3").Value))

5100:		If CDec(IGrid8.Cells(I, "4").Value) <> 0 Then
				' Tab8 reuses Statuss DN, the same as Tab1 and Tab4, so only the enclosing Tab
				' element distinguishes these rows.
				writer.WriteElementString("PrecizetieIenakumi", xmlCiparuParbaude(IGrid8.Cells(I, "4").Value))
			End If

5110:		If CDec(IGrid8.Cells(I, "5").Value) <> 0 Then
				' Same rule: a zero correction means no PrecizetasIemaksas element.
				writer.WriteElementString("PrecizetasIemaksas", xmlCiparuParbaude(IGrid8.Cells(I, "5").Value))
			End If

5120:		writer.WriteElementString("IeturetaisNodoklis", xmlCiparuParbaude(IGrid8.Cells(I, "6").Value))
5130:		writer.WriteElementString("DarbaVeids", "1")

5140:		writer.WriteElementString("RiskaNodevasPazime", IIf(CDec(IGrid8.Cells(I, "7").Value) > 0, 1, 0))

5150:		If CDec(IGrid8.Cells(I, "7").Value) > 0 Then
				' After this last grid, Tab9 to Tab14 and Pielikumi are written as empty elements,
				' the root is closed, and the writer is closed before the success message shows
				' the full path.
				writer.WriteElementString("RiskaNodeva", xmlCiparuParbaude(IGrid8.Cells(I, "7").Value))
			End If

5160:		If IsDate(IGrid8.Cells(I, "OivDatums").Value) = True Then
5170:			writer.WriteElementString("IemaksuDatums", CDate(IGrid8.Cells(I, "OivDatums").Value).ToString("yyyy-MM-dd") & "T" & "00:00:00")
5180:		End If

5190:		If IsNumeric(IGrid8.Cells(I, "Stundas").Value) = True Then
5200:			writer.WriteElementString("Stundas", Trim(CStr(CInt(Val(IGrid8.Cells(I, "Stundas").Value)))))
5210:		End If

5220:		writer.WriteEndElement()

5221:	Next I

5300:	writer.WriteEndElement()  ' Tab 8

5310:	writer.WriteStartElement("Tab9")
5320:	writer.WriteEndElement()

5330:	writer.WriteStartElement("Tab10")
5340:	writer.WriteEndElement()

5350:	writer.WriteStartElement("Tab11")
5360:	writer.WriteEndElement()

5370:	writer.WriteStartElement("Tab12")
5380:	writer.WriteEndElement()


5390:	writer.WriteStartElement("Tab13")

5400:	writer.WriteEndElement()

5410:	writer.WriteStartElement("Tab14")

5420:	writer.WriteEndElement()

5430:	writer.WriteStartElement("Pielikumi")
5440:	writer.WriteEndElement()

5450:	writer.WriteEndElement()

5460:	writer.WriteEndDocument()

5470:	writer.Close()


5480:	' Beigas


5500:	MessageBox.Show("Eksports ir pabeigts!" & vbCrLf & "Faila adrese:" & FVUvards, WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Information)


9200:	Exit Sub

' Control arrives here from any runtime error after On Error. FileClose with no arguments closes
' every file opened through FileOpen, and the writer is closed so its file handle is released. The
' partial XML stays on disk, so retrying with the same name is refused by the existence check.
ErrorHandler:
9201:	FileClose()
		' writer is still Nothing when the error happens before the XmlTextWriter constructor, for
		' example during the dialogs, so this guard avoids a second error inside the handler.
		If writer IsNot Nothing Then writer.Close()

9220:	System.Windows.Forms.Cursor.Current = Cursors.Default
9230:	Kluda(Me.Name, "Eksport_To_VIDEDS_2020_xxxx", Erl, Err.Number, Err.Source, Err.Description)

		' The handler leaves without Resume, so once Kluda has recorded the form name, method
		' name, Erl and error details, the export simply ends with the cursor already reset.
		Exit Sub

	End Sub
End Class
