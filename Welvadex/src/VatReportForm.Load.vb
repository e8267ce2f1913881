Partial Friend Class VatInputForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole form once on load: the period pickers, the declaration grid IGridPVN and
    ''' three list grids with summed footers and code dropdowns. In IGridPVN most keyed rows carry a
    ''' line code in column 1, 3 or 5 beside a zero amount in the next column, and unused cells are
    ''' shaded. Years run from 2018 to next year. Now.Month - 1 picks the month, so March selects
    ''' index 2, and the quarter and half-year items from index 12 are never preselected.
    ''' Command2_Click, Button4_Click, Button2_Click and Button6_Click are called between the grid
    ''' setups, so each runs with only the grids above its call built.
    ''' </summary>
    Private Sub Frmpvn08_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

10:     On Error GoTo Label1

80:     If Me.WindowState = FormWindowState.Normal Then
            ' Only a window in the Normal state is repositioned, so a form opened maximized or
            ' minimized keeps its state. It is placed at the top left of the parent, 150 pixels
            ' smaller than the parent in each direction; a 1280×800 parent gives a 1130×650 form.
            ' ParentForm is read without a check, so if it is Nothing the error goes straight to
            ' Label1 and none of the later setup runs.
            Call Me.SetBounds(0, 0, Me.ParentForm.Width - 150, Me.ParentForm.Height - 150)
        End If

90:
100:    TabControl1.SelectedIndex = 0

101:    CheckBox2.Checked = True
102:    CheckBox2.Checked = False
103:    Check1.Text = "Grupēt līdz " & BilancesValuta
104:    CheckBox3.Text = "Grupēt līdz " & BilancesValuta

110:    For x As Integer = 2018 To Now.Year + 1
111:        ComboBox1.Items.Add(CStr(x))
112:    Next

113:    ComboBox1.Text = Now.Year

115:    ComboBox2.Items.Add("Janvāris")
116:    ComboBox2.Items.Add("Februāris")
117:    ComboBox2.Items.Add("Marts")
118:    ComboBox2.Items.Add("Aprīlis")
119:    ComboBox2.Items.Add("Maijs")
120:    ComboBox2.Items.Add("Jūnijs")
121:    ComboBox2.Items.Add("Jūlijs")
122:    ComboBox2.Items.Add("Augusts")
123:    ComboBox2.Items.Add("Septembris")
124:    ComboBox2.Items.Add("Oktobris")
125:    ComboBox2.Items.Add("Novembris")
126:    ComboBox2.Items.Add("Decembris")
127:    ComboBox2.Items.Add("1.ceturksnis")
128:    ComboBox2.Items.Add("2.ceturksnis")
129:    ComboBox2.Items.Add("3.ceturksnis")
130:    ComboBox2.Items.Add("4.ceturksnis")
131:    ComboBox2.Items.Add("1.pusgads")
132:    ComboBox2.Items.Add("2.pusgads")

133:    ComboBox2.SelectedIndex = Now.Month - 1
134:    TextBox2.Text = GetAtslega("frmpvn031-konts")

140:    IGridPVN.Rows.Clear()
141:    IGridPVN.Cols.Clear()
142:    IGridPVN.Header.AllowPress = False
143:    IGridPVN.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.One
144:    IGridPVN.RowMode = False
145:    IGridPVN.ReadOnly = False
146:    IGridPVN.Cols.Add("0", "")
147:    IGridPVN.Cols.Add("1", "")
150:    IGridPVN.Cols.Add("2", "")
160:    IGridPVN.Cols.Add("3", "")
170:    IGridPVN.Cols.Add("4", "")
180:    IGridPVN.Cols.Add("5", "")
190:    IGridPVN.Cols.Add("6", "")
200:    IGridPVN.Header.Visible = False
210:    IGridPVN.Cols("2").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
220:    IGridPVN.Cols("4").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
230:    IGridPVN.Cols("6").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
240:    IGridPVN.Cols("1").CellStyle.BackColor = IGridPVN.GridLines.Horizontal.Color
250:    IGridPVN.Cols("3").CellStyle.BackColor = IGridPVN.GridLines.Horizontal.Color
260:    IGridPVN.Cols("5").CellStyle.BackColor = IGridPVN.GridLines.Horizontal.Color
270:    IGridPVN.Cols("2").CellStyle.FormatString = "{0:0.00}"
280:    IGridPVN.Cols("4").CellStyle.FormatString = "{0:0.00}"
290:    IGridPVN.Cols("6").CellStyle.FormatString = "{0:0.00}"
300:    IGridPVN.Cols("0").CellStyle.ReadOnly = TenTec.Windows.iGridLib.iGBool.True
310:    IGridPVN.Cols("1").CellStyle.ReadOnly = TenTec.Windows.iGridLib.iGBool.True
320:    IGridPVN.Cols("3").CellStyle.ReadOnly = TenTec.Windows.iGridLib.iGBool.True
330:    IGridPVN.Cols("5").CellStyle.ReadOnly = TenTec.Windows.iGridLib.iGBool.True

400:

409:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "40"
410:    IGridPVN.Cells("40", 0).Value = "KOPĒJĀ DARĪJUMU VĒRTĪBA (euro), no tās:"
420:    IGridPVN.Cells("40", 0).Font = New Font(IGridPVN.Font, FontStyle.Bold)
430:    IGridPVN.Cells("40", 2).Font = New Font(IGridPVN.Font, FontStyle.Bold)
440:    IGridPVN.Cells("40", 1).Value = "40"
450:    IGridPVN.Cells("40", 2).Value = 0D
460:    IGridPVN.Cells("40", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
470:    IGridPVN.Cells("40", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

499:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "41"
500:    IGridPVN.Cells("41", 0).Value = "Ar PVN standartlikmi apliekamie darījumi"
510:    IGridPVN.Cells("41", 1).Value = "41"
520:    IGridPVN.Cells("41", 2).Value = 0D
530:    IGridPVN.Cells("41", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
540:    IGridPVN.Cells("41", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

541:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4101"
542:    IGridPVN.Cells("4101", 0).Value = "Iekšzemē veiktie darījumi, par kuriem nodokli maksā preču vai pakalpojumu saņēmējs"
543:    IGridPVN.Cells("4101", 1).Value = "41'"
544:    IGridPVN.Cells("4101", 2).Value = 0D
545:    IGridPVN.Cells("4101", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
546:    IGridPVN.Cells("4101", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

549:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "42"
550:    IGridPVN.Cells("42", 0).Value = "Ar PVN samazināto likmi 12% apliekamie darījumi"
560:    IGridPVN.Cells("42", 1).Value = "42"
570:    IGridPVN.Cells("42", 2).Value = 0D
580:    IGridPVN.Cells("42", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
581:    IGridPVN.Cells("42", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

590:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4201"
591:    IGridPVN.Cells("4201", 0).Value = "Ar PVN samazināto likmi 5% apliekamie darījumi"
592:    IGridPVN.Cells("4201", 1).Value = "42'"
593:    IGridPVN.Cells("4201", 2).Value = 0D
594:    IGridPVN.Cells("4201", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
595:    IGridPVN.Cells("4201", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

599:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "43"
600:    IGridPVN.Cells("43", 0).Value = "Ar PVN 0% likmi apliekamie darījumi, tai skaitā:"
610:    IGridPVN.Cells("43", 1).Value = "43"
620:    IGridPVN.Cells("43", 2).Value = 0D
630:    IGridPVN.Cells("43", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
640:    IGridPVN.Cells("43", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

649:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "44"
650:    IGridPVN.Cells("44", 0).Value = " - darījumi, kas veikti brīvostās un SEZ"
660:    IGridPVN.Cells("44", 1).Value = "44"
670:    IGridPVN.Cells("44", 2).Value = 0D
680:    IGridPVN.Cells("44", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
690:    IGridPVN.Cells("44", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

699:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "45"
700:    IGridPVN.Cells("45", 0).Value = " - uz ES dalībvalstīm piegādātās preces, izņemot 42.p. 16.d.minētas preces"
710:    IGridPVN.Cells("45", 1).Value = "45"
720:    IGridPVN.Cells("45", 2).Value = 0D
730:    IGridPVN.Cells("45", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
740:    IGridPVN.Cells("45", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

741:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4501"
742:    IGridPVN.Cells("4501", 0).Value = " - uz ES dalībvalstīm piegādātās preces, minētas 42.p. 16.daļā"
743:    IGridPVN.Cells("4501", 1).Value = "45'"
744:    IGridPVN.Cells("4501", 2).Value = 0D
745:    IGridPVN.Cells("4501", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
746:    IGridPVN.Cells("4501", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

749:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "46"
750:    IGridPVN.Cells("46", 0).Value = " - ārpuskopienas preču piegādes muitas noliktavās un brīvajās zonās"
760:    IGridPVN.Cells("46", 1).Value = "46"
770:    IGridPVN.Cells("46", 2).Value = 0D
780:    IGridPVN.Cells("46", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
790:    IGridPVN.Cells("46", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

799:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "47"
800:    IGridPVN.Cells("47", 0).Value = " - uz ES dalībvalstīm piegādātie jaunie transportlīdzekļi"
810:    IGridPVN.Cells("47", 1).Value = "47"
820:    IGridPVN.Cells("47", 2).Value = 0D
830:    IGridPVN.Cells("47", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
840:    IGridPVN.Cells("47", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

849:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "48"
850:    IGridPVN.Cells("48", 0).Value = " - par sniegtajiem pakalpojumiem"
860:    IGridPVN.Cells("48", 1).Value = "48"
870:    IGridPVN.Cells("48", 2).Value = 0D
880:    IGridPVN.Cells("48", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
881:    IGridPVN.Cells("48", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

890:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4801"
891:    IGridPVN.Cells("4801", 0).Value = " - eksportētās preces"
892:    IGridPVN.Cells("4801", 1).Value = "48'"
893:    IGridPVN.Cells("4801", 2).Value = 0D
894:    IGridPVN.Cells("4801", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
895:    IGridPVN.Cells("4801", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

896:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4802"
897:    IGridPVN.Cells("4802", 0).Value = "Citās valstīs veiktie darījumi"
898:    IGridPVN.Cells("4802", 1).Value = "48²"
899:    IGridPVN.Cells("4802", 2).Value = 0D
900:    IGridPVN.Cells("4802", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
901:    IGridPVN.Cells("4802", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

908:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "49"
909:    IGridPVN.Cells("49", 0).Value = "Ar PVN neapliekamie darījumi"
910:    IGridPVN.Cells("49", 1).Value = "49"
920:    IGridPVN.Cells("49", 2).Value = 0D
930:    IGridPVN.Cells("49", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
940:    IGridPVN.Cells("49", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

949:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "50"
950:    IGridPVN.Cells("50", 0).Value = "No ES dalībvalstīm saņemtās preces un pakalpojumi (standartlikme)"
960:    IGridPVN.Cells("50", 1).Value = "50"
970:    IGridPVN.Cells("50", 2).Value = 0D
980:    IGridPVN.Cells("50", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
990:    IGridPVN.Cells("50", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

999:    IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "51"
1000:   IGridPVN.Cells("51", 0).Value = "No ES dalībvalstīm saņemtās preces (samazināta likme 12 %)"
1010:   IGridPVN.Cells("51", 1).Value = "51"
1020:   IGridPVN.Cells("51", 2).Value = 0D
1030:   IGridPVN.Cells("51", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
1031:   IGridPVN.Cells("51", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1040:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "5101"
1041:   IGridPVN.Cells("5101", 0).Value = "No ES dalībvalstīm saņemtās preces (samazināta likme 5 %)"
1042:   IGridPVN.Cells("5101", 1).Value = "51'"
1043:   IGridPVN.Cells("5101", 2).Value = 0D
1044:   IGridPVN.Cells("5101", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
1045:   IGridPVN.Cells("5101", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1050:

1059:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "AprPVN"
1060:   IGridPVN.Cells("AprPVN", 0).Value = "APRĒĶINĀTAIS PVN (euro):"
1070:   IGridPVN.Cells("AprPVN", 0).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1080:   IGridPVN.Cells("AprPVN", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1090:   IGridPVN.Cells("AprPVN", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
1100:   IGridPVN.Cells("AprPVN", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1109:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "52"
1110:   IGridPVN.Cells("52", 0).Value = "Ar PVN standartlikmi apliekamiem darījumiem"
1120:   IGridPVN.Cells("52", 5).Value = "52"
1130:   IGridPVN.Cells("52", 6).Value = 0D
1140:   IGridPVN.Cells("52", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1150:   IGridPVN.Cells("52", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1159:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "53"
1160:   IGridPVN.Cells("53", 0).Value = "Ar PVN samazināto likmi 12 % apliekamiem darījumiem"
1170:   IGridPVN.Cells("53", 5).Value = "53"
1180:   IGridPVN.Cells("53", 6).Value = 0D
1190:   IGridPVN.Cells("53", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1200:   IGridPVN.Cells("53", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1201:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "5301"
1202:   IGridPVN.Cells("5301", 0).Value = "Ar PVN samazināto likmi 5 % apliekamiem darījumiem"
1203:   IGridPVN.Cells("5301", 5).Value = "53'"
1204:   IGridPVN.Cells("5301", 6).Value = 0D
1205:   IGridPVN.Cells("5301", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1206:   IGridPVN.Cells("5301", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1209:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "54"
1210:   IGridPVN.Cells("54", 0).Value = "Par saņemtajiem pakalpojumiem"
1220:   IGridPVN.Cells("54", 5).Value = "54"
1230:   IGridPVN.Cells("54", 6).Value = 0D
1240:   IGridPVN.Cells("54", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1250:   IGridPVN.Cells("54", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1259:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "55"
1260:   IGridPVN.Cells("55", 0).Value = "Ar PVN standartlikmi apliekamām precēm un pakalp., kas saņemti no ES dalībvalstīm"
1270:   IGridPVN.Cells("55", 5).Value = "55"
1280:   IGridPVN.Cells("55", 6).Value = 0D
1290:   IGridPVN.Cells("55", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1300:   IGridPVN.Cells("55", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1309:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "56"
1310:   IGridPVN.Cells("56", 0).Value = "Ar PVN samazināto likmi 12 % apliekamām precēm, kas saņemtas no ES dalībvalstīm"
1320:   IGridPVN.Cells("56", 5).Value = "56"
1330:   IGridPVN.Cells("56", 6).Value = 0D
1340:   IGridPVN.Cells("56", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1350:   IGridPVN.Cells("56", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1352:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "5601"
1353:   IGridPVN.Cells("5601", 0).Value = "Ar PVN samazināto likmi 5 % apliekamām precēm, kas saņemtas no ES dalībvalstīm"
1354:   IGridPVN.Cells("5601", 5).Value = "56'"
1355:   IGridPVN.Cells("5601", 6).Value = 0D
1356:   IGridPVN.Cells("5601", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1357:   IGridPVN.Cells("5601", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1360:

1369:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "60"
1370:   IGridPVN.Cells("60", 0).Value = "PVN SUMMA PAR SAŅEMTAJĀM PRECĒM UN PAKALPOJUMIEM (euro), no tās:"
1380:   IGridPVN.Cells("60", 0).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1390:   IGridPVN.Cells("60", 4).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1400:   IGridPVN.Cells("60", 3).Value = "60"
1410:   IGridPVN.Cells("60", 4).Value = 0D
1420:   IGridPVN.Cells("60", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1430:   IGridPVN.Cells("60", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1439:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "61"
1440:   IGridPVN.Cells("61", 0).Value = "Par importētajām precēm"
1450:   IGridPVN.Cells("61", 3).Value = "61"
1460:   IGridPVN.Cells("61", 4).Value = 0D
1470:   IGridPVN.Cells("61", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1480:   IGridPVN.Cells("61", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1489:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "62"
1490:   IGridPVN.Cells("62", 0).Value = "Par precēm un pakalpojumiem iekšzemē"
1500:   IGridPVN.Cells("62", 3).Value = "62"
1510:   IGridPVN.Cells("62", 4).Value = 0D
1520:   IGridPVN.Cells("62", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1530:   IGridPVN.Cells("62", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1539:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "63"
1540:   IGridPVN.Cells("63", 0).Value = "Aprēķinātā PVN summa saskaņā ar lik.92.panta 1.daļas 4.punktu(izņemot 64.r.)"
1550:   IGridPVN.Cells("63", 3).Value = "63"
1560:   IGridPVN.Cells("63", 4).Value = 0D
1570:   IGridPVN.Cells("63", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1580:   IGridPVN.Cells("63", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1589:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "64"
1590:   IGridPVN.Cells("64", 0).Value = "Aprēķinātā PVN summa par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm"
1600:   IGridPVN.Cells("64", 3).Value = "64"
1610:   IGridPVN.Cells("64", 4).Value = 0D
1620:   IGridPVN.Cells("64", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1630:   IGridPVN.Cells("64", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1639:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "65"
1640:   IGridPVN.Cells("65", 0).Value = "Lauksaimniekiem izmaksātā kompensācija"
1650:   IGridPVN.Cells("65", 3).Value = "65"
1660:   IGridPVN.Cells("65", 4).Value = 0D
1670:   IGridPVN.Cells("65", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1680:   IGridPVN.Cells("65", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1689:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "66"
1690:   IGridPVN.Cells("66", 0).Value = "PVN summa, kas nav atskaitāma kā priekšnodoklis"
1700:   IGridPVN.Cells("66", 3).Value = "66"
1710:   IGridPVN.Cells("66", 4).Value = 0D
1720:   IGridPVN.Cells("66", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1730:   IGridPVN.Cells("66", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1739:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "67-57"
1740:   IGridPVN.Cells("67-57", 0).Value = "Korekcijas(iepr.aprēķ.nod.samazinājums un atskait.priekšn.samazinājums)"
1750:   IGridPVN.Cells("67-57", 3).Value = "67"
1760:   IGridPVN.Cells("67-57", 4).Value = 0D
1770:   IGridPVN.Cells("67-57", 5).Value = "57"
1780:   IGridPVN.Cells("67-57", 6).Value = 0D
1790:   IGridPVN.Cells("67-57", 2).BackColor = IGridPVN.GridLines.Horizontal.Color

1859:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "P-S"
1860:   IGridPVN.Cells("P-S", 0).Value = "KOPSUMMA(atskaitāmais priekšnodoklis un aprēķinātais nodoklis)"
1870:   IGridPVN.Cells("P-S", 0).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1880:   IGridPVN.Cells("P-S", 3).Value = "(P)"
1890:   IGridPVN.Cells("P-S", 5).Value = "(S)"
1900:   IGridPVN.Cells("P-S", 4).Value = 0D
1910:   IGridPVN.Cells("P-S", 4).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1920:   IGridPVN.Cells("P-S", 6).Value = 0D
1930:   IGridPVN.Cells("P-S", 6).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1940:   IGridPVN.Cells("P-S", 2).BackColor = IGridPVN.GridLines.Horizontal.Color

1949:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "70"
1950:   IGridPVN.Cells("70", 0).Value = "No budžeta atm.nod.summa vai uz nāk.taks.periodu att.nod.summa, ja P>S"
1960:   IGridPVN.Cells("70", 3).Value = "70"
1970:   IGridPVN.Cells("70", 4).Value = 0D
1980:   IGridPVN.Cells("70", 4).Font = New Font(IGridPVN.Font, FontStyle.Bold)
1990:   IGridPVN.Cells("70", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
2000:   IGridPVN.Cells("70", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

2009:   IGridPVN.Rows.Add() : IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "80"
2010:   IGridPVN.Cells("80", 0).Value = "Budžetā maksājamā nodokļa summa, ja P<S"
2020:   IGridPVN.Cells("80", 5).Value = "80"
2030:   IGridPVN.Cells("80", 6).Value = 0D
2040:   IGridPVN.Cells("80", 6).Font = New Font(IGridPVN.Font, FontStyle.Bold)
2050:   IGridPVN.Cells("80", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
2060:   IGridPVN.Cells("80", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

2070:   IGridPVN.Cols.AutoWidth()
2080:   IGridPVN.Rows.AutoHeight()

3000:   Text1.Text = "150"


3100:   IGridPVN1I.Rows.Clear()
3101:   IGridPVN1I.Cols.Clear()
3110:   IGridPVN1I.ReadOnly = False
3120:   IGridPVN1I.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.One
3130:   IGridPVN1I.Cols.Add("1", "Darījuma partneris")
3140:   IGridPVN1I.Cols.Add("2", "PVN numurs")
3150:   IGridPVN1I.Cols.Add("DarVeids", "Darījuma veids")
3160:   IGridPVN1I.Cols.Add("Summa", "Vērtība bez PVN, " & BilancesValuta)
3165:   IGridPVN1I.Cols.Add("PVN", "PVN, " & BilancesValuta)
3170:   IGridPVN1I.Cols.Add("6", "Dok.veids")
3190:   IGridPVN1I.Cols.Add("7", "Numurs")
3200:   IGridPVN1I.Cols.Add("8", "Datums")
3201:   IGridPVN1I.Cols.Add("PersonalID", "PersonalID")
3202:   IGridPVN1I.Cols("PersonalID").Visible = False
3210:   IGridPVN1I.Cols("Summa").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
3220:   IGridPVN1I.Cols("Summa").CellStyle.FormatString = "{0:0.00}"
3230:   IGridPVN1I.Cols("PVN").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
3240:   IGridPVN1I.Cols("PVN").CellStyle.FormatString = "{0:0.00}"
3250:   IGridPVN1I.Cols("8").CellStyle.FormatString = "{0:dd.MMM.yyyy}"


3260:   IGridPVN1I.Footer.Visible = True
3261:   IGridPVN1I.Footer.Cells(0, "2").Value = "Kopā:"
3262:   IGridPVN1I.Footer.Cells(0, "Summa").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
3263:   IGridPVN1I.Footer.Cells(0, "PVN").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
3264:   IGridPVN1I.MarginAfterLastRow = 20

3300:   Dim PVN1ITips As New TenTec.Windows.iGridLib.iGDropDownList()
3320:   PVN1ITips.Items.Add(1, "1-Nodokļa rēķins")
3330:   PVN1ITips.Items.Add(2, "2-Kases čeks vai kvīts")
3340:   PVN1ITips.Items.Add(3, "3-Bezskaidras naudas maks.dok.")
3350:   PVN1ITips.Items.Add(4, "4-Kredītrēķins")
3360:   PVN1ITips.Items.Add(5, "5-Cits")
3370:   PVN1ITips.Items.Add(6, "6-Muitas deklarācija")
3410:   PVN1ITips.AutoWidth = True
3420:   PVN1ITips.MaxVisibleRowCount = 10
3430:   PVN1ITips.SearchAsType.DropDownMode = TenTec.Windows.iGridLib.iGSearchAsTypeMode.Filter
3440:   PVN1ITips.SearchAsType.MatchRule = TenTec.Windows.iGridLib.iGMatchRule.StartsWith
3450:   IGridPVN1I.Cols("6").CellStyle.DropDownControl = PVN1ITips
3460:   IGridPVN1I.Cols("6").CellStyle.TypeFlags = TenTec.Windows.iGridLib.iGCellTypeFlags.ComboPreferValue
3470:   IGridPVN1I.Cols("6").CellStyle.SingleClickEdit = TenTec.Windows.iGridLib.iGBool.True

3500:   Dim PVN1IITips As New TenTec.Windows.iGridLib.iGDropDownList()
3510:   PVN1IITips.Items.Add("I", "I-Imports")
3520:   PVN1IITips.Items.Add("A", "A-Darījums ar apl.personu(LR vai ES)")
3521:   PVN1IITips.Items.Add("C", "C-darījumi ar vieglo a/m iegādi un importu")
3530:   PVN1IITips.Items.Add("N", "N-darījuma partnerim nav PVn reģ.nr.")
3540:   PVN1IITips.Items.Add("K", "K-lauksaimniekam izmaksātā kompensācija")
3550:   PVN1IITips.Items.Add("T", "T-darījumi zem 1430 €")
3560:   PVN1IITips.Items.Add("Z", "Z-zaudētie parādi")
3561:   PVN1IITips.Items.Add("R1", "R1-darījumi ar kokmateriāliem")
3562:   PVN1IITips.Items.Add("R2", "R2-darījumi ar metāllūžņiem")
3563:   PVN1IITips.Items.Add("R3", "R3-darījumi par būvniecības p.")
3564:   PVN1IITips.Items.Add("R4", "R4-darījumi ar elektr.ierīcēm")
3565:   PVN1IITips.Items.Add("R5", "R5-darījumi ar graudaugiem")
3566:   PVN1IITips.Items.Add("R6", "R6-darījumi ar neapstrād.dārgmetāliem")
3567:   PVN1IITips.Items.Add("R7", "R7-darījumi ar metālizstrādajumiem")
3568:   PVN1IITips.Items.Add("R8", "R8-darījumi ar sadzīves el.iekārtām")
3569:   PVN1IITips.Items.Add("R9", "R9-darījumi ar būvizstrādājumu piegāde")
3570:   PVN1IITips.Items.Add("V", "V-darījumi ar ar partneri dar.zem 150 €, kopējā virs 150 €")
3571:   PVN1IITips.AutoWidth = True
3580:   PVN1IITips.MaxVisibleRowCount = 10
3590:   PVN1IITips.SearchAsType.DropDownMode = TenTec.Windows.iGridLib.iGSearchAsTypeMode.Filter
3600:   PVN1IITips.SearchAsType.MatchRule = TenTec.Windows.iGridLib.iGMatchRule.StartsWith
3610:   IGridPVN1I.Cols("DarVeids").CellStyle.DropDownControl = PVN1IITips
3620:   IGridPVN1I.Cols("DarVeids").CellStyle.TypeFlags = TenTec.Windows.iGridLib.iGCellTypeFlags.ComboPreferValue
3630:   IGridPVN1I.Cols("DarVeids").CellStyle.SingleClickEdit = TenTec.Windows.iGridLib.iGBool.True

4260:   Call Command2_Click(Command2, New System.EventArgs())

5000:   PvnSummaryGrid.Rows.Clear()
5040:   PvnSummaryGrid.ReadOnly = False
5050:   PvnSummaryGrid.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.One
5100:   PvnSummaryGrid.Cols.Add("1", "Darījuma partneris")
5110:   PvnSummaryGrid.Cols.Add("2", "PVN numurs")
5111:   PvnSummaryGrid.Cols.Add("3", "K*")
5120:   PvnSummaryGrid.Cols.Add("4", "Vērtība, " & BilancesValuta)
5130:   PvnSummaryGrid.Cols.Add("5", "PVN, " & BilancesValuta)
5140:   PvnSummaryGrid.Cols.Add("6", "Summa valūtā")
5150:   PvnSummaryGrid.Cols.Add("7", "Val.kods")
5160:   PvnSummaryGrid.Cols.Add("8", "Numurs")
5170:   PvnSummaryGrid.Cols.Add("9", "Datums")
5180:   PvnSummaryGrid.Cols("4").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
5190:   PvnSummaryGrid.Cols("4").CellStyle.FormatString = "{0:0.00}"
5200:   PvnSummaryGrid.Cols("5").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
5210:   PvnSummaryGrid.Cols("5").CellStyle.FormatString = "{0:0.00}"
5220:   PvnSummaryGrid.Cols("6").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
5230:   PvnSummaryGrid.Cols("6").CellStyle.FormatString = "{0:0.00}"
5240:   PvnSummaryGrid.Cols("9").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

5260:   PvnSummaryGrid.Footer.Visible = True
5261:   PvnSummaryGrid.Footer.Cells(0, "2").Value = "Kopā:"
5262:   PvnSummaryGrid.Footer.Cells(0, "4").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
5263:   PvnSummaryGrid.Footer.Cells(0, "5").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
5264:   PvnSummaryGrid.Footer.Cells(0, "6").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
5265:   PvnSummaryGrid.MarginAfterLastRow = 20

5500:   Dim PVN1IITipsK As New TenTec.Windows.iGridLib.iGDropDownList()
5510:   PVN1IITipsK.Items.Add("P", "P-Pakalpojumi")
5520:   PVN1IITipsK.Items.Add("G", "G-Preces")
5530:   PVN1IITipsK.Items.Add("C", "C-preču saņemšana saskaņā ar likuma 9.p.3.daļu")
5570:   PVN1IITipsK.AutoWidth = True
5580:   PVN1IITipsK.MaxVisibleRowCount = 10
5590:   PVN1IITipsK.SearchAsType.DropDownMode = TenTec.Windows.iGridLib.iGSearchAsTypeMode.Filter
5600:   PVN1IITipsK.SearchAsType.MatchRule = TenTec.Windows.iGridLib.iGMatchRule.StartsWith
5610:   PvnSummaryGrid.Cols("3").CellStyle.DropDownControl = PVN1IITipsK
5620:   PvnSummaryGrid.Cols("3").CellStyle.TypeFlags = TenTec.Windows.iGridLib.iGCellTypeFlags.ComboPreferValue
5630:   PvnSummaryGrid.Cols("3").CellStyle.SingleClickEdit = TenTec.Windows.iGridLib.iGBool.True


5950:   Call Button4_Click(Button4, New System.EventArgs())

6000:   TextBox4.Text = "150"

6100:   VatGrid.Rows.Clear()
6101:   VatGrid.Cols.Clear()
6110:   VatGrid.ReadOnly = False
6120:   VatGrid.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.One
6130:   VatGrid.Cols.Add("1", "Darījuma partneris")
6140:   VatGrid.Cols.Add("2", "PVN numurs")
6150:   VatGrid.Cols.Add("3", "PVn dekl.r.nr.")
6160:   VatGrid.Cols.Add("Summa", "Vērtība bez PVN, " & BilancesValuta)
6165:   VatGrid.Cols.Add("PVN", "PVN, " & BilancesValuta)
6170:   VatGrid.Cols.Add("6", "Dok.veids")
6190:   VatGrid.Cols.Add("7", "Numurs")
6200:   VatGrid.Cols.Add("8", "Datums")
6211:   VatGrid.Cols.Add("PersonalID", "PersonalID")
6212:   VatGrid.Cols("PersonalID").Visible = False
6215:   VatGrid.Cols("Summa").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
6220:   VatGrid.Cols("Summa").CellStyle.FormatString = "{0:0.00}"
6230:   VatGrid.Cols("PVN").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
6240:   VatGrid.Cols("PVN").CellStyle.FormatString = "{0:0.00}"
6250:   VatGrid.Cols("8").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

6260:   VatGrid.Footer.Visible = True
6261:   VatGrid.Footer.Cells(0, "2").Value = "Kopā:"
6262:   VatGrid.Footer.Cells(0, "Summa").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
6263:   VatGrid.Footer.Cells(0, "PVN").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
6265:   VatGrid.MarginAfterLastRow = 20

6300:   Dim PVN1IIITips As New TenTec.Windows.iGridLib.iGDropDownList()
6320:   PVN1IIITips.Items.Add("1", "1-Nodokļa rēķins")
6330:   PVN1IIITips.Items.Add("2", "2-Kases čeks vai kvīts")
6340:   PVN1IIITips.Items.Add("3", "3-Bezskaidras naudas maks.dok.")
6350:   PVN1IIITips.Items.Add("4", "4-Kredītrēķins")
6360:   PVN1IIITips.Items.Add("5", "5-Cits")
6370:   PVN1IIITips.Items.Add("T", "T-Darījumi zem 150 €")
6380:   PVN1IIITips.Items.Add("X", "X-Atsevišķi neuzrād.darījumi no 150 €")
6381:   PVN1IIITips.Items.Add("V", "V-darījumi ar 1 partneri zem 150 €, summa virs 150 €")

6410:   PVN1IIITips.AutoWidth = True
6420:   PVN1IIITips.MaxVisibleRowCount = 10
6430:   PVN1IIITips.SearchAsType.DropDownMode = TenTec.Windows.iGridLib.iGSearchAsTypeMode.Filter
6440:   PVN1IIITips.SearchAsType.MatchRule = TenTec.Windows.iGridLib.iGMatchRule.StartsWith
6450:   VatGrid.Cols("6").CellStyle.DropDownControl = PVN1IIITips
6460:   VatGrid.Cols("6").CellStyle.TypeFlags = TenTec.Windows.iGridLib.iGCellTypeFlags.ComboPreferValue
6470:   VatGrid.Cols("6").CellStyle.SingleClickEdit = TenTec.Windows.iGridLib.iGBool.True


6500:   Dim PVN1IIITipsC As New TenTec.Windows.iGridLib.iGDropDownList()
6520:   PVN1IIITipsC.Items.Add("41", "41")
6521:   PVN1IIITipsC.Items.Add("41.1", "41.1")
6530:   PVN1IIITipsC.Items.Add("42", "42")
6531:   PVN1IIITipsC.Items.Add("42.1", "42.1")
6540:   PVN1IIITipsC.Items.Add("43", "43")
6550:   PVN1IIITipsC.Items.Add("44", "44")
6590:   PVN1IIITipsC.Items.Add("48.2", "48.2")
6610:   PVN1IIITipsC.AutoWidth = True
6620:   PVN1IIITipsC.MaxVisibleRowCount = 10
6630:   PVN1IIITipsC.SearchAsType.DropDownMode = TenTec.Windows.iGridLib.iGSearchAsTypeMode.Filter
6640:   PVN1IIITipsC.SearchAsType.MatchRule = TenTec.Windows.iGridLib.iGMatchRule.StartsWith
6650:   VatGrid.Cols("3").CellStyle.DropDownControl = PVN1IIITipsC
6660:   VatGrid.Cols("3").CellStyle.TypeFlags = TenTec.Windows.iGridLib.iGCellTypeFlags.ComboPreferValue
6670:   VatGrid.Cols("3").CellStyle.SingleClickEdit = TenTec.Windows.iGridLib.iGBool.True


6760:   Call Button2_Click(Button2, New System.EventArgs())


7100:   IGridPVN2.Rows.Clear()
7101:   IGridPVN2.Cols.Clear()
7110:   IGridPVN2.ReadOnly = False
7120:   IGridPVN2.SelectionMode = TenTec.Windows.iGridLib.iGSelectionMode.One
7121:   IGridPVN2.Cols.Add("Klients", "Klients")
7130:   IGridPVN2.Cols.Add("ValstsKods", "Valsts kods")
7140:   IGridPVN2.Cols.Add("PVNNr", "Darījuma p. PVN reģ.numurs")
7160:   IGridPVN2.Cols.Add("Summa", "Preču piegādes vai pakalpojumu summa, " & BilancesValuta)
7170:   IGridPVN2.Cols.Add("K", "K")

7210:   IGridPVN2.Cols("Summa").CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
7220:   IGridPVN2.Cols("Summa").CellStyle.FormatString = "{0:0.00}"

7260:   IGridPVN2.Footer.Visible = True
7261:   IGridPVN2.Footer.Cells(0, "PVNNr").Value = "Kopā:"
7262:   IGridPVN2.Footer.Cells(0, "Summa").AggregateFunction = TenTec.Windows.iGridLib.iGAggregateFunction.Sum
7265:   IGridPVN2.MarginAfterLastRow = 20

7500:   Dim PVNIITips As New TenTec.Windows.iGridLib.iGDropDownList()
7520:   PVNIITips.Items.Add("S", "S - likuma 16.p. 4.daļā minētie darījumi")
7521:   PVNIITips.Items.Add("P", "P - pakalpojumi, kas sniegti citās ES dalībvalstīs reģ. apliek.personām")
7530:   PVNIITips.Items.Add("G", "G - preces, kas piegādātas citās ES dalībvalstīs reģ. apliek. personām")
7531:   PVNIITips.Items.Add("C", "C - preču piegāde saskaņā ar likuma 45.p. 5.daļu")
7610:   PVNIITips.AutoWidth = True
7620:   PVNIITips.MaxVisibleRowCount = 10
7630:   PVNIITips.SearchAsType.DropDownMode = TenTec.Windows.iGridLib.iGSearchAsTypeMode.Filter
7640:   PVNIITips.SearchAsType.MatchRule = TenTec.Windows.iGridLib.iGMatchRule.StartsWith
7650:   IGridPVN2.Cols("K").CellStyle.DropDownControl = PVNIITips
7660:   IGridPVN2.Cols("K").CellStyle.TypeFlags = TenTec.Windows.iGridLib.iGCellTypeFlags.ComboPreferValue
7670:   IGridPVN2.Cols("K").CellStyle.SingleClickEdit = TenTec.Windows.iGridLib.iGBool.True

8270:   Call Button6_Click(Button6, New System.EventArgs())

9000:   Exit Sub

' Error exit for the whole load. Erl reports the last numbered line reached before the failure,
' which is why the steps carry numbers. A statement added without a number is reported under the
' number before it. An error raised inside one of the invoked click handlers that it does not
' handle itself also ends up here, reported under the number of the call line. There is no Resume,
' so after Kluda logs the error and Err.Clear resets it, the sub ends. Every step after the
' failing one is skipped, and the form stays partly built. The names passed to Kluda are fixed
' strings and do not follow the class or method name.
Label1:

9030:   Kluda("frmpvn08", "frmpvn08_Load", Erl, Err.Number, Err.Source, Err.Description)

9040:   Err.Clear()

    End Sub
End Class
