' Sets up the employee form when it loads. It enforces a minimum size while the window is in its
' normal state and resets KlientsID to -1. Combo1 is filled from the Klients table and Combo3 from
' the zATVK table, each through its own VistaDB connection that lives only inside its Using block.
' It then defines the columns, value types, date formats and dropdown editors of the iGrid grids,
' and fills the fixed-choice combo boxes, pairing each visible text with a hidden value through
' SetItemData. This method adds no grid rows itself. Its last step is AtjaunotDarbiniekuSarakstu,
' so that call runs only after every list and grid has been prepared.
Imports VistaDB.Provider
Imports TenTec.Windows.iGridLib
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Frmdarbinieks
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs on the form's Load event as one linear sequence under On Error GoTo. A failure in any
	''' step skips every later step. For example, if the Klients query fails, Combo3 and all grids
	''' are left unbuilt and AtjaunotDarbiniekuSarakstu is never called. The grids must have their
	''' columns before the refresh call, because code that fills them can only address columns that
	''' exist by key. Column 4 of IGrid1 first gets IGDropDownList9 and later has its editor
	''' replaced by iGMultiColDropDownList2, so the assignment made last is the one that stays.
	''' </summary>
	Private Sub frmdarbinieks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Holds the query text for whichever reader is about to run. It is reused for both queries
		' and reassigned just before each ExecuteReader. The Klients query builds its filter by
		' joining the value returned by PasuPersonasKlientsID() straight into the text. It keeps
		' rows where Tips is 0, or where Tips1 equals that value and Tips is 10. Neither that
		' query nor the Combo1 loop sorts, so Combo1 shows rows in the order the engine returns
		' them, while zATVK is ordered by ATN.
		Dim SQL As String
		
10:		On Error GoTo ErrorHandler
		
11:		If Me.WindowState = System.Windows.Forms.FormWindowState.Normal And Me.Width < 999 Then
			' Widens the form only when it is in the Normal state and narrower than 999. For
			' example, a width of 800 becomes 999, while 1200 is left alone. A maximized or
			' minimized form is not touched, because the state test fails. VB's And evaluates both
			' comparisons here, which is harmless since both are simple reads.
			Me.Width = 999
		End If
		
12:		If Me.WindowState = System.Windows.Forms.FormWindowState.Normal And Me.Height < 521 Then
			' Applies the same rule to height: in the Normal state a height below 521 is raised to
			' exactly 521. For example, 400 becomes 521 and 600 stays. Width and height are
			' checked separately, so a form that is only too short gets only its height changed.
			Me.Height = 521
		End If
		
20:		KlientsID = -1 '2015.06.16.
		
51:		Label3.Text = "Mēnešalga, " '13.03.2015
52:		Label4.Text = "Stundas likme " '13.03.2015
		
70:		Using cnnSQL As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
71:			Using cmdSQL As New VistaDBCommand("", cnnSQL)
				' Combo1
				cnnSQL.Open()

160:            Combo1.Items.Clear()

170:            SQL = "SELECT KlientsID, Uzvards, Vards FROM Klients WHERE (Tips = 0) OR (Tips1 = " & PasuPersonasKlientsID() & " AND Tips =10)"

180:            cmdSQL.CommandText = SQL
181:            Dim drSQL As VistaDBDataReader = cmdSQL.ExecuteReader

200:            While drSQL.Read
210:                Combo1.Items.Add(drSQL.Item("Uzvards") & " " & drSQL.Item("Vards")) 'Klienta nosaukums
                    ' Attaches the row's KlientsID to the item just added. The index Items.Count -
                    ' 1 points at that new item only because this call directly follows the Add,
                    ' so nothing may be inserted between the two calls. Code reading the selection
                    ' can then get the id rather than the displayed "Uzvards Vards" text. Two
                    ' clients with the same surname and name look identical in the list but still
                    ' carry their own ids.
                    SetItemData(Combo1, Combo1.Items.Count - 1, drSQL.Item("KlientsID")) 'Klienta KlientsID
230:            End While

240:            drSQL.Close()
			End Using
		End Using

		
360:	Using cnnSQL As New VistaDBConnection(cnnArKoduDB)
370:		Using cmdSQL As New VistaDBCommand("", cnnSQL)
				' Combo3
380:			cnnSQL.Open()

700:            Combo3.Items.Clear()

710:            SQL = "SELECT * FROM zATVK ORDER BY ATN"

720:            cmdSQL.CommandText = SQL
750:            Dim drSQL As VistaDBDataReader = cmdSQL.ExecuteReader

760:            While drSQL.Read
770:                Combo3.Items.Add(drSQL.Item("ATK") & " " & drSQL.Item("ATN"))
780:                SetItemData(Combo3, Combo3.Items.Count - 1, drSQL.Item("ATK"))
790:            End While

880:            drSQL.Close()

882:        End Using
883:	End Using

		' IGrid1
891:	IGrid1.Cols.Clear()
		
893:	IGrid1.Rows.Clear()
		
894:	IGrid1.Header.AllowPress = False
		
895:	IGrid1.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.MultiExtended
896:    IGrid1.RowMode = True
897:    IGrid1.ReadOnly = True
898:    IGrid1.ScrollBarSettings.Opacity = 0.8
		
899:	IGrid1.Cols.Add("0", "ID", 0)
900:	IGrid1.Cols.Add("1", "Datums")
901:	IGrid1.Cols.Add("2", "Dokuments")
902:	IGrid1.Cols.Add("3", "Dok.Nr.")
903:	IGrid1.Cols.Add("4", "Kods")
904:    IGrid1.Cols.Add("5", "Apraksts", 200)
905:    IGrid1.Cols.Add("ValstsKods", "Valsts")
906:    IGrid1.Cols.Add("ProfKods", "Prof.kods")
		
910:	IGrid1.Cols("0").CellStyle.TextAlign = iGContentAlignment.MiddleRight
		
920:	IGrid1.Cols("0").CellStyle.ValueType = GetType(Integer)

930:    IGrid1.Cols("1").CellStyle.ValueType = GetType(Date)
		
940:	IGrid1.Cols("2").CellStyle.ValueType = GetType(String)
941:    IGrid1.Cols("3").CellStyle.ValueType = GetType(String)

950:    IGrid1.Cols("4").CellStyle.ValueType = GetType(Integer)
960:    IGrid1.Cols("5").CellStyle.ValueType = GetType(String)
961:    IGrid1.Cols("ValstsKods").CellStyle.ValueType = GetType(String)
962:    IGrid1.Cols("ProfKods").CellStyle.ValueType = GetType(String)

970:	IGrid1.Cols("0").AllowMoving = False
980:    IGrid1.Cols("1").AllowMoving = False
990:	IGrid1.Cols("2").AllowMoving = False
1000:	IGrid1.Cols("3").AllowMoving = False
1010:	IGrid1.Cols("4").AllowMoving = False
1011:   IGrid1.Cols("5").AllowMoving = False
		
1020:	IGrid1.Cols("0").Visible = False
		
1030:	IGrid1.Cols("1").CellStyle.FormatString = "{0:dd.MM.yyyy}"
1031:   IGrid1.Cols("1").CellStyle.DropDownControl = New DropDownCalendar

1032:   IGrid1.Cols("1").CellStyle.TypeFlags = CType(12, iGCellTypeFlags)
		
1040:	Dim IGDropDownList9 As New TenTec.Windows.iGridLib.iGDropDownList
1050:   IGDropDownList9.Items.Add("0", "0 - Piezīmes")
1060:   IGDropDownList9.Items.Add("11", "11-Pieņemts darbā; apdrošināts visos valsts sociālās apdrošināšanas veidos")
1070:   IGDropDownList9.Items.Add("12", "12-Pieņemts darbā; izdienas pensijas vai inval.-izd.p.saņēmējs")
1080:   IGDropDownList9.Items.Add("13", "13-Pieņemts darbā; ir sasniedzis vecuma pensionāra vecumu, vai saņem vecuma pensiju")
1081:   IGDropDownList9.Items.Add("14", "14-Darba ņemēja statuss,nodarbin.brīv.atņemš.soda izc.laikā")
1082:   IGDropDownList9.Items.Add("15", "15-Darba ņēmēja statuss,nodarbin.brīv.atņemš.soda izc.laikā, piešķ.izdienas pens. vai v.spec.pensija")
1083:   IGDropDownList9.Items.Add("16", "16-Mikrouzņēm.darbinieka statusa iegūšana; apdrošin.visos valsts soc.apdr.veidos")
1084:   IGDropDownList9.Items.Add("17", "17-Mikrouzņēm.darbinieka statusa iegūšana; izdienas pensijas vai inval.-izd.p.saņēmējs")
1085:   IGDropDownList9.Items.Add("18", "18-Mikrouzņēm.darbinieka statusa iegūšana; piešķ.izdienas pens. vai v.spec.pensija")
1090:   IGDropDownList9.Items.Add("21", "21-Darba ņēmēja statusa zaudēšana, pamatojoties uz darba ņēmēja uzteikumu")
1100:   IGDropDownList9.Items.Add("22", "22-Darba ņēmēja statusa zaudēšana sakarā ar darba ņēmēja pārkāpumu")
1110:   IGDropDownList9.Items.Add("23", "23-Darba ņēmēja statusa zaudēšana sakarā ar darba devēja likvidāciju")
1120:   IGDropDownList9.Items.Add("24", "24-Darba ņēmēja statusa zaudēšana sakarā ar nespēju veikt nolīgto darbu veselības stāv. dēļ.")
1129:   IGDropDownList9.Items.Add("25", "25-Darba ņēmēja statusa zaudēšana citos gadījumos")
1130:   IGDropDownList9.Items.Add("26", "26-Darba ņēmēja statusa zaudēšana, ja persona nav uzsākusi darbu")
1131:   IGDropDownList9.Items.Add("29", "29-Darba ņēmēja statusa zaudēšana pēc d.ņēm.iesnieguma VID")
1140:   IGDropDownList9.Items.Add("31", "31-Darba ņēmēja statuss, kas apdrošināts visos valsts socialās apdrošin. veidos")
1150:   IGDropDownList9.Items.Add("32", "32-Darba ņēmēja statuss, piešķ.izdienas pens. vai v.spec.pensija")
1160:   IGDropDownList9.Items.Add("33", "33-Darba ņēmēja statuss atbilstoši vecuma pensijas vecumam vai saņem vecuma pensiju")
1161:   IGDropDownList9.Items.Add("34", "34-Darba ņēmēja statusa maiņa, tika nodarbin.soda izcieš.laikā...")
1162:   IGDropDownList9.Items.Add("35", "35-Mikrouzņēm.darbinieka statusa maiņa; no izdienas pensijas vai inval.-izd.p.saņēmējs uz apdrošin.visos v.soc.apdr.veidos")
1163:   IGDropDownList9.Items.Add("36", "36-Mikrouzņēm.darbinieka statusa maiņa; piešķirts izdienas pensijas vai inval.-izd.p.saņēmējs")
1164:   IGDropDownList9.Items.Add("37", "37-Mikrouzņēm.darbinieka statusa maiņa; ir sasniedzis vecuma pensionāra vecumu, vai saņem vecuma pensiju")
1170:   IGDropDownList9.Items.Add("40", "40-Darba ņēmējam piešķirts bērnu kopšanas atvaļinājums")
1171:   IGDropDownList9.Items.Add("41", "41-Darba ņēmējam beidzies bērnu kopšanas atvaļinājums")
1172:   IGDropDownList9.Items.Add("50", "50-Darba ņēmējam piešķirts atvaļin.bez d.algas saglabāšanas")
1180:   IGDropDownList9.Items.Add("51", "51-Darba ņēmējam beidzies atvaļin.bez darba algas saglabāšanas")
1190:   IGDropDownList9.Items.Add("52", "52-(Neizmantot no 2009.gada, vecs kods!)")
1200:   IGDropDownList9.Items.Add("60", "60-(Neizmantot no 2009.gada, vecs kods!)")
1210:   IGDropDownList9.Items.Add("61", "61-Darba ņemējs sezonas darbos; apdrošināts visos v.sociālās apdrošin.veidos")
1220:   IGDropDownList9.Items.Add("62", "62-Darba ņemējs sezonas darbos;  izdienas pensijas vai inval.-izd.p.saņēmējs")
1230:   IGDropDownList9.Items.Add("63", "63-Darba ņemējs sezonas darbos;  ir sasniedzis vecuma pensionāra vecumu, vai saņem vecuma pensiju")
1240:   IGDropDownList9.Items.Add("71", "71-Tāda darba ņēmēja statusa iegūšana, kurš uzsāk darbu ārvalstīs")
1250:   IGDropDownList9.Items.Add("72", "72-Tāda darba ņēmēja statusa iegūšana, kurš izbeidz darbu ārvalstīs")
1260:   IGDropDownList9.Items.Add("81", "81-Fiziska persona, ar kuru ir noslēgts uzņēmuma līgums")
1270:   IGDropDownList9.Items.Add("82", "82-Fiziska persona, ar kuru ir izbeigts uzņēmuma līgums")
1271:   IGDropDownList9.Items.Add("91", "91-Datums, ar kuru d.ņēmējam/darbiniekam piešķirts atvaļinājums sakarā ar bērna piedzimšanu")
1272:   IGDropDownList9.Items.Add("92", "92-Datums, ar kuru d.ņēmējam/darbiniekam ir sācis darbu pēc atvaļinājuma sakarā ar bērna piedzimšanu")
1280:   IGDropDownList9.Items.Add("PM", "PM-Darba ņēmēja profesijas (aroda, amata, specialitātes) maiņa")

        ' Automātiski palielinām saraksta platumu
1300:   IGDropDownList9.AutoWidth = True
1310:   IGDropDownList9.MaxVisibleRowCount = 25
1320:   IGrid1.Cols("4").CellStyle.DropDownControl = IGDropDownList9

1330:   IGrid1.Cols("4").CellStyle.TypeFlags = CType(12, iGCellTypeFlags)

1340:   IGrid1.DefaultRow.Height = IGrid1.GetPreferredRowHeight(True, False)
		
		' MultiColDropDownList vieta iGDropDownList
		
1410:	Dim iGMultiColDropDownList2 As New iGMultiColDropDownList

        ' Apzīmējam kolonnas
1430:   iGMultiColDropDownList2.AddCol("Kods", True, False)
1440:   iGMultiColDropDownList2.AddCol("Piezīmes", False, True)

1550:   iGMultiColDropDownList2.AddRow("0", "0-Piezīmes")
1560:   iGMultiColDropDownList2.AddRow("11", "11-Pieņemts darbā; apdrošināts visos valsts sociālās apdrošināšanas veidos")
1570:   iGMultiColDropDownList2.AddRow("12", "12-Pieņemts darbā; izdienas pensijas vai inval.-izd.p.saņēmējs")
1580:   iGMultiColDropDownList2.AddRow("13", "13-Pieņemts darbā; ir sasniedzis vecuma pensionāra vecumu, vai saņem vecuma pensiju")
1581:   iGMultiColDropDownList2.AddRow("14", "14-Darba ņemēja statuss,nodarbin.brīv.atņemš.soda izc.laikā")
1582:   iGMultiColDropDownList2.AddRow("15", "15-Darba ņēmēja statuss,nodarbin.brīv.atņemš.soda izc.laikā, piešķ.izdienas pens. vai v.spec.pensija")
1583:   iGMultiColDropDownList2.AddRow("16", "16-Mikrouzņēm.darbinieka statusa iegūšana; apdrošin.visos valsts soc.apdr.veidos")
1584:   iGMultiColDropDownList2.AddRow("17", "17-Mikrouzņēm.darbinieka statusa iegūšana; izdienas pensijas vai inval.-izd.p.saņēmējs")
1585:   iGMultiColDropDownList2.AddRow("18", "18-Mikrouzņēm.darbinieka statusa iegūšana; piešķ.izdienas pens. vai v.spec.pensija")
1590:   iGMultiColDropDownList2.AddRow("21", "21-Darba ņēmēja statusa zaudēšana, pamatojoties uz darba ņēmēja uzteikumu")
1600:   iGMultiColDropDownList2.AddRow("22", "22-Darba ņēmēja statusa zaudēšana sakarā ar darba ņēmēja pārkāpumu")
1610:   iGMultiColDropDownList2.AddRow("23", "23-Darba ņēmēja statusa zaudēšana sakarā ar darba devēja likvidāciju")
1620:   iGMultiColDropDownList2.AddRow("24", "24-Darba ņēmēja statusa zaudēšana sakarā ar nespēju veikt nolīgto darbu veselības stāv. dēļ.")
1629:   iGMultiColDropDownList2.AddRow("25", "25-Darba ņēmēja statusa zaudēšana citos gadījumos")
1630:   iGMultiColDropDownList2.AddRow("26", "26-Darba ņēmēja statusa zaudēšana, ja persona nav uzsākusi darbu")
1631:   iGMultiColDropDownList2.AddRow("29", "29-Darba ņēmēja statusa zaudēšana pēc d.ņēm.iesnieguma VID")
1640:   iGMultiColDropDownList2.AddRow("31", "31-Darba ņēmēja statuss, kas apdrošināts visos valsts socialās apdrošin. veidos")
1650:   iGMultiColDropDownList2.AddRow("32", "32-Darba ņēmēja statuss, piešķ.izdienas pens. vai v.spec.pensija")
1660:   iGMultiColDropDownList2.AddRow("33", "33-Darba ņēmēja statuss atbilstoši vecuma pensijas vecumam vai saņem vecuma pensiju")
1661:   iGMultiColDropDownList2.AddRow("34", "34-Darba ņēmēja statusa maiņa, tika nodarbin.soda izcieš.laikā...")
1662:   iGMultiColDropDownList2.AddRow("35", "35-Mikrouzņēm.darbinieka statusa maiņa; no izdienas pensijas vai inval.-izd.p.saņēmējs uz apdrošin.visos v.soc.apdr.veidos")
1663:   iGMultiColDropDownList2.AddRow("36", "36-Mikrouzņēm.darbinieka statusa maiņa; piešķirts izdienas pensijas vai inval.-izd.p.saņēmējs")
1664:   iGMultiColDropDownList2.AddRow("37", "37-Mikrouzņēm.darbinieka statusa maiņa; ir sasniedzis vecuma pensionāra vecumu, vai saņem vecuma pensiju")
1670:   iGMultiColDropDownList2.AddRow("40", "40-Darba ņēmējam piešķirts bērnu kopšanas atvaļinājums")
1671:   iGMultiColDropDownList2.AddRow("41", "41-Darba ņēmējam beidzies bērnu kopšanas atvaļinājums")
1672:   iGMultiColDropDownList2.AddRow("50", "50-Darba ņēmējam piešķirts atvaļin.bez d.algas saglabāšanas")
1680:   iGMultiColDropDownList2.AddRow("51", "51-Darba ņēmējam beidzies atvaļin.bez darba algas saglabāšanas")
1690:   iGMultiColDropDownList2.AddRow("52", "52-(Neizmantot no 2009.gada, vecs kods!)")
1700:   iGMultiColDropDownList2.AddRow("60", "60-(Neizmantot no 2009.gada, vecs kods!)")
1710:   iGMultiColDropDownList2.AddRow("61", "61-Darba ņemējs sezonas darbos; apdrošināts visos v.sociālās apdrošin.veidos")
1720:   iGMultiColDropDownList2.AddRow("62", "62-Darba ņemējs sezonas darbos;  izdienas pensijas vai inval.-izd.p.saņēmējs")
1730:   iGMultiColDropDownList2.AddRow("63", "63-Darba ņemējs sezonas darbos;  ir sasniedzis vecuma pensionāra vecumu, vai saņem vecuma pensiju")
1740:   iGMultiColDropDownList2.AddRow("71", "71-Tāda darba ņēmēja statusa iegūšana, kurš uzsāk darbu ārvalstīs")
1750:   iGMultiColDropDownList2.AddRow("72", "72-Tāda darba ņēmēja statusa iegūšana, kurš izbeidz darbu ārvalstīs")
1760:   iGMultiColDropDownList2.AddRow("81", "81-Fiziska persona, ar kuru ir noslēgts uzņēmuma līgums")
1770:   iGMultiColDropDownList2.AddRow("82", "82-Fiziska persona, ar kuru ir izbeigts uzņēmuma līgums")
1771:   iGMultiColDropDownList2.AddRow("91", "91-Datums, ar kuru d.ņēmējam/darbiniekam piešķirts atvaļinājums sakarā ar bērna piedzimšanu")
1772:   iGMultiColDropDownList2.AddRow("92", "92-Datums, ar kuru d.ņēmējam/darbiniekam ir sācis darbu pēc atvaļinājuma sakarā ar bērna piedzimšanu")
1780:   iGMultiColDropDownList2.AddRow("PM", "PM-Darba ņēmēja profesijas (aroda, amata, specialitātes) maiņa")

2010:	With IGrid1.Cols("4")
2020:       .Width = 70
2030:       .CellStyle.ValueType = GetType(String)
2040:       .CellStyle.DropDownControl = iGMultiColDropDownList2
2050:   End With
		
		'COMBO4 Nodokļu objekti
		
2640:	Combo4.Items.Clear()

2739:   Combo4.Items.Add("34.09 (23.59 + 10.50) % - 2014.g.-> pilna apdrošināšana")
2740:	SetItemData(Combo4, Combo4.Items.Count - 1, 20143409)
2741:   Combo4.Items.Add("35.09 (24.09 + 11.00) % - 2011-2013.g.pilna apdrošināšana")
2742:   SetItemData(Combo4, Combo4.Items.Count - 1, 20113509)
2750:   Combo4.Items.Add("33.09 (24.09 + 9.00) % - 2003-2010.g.pilna apdrošināšana")
2751:   SetItemData(Combo4, Combo4.Items.Count - 1, 20033309)

2760:	Combo4.Items.Add("27.01 (19.67 + 7.34) % - 2003.g.vecuma pensionāri")
2761:	SetItemData(Combo4, Combo4.Items.Count - 1, 20032701)

2764:   Combo4.Items.Add("27.09 (19.73 + 7.36) % - 2004.g.vecuma pensionāri")
2765:   SetItemData(Combo4, Combo4.Items.Count - 1, 20042709)

2766:   Combo4.Items.Add("27.38 (19.94 + 7.44) % - 2005.g.vecuma pensionāri")
2767:   SetItemData(Combo4, Combo4.Items.Count - 1, 20052738)

2768:   Combo4.Items.Add("27.38 (19.93 + 7.45) % - 2006.g.vecuma pensionāri")
2769:   SetItemData(Combo4, Combo4.Items.Count - 1, 20062738)

2770:   Combo4.Items.Add("27.59 (20.09 + 7.50) % - 2007.g.vecuma pensionāri")
2771:   SetItemData(Combo4, Combo4.Items.Count - 1, 20072759)

2772:   Combo4.Items.Add("28.26 (20.57 + 7.69) % - 2008.g.vecuma pensionāri")
2773:   SetItemData(Combo4, Combo4.Items.Count - 1, 20082826)

2774:   Combo4.Items.Add("28.30 (20.60 + 7.70) % - 2009.g.vecuma pensionāri")
2775:   SetItemData(Combo4, Combo4.Items.Count - 1, 20092830)

2776:   Combo4.Items.Add("25.94 (18.88 + 7.06) % - 2010.g.vecuma pensionāri")
2777:   SetItemData(Combo4, Combo4.Items.Count - 1, 20102594)

2778:   Combo4.Items.Add("29.36 (20.16 + 9.20) % - 2011.g.vecuma pensionāri")
2779:   SetItemData(Combo4, Combo4.Items.Count - 1, 20112936)

2780:   Combo4.Items.Add("30.30 (20.80 + 9.50) % - 2012.g.vecuma pensionāri")
2781:   SetItemData(Combo4, Combo4.Items.Count - 1, 20123030)

2782:   Combo4.Items.Add("30.13 (20.68 + 9.45) % - 2013.g.vecuma pensionāri")
2783:   SetItemData(Combo4, Combo4.Items.Count - 1, 20133013)

2784:   Combo4.Items.Add("29.12 (20.16 + 8.96) % - 2014.g.vecuma pensionāri")
2785:   SetItemData(Combo4, Combo4.Items.Count - 1, 20142912)

2786:   Combo4.Items.Add("28.70 (19.86 + 8.84) % - 2015.g.vecuma pensionāri")
2787:   SetItemData(Combo4, Combo4.Items.Count - 1, 20152870)

2788:   Combo4.Items.Add("28.75 (19.90 + 8.85) % - 2016.g.vecuma pensionāri")
2789:   SetItemData(Combo4, Combo4.Items.Count - 1, 20162875)

2790:   Combo4.Items.Add("29.73 (20.57 + 9.16) % - 2017.g.->... vecuma pensionāri")
2791:   SetItemData(Combo4, Combo4.Items.Count - 1, 20172973)

2792:	Combo4.Items.Add("30.32 (22.08 + 8.24) % - 2003-2004.g. 1., 2.gr. invalīdiem")
2793:   SetItemData(Combo4, Combo4.Items.Count - 1, 20033032)

2794:   Combo4.Items.Add("30.55 (22.24 + 8.31) % - 2005.g. 1., 2.gr. invalīdiem")
2795:   SetItemData(Combo4, Combo4.Items.Count - 1, 20053055)

2796:   Combo4.Items.Add("30.41 (22.14 + 8.27) % - 2006.g. izd.p.saņ.,3.gr.inv.-spec.p.saņ.")
2797:   SetItemData(Combo4, Combo4.Items.Count - 1, 20063041)

2798:   Combo4.Items.Add("30.14 (21.94 + 8.20) % - 2007.g. izd.p.saņ.,3.gr.inv.-spec.p.saņ.")
2799:   SetItemData(Combo4, Combo4.Items.Count - 1, 20073014)

2800:   Combo4.Items.Add("30.61 (22.28 + 8.33) % - 2008.g. izd.p.saņ.,3.gr.inv.-spec.p.saņ.")
2801:   SetItemData(Combo4, Combo4.Items.Count - 1, 20083061)

2802:   Combo4.Items.Add("30.68 (22.34 + 8.34) % - 2009.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2803:   SetItemData(Combo4, Combo4.Items.Count - 1, 20093068)

2804:   Combo4.Items.Add("28.41 (20.68 + 7.73) % - 2010.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2805:   SetItemData(Combo4, Combo4.Items.Count - 1, 20102841)

2806:   Combo4.Items.Add("31.78 (21.82 + 9.96) % - 2011.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2807:   SetItemData(Combo4, Combo4.Items.Count - 1, 20113178)

2808:   Combo4.Items.Add("32.82 (22.53 + 10.29)% - 2012.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2809:   SetItemData(Combo4, Combo4.Items.Count - 1, 20123282)

2810:   Combo4.Items.Add("32.55 (22.35 + 10.20)% - 2013.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2811:   SetItemData(Combo4, Combo4.Items.Count - 1, 20133255)

2812:   Combo4.Items.Add("31.48 (21.79 + 9.69)% - 2014.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2813:   SetItemData(Combo4, Combo4.Items.Count - 1, 20143148)

2814:   Combo4.Items.Add("31.07 (21.50 + 9.57)% - 2015.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2815:   SetItemData(Combo4, Combo4.Items.Count - 1, 20153107)

2816:   Combo4.Items.Add("31.08 (21.51 + 9.57)% - 2016.g. izd.p.saņ.,invalīds-spec.p.saņ.")
2817:   SetItemData(Combo4, Combo4.Items.Count - 1, 20163108)

2818:   Combo4.Items.Add("31.57 (21.85 + 9.72)% - 2017.g.->... izd.p.saņ.,invalīds-spec.p.saņ.")
2819:   SetItemData(Combo4, Combo4.Items.Count - 1, 20173157)

2820:   Combo4.Items.Add("31.45 (21.59 + 9.86) % - 2013.g. nodarbināts brīvības atņemš.soda izc.vietā")
2821:   SetItemData(Combo4, Combo4.Items.Count - 1, 20133145)

2822:   Combo4.Items.Add("30.00 (20.77 + 9.23) % - 2014.g. nodarbināts brīvības atņemš.soda izc.vietā")
2823:   SetItemData(Combo4, Combo4.Items.Count - 1, 20143000)

2824:   Combo4.Items.Add("29.63 (20.50 + 9.13) % - 2015.g. nodarbināts brīvības atņemš.soda izc.vietā")
2825:   SetItemData(Combo4, Combo4.Items.Count - 1, 20152963)

2826:   Combo4.Items.Add("29.05 (20.10 + 8.95) % - 2016.g. nodarbināts brīvības atņemš.soda izc.vietā")
2827:   SetItemData(Combo4, Combo4.Items.Count - 1, 20162905)

2828:   Combo4.Items.Add("28.74 (19.89 + 8.85) % - 2017.g.->... nodarbināts brīvības atņemš.soda izc.vietā")
2829:   SetItemData(Combo4, Combo4.Items.Count - 1, 20172874)

2830:   Combo4.Items.Add("26.60 (18.26 + 8.34) % - 2013.g. pensionārs-nodarbināts brīvības atņemš.soda izc.vietā")
2831:   SetItemData(Combo4, Combo4.Items.Count - 1, 20132660)

2832:   Combo4.Items.Add("25.16 (17.42 + 7.74) % - 2014.g. pensionārs-nodarbināts brīvības atņemš.soda izc.vietā")
2833:   SetItemData(Combo4, Combo4.Items.Count - 1, 20142516)

2834:   Combo4.Items.Add("24.39 (16.88 + 7.51) % - 2015.g. pensionārs-nodarbināts brīvības atņemš.soda izc.vietā")
2835:   SetItemData(Combo4, Combo4.Items.Count - 1, 20152439)

2836:   Combo4.Items.Add("23.86 (16.51 + 7.35) % - 2016.g. pensionārs-nodarbināts brīvības atņemš.soda izc.vietā")
2837:   SetItemData(Combo4, Combo4.Items.Count - 1, 20162386)

2838:   Combo4.Items.Add("24.54 (16.98 + 7.56) % - 2017.g.->... pensionārs-nodarbināts brīvības atņemš.soda izc.vietā")
2839:   SetItemData(Combo4, Combo4.Items.Count - 1, 20172454)

2844:   Combo4.Items.Add("26.84 (26.84 + 0.00) % - 2017.g. kapitālsab.valdes loceklis")
2845:   SetItemData(Combo4, Combo4.Items.Count - 1, 20172684)

2848:   Combo4.Items.Add("24.54 (24.54 + 0.00) % - 2017.g. kapitālsab.valdes loceklis-pensionārs")
2849:   SetItemData(Combo4, Combo4.Items.Count - 1, 20172455)

2850:   Combo4.Items.Add("00.00 (00.00 + 0.00) % - Bez sociālās apdrošināšanas")
2851:   SetItemData(Combo4, Combo4.Items.Count - 1, 20100000)
		
2855:	Combo4.SelectedIndex = 0

        ' Combo7 - politisko represēto personu pazīme
2859:   Combo7.Items.Add("Nav")
2860:   Combo7.Items.Add("Ir polit.repr.p., SAŅEM pensiju")
2870:   Combo7.Items.Add("Ir polit.repr.p., NESAŅEM pensiju")
2880:   Combo7.SelectedIndex = 0
					
		' Darbinieka grupa
2890:	Combo5.Items.Clear()
		
3700:	Combo5.Items.Add("Nav")
3701:   SetItemData(Combo5, Combo5.Items.Count - 1, 0)

3710:   Combo5.Items.Add("1.grupas invalīds")
3711:   SetItemData(Combo5, Combo5.Items.Count - 1, 1)

3720:   Combo5.Items.Add("2.grupas invalīds")
3721:   SetItemData(Combo5, Combo5.Items.Count - 1, 2)

3730:   Combo5.Items.Add("3.grupas invalīds")
3731:   SetItemData(Combo5, Combo5.Items.Count - 1, 3)
		
		' IGrid2
4100:	IGrid2.Cols.Clear()
		
4110:	IGrid2.Rows.Clear()
		
4120:	IGrid2.Cols.Add("0", "ID")
4130:	IGrid2.Cols.Add("1", "No datuma")
4140:	IGrid2.Cols.Add("2", "Līdz datumam")
4150:	IGrid2.Cols.Add("3", "Dokuments")
4160:	IGrid2.Cols.Add("4", "Dok.Nr.")
4170:   IGrid2.Cols.Add("5", "Summa," & BilancesValuta)
4171:   IGrid2.Cols.Add("6", "Piezīmes")
		
4180:	IGrid2.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.MultiExtended
4190:	IGrid2.RowMode = True
4200:	IGrid2.ReadOnly = True
		
4220:	IGrid2.Cols("5").CellStyle.TextAlign = iGContentAlignment.MiddleRight
		
4230:	IGrid2.Cols("0").CellStyle.ValueType = GetType(Integer)
4240:	IGrid2.Cols("1").CellStyle.ValueType = GetType(Date)
4250:	IGrid2.Cols("2").CellStyle.ValueType = GetType(Date)
4260:	IGrid2.Cols("3").CellStyle.ValueType = GetType(String)
4270:   IGrid2.Cols("4").CellStyle.ValueType = GetType(String)
4280:   IGrid2.Cols("5").CellStyle.ValueType = GetType(Decimal)
4281:   IGrid2.Cols("6").CellStyle.ValueType = GetType(String)
		
4290:	IGrid2.Cols("1").CellStyle.FormatString = "{0:dd.MM.yyyy}"
4291:   IGrid2.Cols("1").CellStyle.DropDownControl = New DropDownCalendar
4292:   IGrid2.Cols("1").CellStyle.TypeFlags = CType(12, iGCellTypeFlags)
		
4300:   IGrid2.Cols("2").CellStyle.FormatString = "{0:dd.MM.yyyy}"
4301:   IGrid2.Cols("2").CellStyle.DropDownControl = New DropDownCalendar
4302:   IGrid2.Cols("2").CellStyle.TypeFlags = CType(12, iGCellTypeFlags)
4310:	IGrid2.Cols("5").CellStyle.FormatString = "{0:0.00}"
		
4340:	IGrid2.Cols("0").Visible = False

        ' Algu noGramatinas iesniegsanas periodi
4400:   IGridAlgaNodGramatina.Cols.Clear()
4410:   IGridAlgaNodGramatina.Rows.Clear()

        ' Prasam visas kolonas
4420:   IGridAlgaNodGramatina.Cols.Add("ID", "AlgasGramatinaID")

        ' Lauku ID ir neredzams
        IGridAlgaNodGramatina.Cols("ID").Visible = False

        ' Pievienojam and sakartojam kolonas
4430:   IGridAlgaNodGramatina.Cols.Add("DatumsNo", "Datums no")
4440:   IGridAlgaNodGramatina.Cols.Add("DatumsLidz", "Datums līdz")

4450:   IGridAlgaNodGramatina.Cols("DatumsNo").CellStyle.ValueType = GetType(Date)
4460:   IGridAlgaNodGramatina.Cols("DatumsLidz").CellStyle.ValueType = GetType(Date)

4470:   IGridAlgaNodGramatina.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.MultiExtended
4480:   IGridAlgaNodGramatina.RowMode = True
4490:   IGridAlgaNodGramatina.ReadOnly = True

4491:   IGridAlgaNodGramatina.Header.Visible = True

        ' Pievienojam headerim aptveramas kolonnas
4492:   IGridAlgaNodGramatina.Header.Rows.Add()
        ' Izveidojam divkarsu galveni
        ' Sis ir vecak ta galvene
4493:   IGridAlgaNodGramatina.Header.Cells(1, 1).SpanCols = 2
        ' Mainam noklusejuma virsrakstu
4494:   IGridAlgaNodGramatina.Header.Cells(1, 1).Value = "Algu grāmatiņas iesniegšanas periodi"
4495:   IGridAlgaNodGramatina.Header.SeparatingLine.Width = 3
4496:   IGridAlgaNodGramatina.Header.SeparatingLine.Color = Color.Green

4500:   IGridAlgaNodGramatina.Cols("DatumsNo").CellStyle.FormatString = "{0:dd.MM.yyyy}"

4530:   IGridAlgaNodGramatina.Cols("DatumsLidz").CellStyle.FormatString = "{0:dd.MM.yyyy}"

        ' Pielagojam kolonnu platumu
4560:   IGridAlgaNodGramatina.Cols.AutoWidth()
        ' Pielagojam rindu augstumu
4580:   IGridAlgaNodGramatina.Rows.AutoHeight()

        ' Progn.neapl.min
4600:   IGridPrognNeapliekMinimums.Cols.Clear()
4610:   IGridPrognNeapliekMinimums.Rows.Clear()

        ' Prasam visas kolonas
4620:   IGridPrognNeapliekMinimums.Cols.Add("ID", "AlgaNeapliekMinID")

        ' Lauku ID ir neredzams
        IGridPrognNeapliekMinimums.Cols("ID").Visible = False

        ' Pievienojam and sakartojam kolonas
4630:   IGridPrognNeapliekMinimums.Cols.Add("DatumsNo", "Datums no")
4640:   IGridPrognNeapliekMinimums.Cols.Add("DatumsLidz", "Datums līdz")
4641:   IGridPrognNeapliekMinimums.Cols.Add("AlgaNeapliekMinimums", "Progn.neapliek.minimums mēnesī")

4650:   IGridPrognNeapliekMinimums.Cols("DatumsNo").CellStyle.ValueType = GetType(Date)
4660:   IGridPrognNeapliekMinimums.Cols("DatumsLidz").CellStyle.ValueType = GetType(Date)
4661:   IGridPrognNeapliekMinimums.Cols("AlgaNeapliekMinimums").CellStyle.ValueType = GetType(Decimal)

4670:   IGridPrognNeapliekMinimums.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.MultiExtended
4680:   IGridPrognNeapliekMinimums.RowMode = True
4690:   IGridPrognNeapliekMinimums.ReadOnly = True

4691:   IGridPrognNeapliekMinimums.Header.Visible = True

        ' Pievienojam headerim aptveramas kolonnas
4692:   IGridPrognNeapliekMinimums.Header.Rows.Add()
        ' Izveidojam divkarsu galveni
        ' Sis ir vecak ta galvene
4693:   IGridPrognNeapliekMinimums.Header.Cells(1, 1).SpanCols = 3
        ' Mainam noklusejuma virsrakstu
4694:   IGridPrognNeapliekMinimums.Header.Cells(1, 1).Value = "No 2018.g. prognozētais neapliekamie minimumi"
4700:   IGridPrognNeapliekMinimums.Header.SeparatingLine.Width = 3
4710:   IGridPrognNeapliekMinimums.Header.SeparatingLine.Color = Color.Green

4720:   IGridPrognNeapliekMinimums.Cols("DatumsNo").CellStyle.FormatString = "{0:dd.MM.yyyy}"

4750:   IGridPrognNeapliekMinimums.Cols("DatumsLidz").CellStyle.FormatString = "{0:dd.MM.yyyy}"

        ' Pielagojam kolonnu platumu
4780:   IGridPrognNeapliekMinimums.Cols.AutoWidth()
        ' Pielagojam rindu augstumu
4800:   IGridPrognNeapliekMinimums.Rows.AutoHeight()

        ' Vsaoi statuss 2018.gads
4900:   IGridVSAOIStatuss.Cols.Clear()
4910:   IGridVSAOIStatuss.Rows.Clear()

        ' Prasam visas kolonas
4920:   IGridVSAOIStatuss.Cols.Add("ID", "AlgaVSAOIStatussID")

        ' Lauku ID ir neredzams
        IGridVSAOIStatuss.Cols("ID").Visible = False

        ' Pievienojam and sakartojam kolonas
4930:   IGridVSAOIStatuss.Cols.Add("DatumsNo", "Datums no")
4940:   IGridVSAOIStatuss.Cols.Add("DatumsLidz", "Datums līdz")
4941:   IGridVSAOIStatuss.Cols.Add("StatussID", "VSAOI statuss")

4950:   IGridVSAOIStatuss.Cols("DatumsNo").CellStyle.ValueType = GetType(Date)
4960:   IGridVSAOIStatuss.Cols("DatumsLidz").CellStyle.ValueType = GetType(Date)

4970:   IGridVSAOIStatuss.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.MultiExtended
4980:   IGridVSAOIStatuss.RowMode = True
4990:   IGridVSAOIStatuss.ReadOnly = True

4991:   IGridVSAOIStatuss.Header.Visible = True

        ' Pievienojam headerim aptveramas kolonnas
4992:   IGridVSAOIStatuss.Header.Rows.Add()
        ' Izveidojam divkarsu galveni
        ' Sis ir vecak ta galvene
4993:   IGridVSAOIStatuss.Header.Cells(1, 1).SpanCols = 3
        ' Mainam noklusejuma virsrakstu
4994:   IGridVSAOIStatuss.Header.Cells(1, 1).Value = "No 2018.g. VSAOI statusi"
5000:   IGridVSAOIStatuss.Header.SeparatingLine.Width = 3
5010:   IGridVSAOIStatuss.Header.SeparatingLine.Color = Color.Green

5020:   IGridVSAOIStatuss.Cols("DatumsNo").CellStyle.FormatString = "{0:dd.MM.yyyy}"

5050:   IGridVSAOIStatuss.Cols("DatumsLidz").CellStyle.FormatString = "{0:dd.MM.yyyy}"

        ' Pielagojam kolonnu platumu
5080:   IGridVSAOIStatuss.Cols.AutoWidth()
        ' Pielagojam rindu augstumu
5100:   IGridVSAOIStatuss.Rows.AutoHeight()

        ' Pievienojam informaciju
7000:   CBIesniegumsAtbrNo20.Items.Add("Nav iesniegts!")
7010:   CBIesniegumsAtbrNo20.Items.Add("Ir iesniegts!")

        ' Atjaunojam darbinieku sarakstu
16250:  AtjaunotDarbiniekuSarakstu()

9000:	Exit Sub
		
' Reached only through On Error. The Exit Sub just above stops normal flow from falling into it.
' Erl returns the numeric label of the last labelled statement executed before the failure, so a
' failure in the Combo3 ExecuteReader reports 750. A failure on an unlabelled statement, such as
' hiding an ID column, reports the label of the nearest labelled statement before it. The form
' name, the fixed text "Form_Load", and the error number, source and description are passed to
' Kluda. The Sub then ends, leaving the form with whatever setup finished before the error.
ErrorHandler: 
9030:	Kluda(Me.Name, "Form_Load", Erl, Err.Number, Err.Source, Err.Description)
	End Sub
End Class
