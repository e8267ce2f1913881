Imports TenTec.Windows.iGridLib

Partial Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole form in one pass: period pickers, the IGridPVN declaration summary, then
    ''' the IGridPVN1I, SummaryGrid, PersonalGrid and IGridPVN2 grids, each followed by its load
    ''' call (Command2_Click, Button4_Click, Button2_Click, Button6_Click). Each load call comes
    ''' after its grid's columns and drop-downs are defined, so moving a call earlier would fill a
    ''' grid whose column keys do not exist yet. CheckBox2 ends unchecked; setting True and then
    ''' False makes the last assignment a real change, whatever the box's state was before. The
    ''' document-type drop-down of IGridPVN1I stores Integer values 1 to 6, while PersonalGrid's
    ''' stores the strings "1" to "5", "T", "X" and "V", so code comparing those cell values has to
    ''' use the matching type for each grid.
    ''' </summary>
    Private Sub Frmpvn09_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo Err_
90:
100:    TabControl1.SelectedIndex = 0
101:    CheckBox2.Checked = True
102:    CheckBox2.Checked = False
103:    Check1.Text = "Grupēt līdz " & BilancesValuta
104:    CheckBox3.Text = "Grupēt līdz " & BilancesValuta

        ' Years run from 2018 through next year, so in 2025 the list holds 2018 to 2026, nine
        ' entries, and ComboBox1.Text receives the current year as a string. The period list below
        ' keeps months at indices 0 to 11, quarters at 12 to 15 and half-years at 16 to 17.
        ' SelectedIndex = Month - 1 therefore always starts on the current month, so March gives
        ' index 2, and never on a quarter or half-year. Inserting entries before December would
        ' shift that default.
        Dim X As Integer
110:    For X = 2018 To Date.Now.Year + 1
111:        ComboBox1.Items.Add(CStr(X))
112:    Next X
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
133:    ComboBox2.SelectedIndex = Date.Now.Month - 1
134:    TextBox2.Text = GetAtslega("frmpvn031-konts")
140:    IGridPVN.Rows.Clear()
141:    IGridPVN.Cols.Clear()
142:    IGridPVN.Header.AllowPress = False
143:    IGridPVN.SelectionMode = iGSelectionMode.One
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
210:    IGridPVN.Cols("2").CellStyle.TextAlign = iGContentAlignment.MiddleRight
220:    IGridPVN.Cols("4").CellStyle.TextAlign = iGContentAlignment.MiddleRight
230:    IGridPVN.Cols("6").CellStyle.TextAlign = iGContentAlignment.MiddleRight
240:    IGridPVN.Cols("1").CellStyle.BackColor = IGridPVN.GridLines.Horizontal.Color
250:    IGridPVN.Cols("3").CellStyle.BackColor = IGridPVN.GridLines.Horizontal.Color
260:    IGridPVN.Cols("5").CellStyle.BackColor = IGridPVN.GridLines.Horizontal.Color
270:    IGridPVN.Cols("2").CellStyle.FormatString = "{0:0.00}"
280:    IGridPVN.Cols("4").CellStyle.FormatString = "{0:0.00}"
290:    IGridPVN.Cols("6").CellStyle.FormatString = "{0:0.00}"
300:    IGridPVN.Cols("0").CellStyle.ReadOnly = iGBool.True
310:    IGridPVN.Cols("1").CellStyle.ReadOnly = iGBool.True
320:    IGridPVN.Cols("3").CellStyle.ReadOnly = iGBool.True
330:    IGridPVN.Cols("5").CellStyle.ReadOnly = iGBool.True

400:
409:    IGridPVN.Rows.Add()
        ' The summary grid has seven columns with hidden headers. Column 0 holds the row text, 1,
        ' 3 and 5 hold declaration row codes and are read-only, and 2, 4 and 6 hold amounts with
        ' two decimals, so 1234.5 shows as 1234.50. Column 2 carries transaction values (rows 40
        ' to 5101), column 4 input tax (rows 60 to 67 and P), and column 6 calculated tax (rows 52
        ' to 5601, 57 and S). Each row is appended and then keyed through Rows.Count - 1, so every
        ' Key assignment must follow its own Rows.Add directly. Amount cells start at 0D, a
        ' Decimal, rather than empty. Amount columns a row does not use are marked only with the
        ' grid-line colour.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "40"
410:    IGridPVN.Cells("40", 0).Value = "KOPĒJĀ DARĪJUMU VĒRTĪBA (euro), no tās:"
420:    IGridPVN.Cells("40", 0).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
430:    IGridPVN.Cells("40", 2).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
440:    IGridPVN.Cells("40", 1).Value = "40"
450:    IGridPVN.Cells("40", 2).Value = 0D
460:    IGridPVN.Cells("40", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
470:    IGridPVN.Cells("40", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

499:    IGridPVN.Rows.Add()
        ' Row 41 becomes index 1, directly under 40, and is the first of the breakdown rows that
        ' row 40's label introduces with "no tās". Unlike 40, it keeps the grid's regular font,
        ' because only block headings get a bold Font for their label and amount. Its amount
        ' starts at 0D in column 2, separately from 40's own 0D. This method computes no total
        ' from its parts, so nothing here links 40's cell to the rows below it.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "41"
500:    IGridPVN.Cells("41", 0).Value = "Ar PVN standartlikmi apliekamie darījumi"
510:    IGridPVN.Cells("41", 1).Value = "41"
520:    IGridPVN.Cells("41", 2).Value = 0D
530:    IGridPVN.Cells("41", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
540:    IGridPVN.Cells("41", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

541:    IGridPVN.Rows.Add()
        ' Row keys differ from the printed codes wherever the code has a mark. "4101" shows "41'",
        ' "4201" shows "42'", "4501" shows "45'", "4801" shows "48'", "4802" shows "48²", and
        ' likewise for "5101", "5301" and "5601". Cells are addressed by key, so lookups must use
        ' the four-digit key, not the printed code.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4101"
542:    IGridPVN.Cells("4101", 0).Value = "Iekšzemē veiktie darījumi, par kuriem nodokli maksā preču vai pakalpojumu saņēmējs"
543:    IGridPVN.Cells("4101", 1).Value = "41'"
544:    IGridPVN.Cells("4101", 2).Value = 0D
545:    IGridPVN.Cells("4101", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
546:    IGridPVN.Cells("4101", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

549:    IGridPVN.Rows.Add()
        ' Reduced-rate values are split by rate across two rows: 12% on key "42" and 5% on key
        ' "4201". The same 12%/5% pairing recurs in 51/5101, 53/5301 and 56/5601.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "42"
550:    IGridPVN.Cells("42", 0).Value = "Ar PVN samazināto likmi 12% apliekamie darījumi"
560:    IGridPVN.Cells("42", 1).Value = "42"
570:    IGridPVN.Cells("42", 2).Value = 0D
580:    IGridPVN.Cells("42", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
581:    IGridPVN.Cells("42", 6).BackColor = IGridPVN.GridLines.Horizontal.Color
590:    IGridPVN.Rows.Add()
        ' Key "4201" is index 4, after 40, 41, 4101 and 42. Its printed code "42'" sits in column
        ' 1, like every row in the transaction block. Anything that reads codes from column 1
        ' therefore sees "42'", while cell lookups need "4201". The 0D start makes the 5% row show
        ' 0.00 rather than a blank even when no figure exists for that rate, so a zero and an
        ' absent amount look the same.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4201"
591:    IGridPVN.Cells("4201", 0).Value = "Ar PVN samazināto likmi 5% apliekamie darījumi"
592:    IGridPVN.Cells("4201", 1).Value = "42'"
593:    IGridPVN.Cells("4201", 2).Value = 0D
594:    IGridPVN.Cells("4201", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
595:    IGridPVN.Cells("4201", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

599:    IGridPVN.Rows.Add()
        ' Row 43 is index 5, and its label ends with "tai skaitā:". The rows from 44 down to 4801
        ' carry a leading " - " in their text, which is how the grid shows them as parts of 43.
        ' Row 4802 drops the dash and returns to the outer level. The indentation lives only in
        ' the text, so searching or comparing labels has to include that prefix.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "43"
600:    IGridPVN.Cells("43", 0).Value = "Ar PVN 0% likmi apliekamie darījumi, tai skaitā:"
610:    IGridPVN.Cells("43", 1).Value = "43"
620:    IGridPVN.Cells("43", 2).Value = 0D
630:    IGridPVN.Cells("43", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
640:    IGridPVN.Cells("43", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

649:    IGridPVN.Rows.Add()
        ' Index 6 is the first " - " sub-row under 43. Its shaded columns 4 and 6 stay editable,
        ' because ReadOnly is set only on columns 0, 1, 3 and 5. The grey colour alone does not
        ' stop a value from being typed into them, and the same holds for every shaded amount cell
        ' in this grid.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "44"
650:    IGridPVN.Cells("44", 0).Value = " - darījumi, kas veikti brīvostās un SEZ"
660:    IGridPVN.Cells("44", 1).Value = "44"
670:    IGridPVN.Cells("44", 2).Value = 0D
680:    IGridPVN.Cells("44", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
690:    IGridPVN.Cells("44", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

699:    IGridPVN.Rows.Add()
        ' Index 7. By their texts, rows 45 and 4501 split EU goods deliveries by one condition: 45
        ' takes goods other than those named in 42.p. 16.d., and 4501 takes exactly those. Long
        ' labels like these two are what drive column 0's width when AutoWidth runs once after row
        ' 80.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "45"
700:    IGridPVN.Cells("45", 0).Value = " - uz ES dalībvalstīm piegādātās preces, izņemot 42.p. 16.d.minētas preces"
710:    IGridPVN.Cells("45", 1).Value = "45"
720:    IGridPVN.Cells("45", 2).Value = 0D
730:    IGridPVN.Cells("45", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
740:    IGridPVN.Cells("45", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

741:    IGridPVN.Rows.Add()
        ' Index 8, printed as "45'". In 4201, 5101, 5301 and 5601, the "01" suffix marks the 5%
        ' rate. Here it marks a second row under code 45 that is split by a legal reference, so
        ' the suffix alone does not tell the rate.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4501"
742:    IGridPVN.Cells("4501", 0).Value = " - uz ES dalībvalstīm piegādātās preces, minētas 42.p. 16.daļā"
743:    IGridPVN.Cells("4501", 1).Value = "45'"
744:    IGridPVN.Cells("4501", 2).Value = 0D
745:    IGridPVN.Cells("4501", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
746:    IGridPVN.Cells("4501", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

749:    IGridPVN.Rows.Add()
        ' Index 9 is a plain sub-row under 43 with the same layout as 44: code in column 1,
        ' Decimal zero in column 2, and columns 4 and 6 shaded. The key string is repeated as a
        ' literal in every Cells call of the block. Renaming a row therefore means changing each
        ' of those literals below its Key line as well.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "46"
750:    IGridPVN.Cells("46", 0).Value = " - ārpuskopienas preču piegādes muitas noliktavās un brīvajās zonās"
760:    IGridPVN.Cells("46", 1).Value = "46"
770:    IGridPVN.Cells("46", 2).Value = 0D
780:    IGridPVN.Cells("46", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
790:    IGridPVN.Cells("46", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

799:    IGridPVN.Rows.Add()
        ' Index 10, deliveries of new vehicles to EU member states. Each transaction row is built
        ' from the same run of assignments. When a block is copied to add a row, the copy needs a
        ' new unique key in its Key line and in all its Cells calls. Otherwise the copied Cells
        ' calls write into the row the block was copied from.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "47"
800:    IGridPVN.Cells("47", 0).Value = " - uz ES dalībvalstīm piegādātie jaunie transportlīdzekļi"
810:    IGridPVN.Cells("47", 1).Value = "47"
820:    IGridPVN.Cells("47", 2).Value = 0D
830:    IGridPVN.Cells("47", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
840:    IGridPVN.Cells("47", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

849:    IGridPVN.Rows.Add()
        ' Index 11, services. Its code "48" and the next two rows' codes "48'" and "48²" share the
        ' base number, but they sit at different levels. Row 4801 is indented as a part of 43,
        ' while 4802 is not, so the three 48 rows belong to two different levels of the breakdown.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "48"
850:    IGridPVN.Cells("48", 0).Value = " - par sniegtajiem pakalpojumiem"
860:    IGridPVN.Cells("48", 1).Value = "48"
870:    IGridPVN.Cells("48", 2).Value = 0D
880:    IGridPVN.Cells("48", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
881:    IGridPVN.Cells("48", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

890:    IGridPVN.Rows.Add()
        ' Index 12, exported goods, printed "48'". It is the last row whose text starts with " -
        ' ", so it closes the list of parts under 43.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4801"
891:    IGridPVN.Cells("4801", 0).Value = " - eksportētās preces"
892:    IGridPVN.Cells("4801", 1).Value = "48'"
893:    IGridPVN.Cells("4801", 2).Value = 0D
894:    IGridPVN.Cells("4801", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
895:    IGridPVN.Cells("4801", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

896:    IGridPVN.Rows.Add()
        ' Index 13. The printed code "48²" uses a superscript two, which is not an ASCII
        ' character, while the key stays "4802" with digits only. Text taken from column 1 of this
        ' row carries that character, so comparing it with a plain "482" or "48.2" string will not
        ' match.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "4802"
897:    IGridPVN.Cells("4802", 0).Value = "Citās valstīs veiktie darījumi"
898:    IGridPVN.Cells("4802", 1).Value = "48²"
899:    IGridPVN.Cells("4802", 2).Value = 0D
900:    IGridPVN.Cells("4802", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
901:    IGridPVN.Cells("4802", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

908:    IGridPVN.Rows.Add()
        ' Index 14, non-taxable transactions, back at the top level under 40 with no dash. It ends
        ' the outgoing part of the column-2 block. Rows 50 to 5101 that follow still use column 2,
        ' but their texts describe goods and services received from EU member states.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "49"
909:    IGridPVN.Cells("49", 0).Value = "Ar PVN neapliekamie darījumi"
910:    IGridPVN.Cells("49", 1).Value = "49"
920:    IGridPVN.Cells("49", 2).Value = 0D
930:    IGridPVN.Cells("49", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
940:    IGridPVN.Cells("49", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

949:    IGridPVN.Rows.Add()
        ' Index 15. By their texts, rows 50, 51 and 5101 give the values received from EU member
        ' states at the standard, 12% and 5% rates. The tax on the same receipts appears in column
        ' 6 of rows 55, 56 and 5601, eight rows further down each. This method does not link the
        ' value cells to the tax cells.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "50"
950:    IGridPVN.Cells("50", 0).Value = "No ES dalībvalstīm saņemtās preces un pakalpojumi (standartlikme)"
960:    IGridPVN.Cells("50", 1).Value = "50"
970:    IGridPVN.Cells("50", 2).Value = 0D
980:    IGridPVN.Cells("50", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
990:    IGridPVN.Cells("50", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

999:    IGridPVN.Rows.Add()
        ' Index 16, EU goods at 12%, whose tax counterpart by text is row 56. The value cell holds
        ' 0D, a Decimal. Until something else is written there, reading it with a numeric
        ' conversion yields 0 rather than an empty value.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "51"
1000:   IGridPVN.Cells("51", 0).Value = "No ES dalībvalstīm saņemtās preces (samazināta likme 12 %)"
1010:   IGridPVN.Cells("51", 1).Value = "51"
1020:   IGridPVN.Cells("51", 2).Value = 0D
1030:   IGridPVN.Cells("51", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
1031:   IGridPVN.Cells("51", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1040:   IGridPVN.Rows.Add()
        ' Index 17, printed "51'", the last row with an amount in column 2. The next row, AprPVN,
        ' moves amounts over to column 6, so column 2's values occupy indices 0 through 17 and
        ' nothing below them.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "5101"
1041:   IGridPVN.Cells("5101", 0).Value = "No ES dalībvalstīm saņemtās preces (samazināta likme 5 %)"
1042:   IGridPVN.Cells("5101", 1).Value = "51'"
1043:   IGridPVN.Cells("5101", 2).Value = 0D
1044:   IGridPVN.Cells("5101", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
1045:   IGridPVN.Cells("5101", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1050:
1059:   IGridPVN.Rows.Add()
        ' "AprPVN" is a heading row only, with no code and no amount, so all three amount columns
        ' are shaded. From the next row down to 5601, codes sit in column 5 and amounts in column
        ' 6, with columns 2 and 4 shaded.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "AprPVN"
1060:   IGridPVN.Cells("AprPVN", 0).Value = "APRĒĶINĀTAIS PVN (euro):"
1070:   IGridPVN.Cells("AprPVN", 0).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1080:   IGridPVN.Cells("AprPVN", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1090:   IGridPVN.Cells("AprPVN", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
1100:   IGridPVN.Cells("AprPVN", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1109:   IGridPVN.Rows.Add()
        ' Index 19, since AprPVN is index 18. This row holds calculated tax at the standard rate
        ' and by its text corresponds to the values in row 41. Its code "52" is written into
        ' column 5, not column 1, and column 1 stays empty. Anything that collects codes across
        ' the whole grid therefore has to check columns 1, 3 and 5.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "52"
1110:   IGridPVN.Cells("52", 0).Value = "Ar PVN standartlikmi apliekamiem darījumiem"
1120:   IGridPVN.Cells("52", 5).Value = "52"
1130:   IGridPVN.Cells("52", 6).Value = 0D
1140:   IGridPVN.Cells("52", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1150:   IGridPVN.Cells("52", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1159:   IGridPVN.Rows.Add()
        ' Index 20, tax at 12%, paired by text with value row 42. As in the value block, the 12%
        ' row carries the plain code and key, and the 5% row below it takes the "01" key.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "53"
1160:   IGridPVN.Cells("53", 0).Value = "Ar PVN samazināto likmi 12 % apliekamiem darījumiem"
1170:   IGridPVN.Cells("53", 5).Value = "53"
1180:   IGridPVN.Cells("53", 6).Value = 0D
1190:   IGridPVN.Cells("53", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1200:   IGridPVN.Cells("53", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1201:   IGridPVN.Rows.Add()
        ' Index 21, printed "53'", tax at 5%, matching value row 4201. Its prime mark is an ASCII
        ' apostrophe, the same character used in 41', 42', 45', 48', 51' and 56'. Only 48² uses a
        ' different mark.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "5301"
1202:   IGridPVN.Cells("5301", 0).Value = "Ar PVN samazināto likmi 5 % apliekamiem darījumiem"
1203:   IGridPVN.Cells("5301", 5).Value = "53'"
1204:   IGridPVN.Cells("5301", 6).Value = 0D
1205:   IGridPVN.Cells("5301", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1206:   IGridPVN.Cells("5301", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1209:   IGridPVN.Rows.Add()
        ' Index 22, tax on services received. Unlike the rows around it, it has no rate-split
        ' partner. Column 5, which holds its code, is read-only, while column 6, which holds its
        ' amount, is not, so a user can overwrite this 0.00 directly in the grid.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "54"
1210:   IGridPVN.Cells("54", 0).Value = "Par saņemtajiem pakalpojumiem"
1220:   IGridPVN.Cells("54", 5).Value = "54"
1230:   IGridPVN.Cells("54", 6).Value = 0D
1240:   IGridPVN.Cells("54", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1250:   IGridPVN.Cells("54", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1259:   IGridPVN.Rows.Add()
        ' Index 23. Rows 55, 56 and 5601 hold tax on EU receipts at the standard, 12% and 5%
        ' rates, mirroring the values in rows 50, 51 and 5101 in column 2. By its text, row 64 in
        ' the input-tax block carries tax on EU receipts in column 4. Those purchases therefore
        ' appear on both the calculated and the input side of the summary.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "55"
1260:   IGridPVN.Cells("55", 0).Value = "Ar PVN standartlikmi apliekamām precēm un pakalp., kas saņemti no ES dalībvalstīm"
1270:   IGridPVN.Cells("55", 5).Value = "55"
1280:   IGridPVN.Cells("55", 6).Value = 0D
1290:   IGridPVN.Cells("55", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1300:   IGridPVN.Cells("55", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1309:   IGridPVN.Rows.Add()
        ' Index 24, 12% tax on goods received from EU member states. The texts of 56 and 5601 name
        ' goods only, while 55 names goods and services. This matches the way 51 and 5101 differ
        ' from 50 in the value block.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "56"
1310:   IGridPVN.Cells("56", 0).Value = "Ar PVN samazināto likmi 12 % apliekamām precēm, kas saņemtas no ES dalībvalstīm"
1320:   IGridPVN.Cells("56", 5).Value = "56"
1330:   IGridPVN.Cells("56", 6).Value = 0D
1340:   IGridPVN.Cells("56", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1350:   IGridPVN.Cells("56", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1352:   IGridPVN.Rows.Add()
        ' Index 25, printed "56'", the last row of the calculated-tax block. Code 57 has no row of
        ' its own: it shares the "67-57" row further down. The calculated-tax amounts therefore
        ' sit in column 6 of indices 19 to 25 and of index 33.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "5601"
1353:   IGridPVN.Cells("5601", 0).Value = "Ar PVN samazināto likmi 5 % apliekamām precēm, kas saņemtas no ES dalībvalstīm"
1354:   IGridPVN.Cells("5601", 5).Value = "56'"
1355:   IGridPVN.Cells("5601", 6).Value = 0D
1356:   IGridPVN.Cells("5601", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1357:   IGridPVN.Cells("5601", 4).BackColor = IGridPVN.GridLines.Horizontal.Color

1360:
1369:   IGridPVN.Rows.Add()
        ' Row 60 opens the input-tax block, which runs to 66. Codes sit in column 3 and amounts in
        ' column 4, with columns 2 and 6 shaded. Row 60's text and amount are bold as the block
        ' heading.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "60"
1370:   IGridPVN.Cells("60", 0).Value = "PVN SUMMA PAR SAŅEMTAJĀM PRECĒM UN PAKALPOJUMIEM (euro), no tās:"
1380:   IGridPVN.Cells("60", 0).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1390:   IGridPVN.Cells("60", 4).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1400:   IGridPVN.Cells("60", 3).Value = "60"
1410:   IGridPVN.Cells("60", 4).Value = 0D
1420:   IGridPVN.Cells("60", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1430:   IGridPVN.Cells("60", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1439:   IGridPVN.Rows.Add()
        ' Index 27, tax on imported goods, the first item under heading row 60. Row 60 carries its
        ' own bold 0D amount. As with 40 and 43, that heading amount is not summed here from the
        ' rows beneath it.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "61"
1440:   IGridPVN.Cells("61", 0).Value = "Par importētajām precēm"
1450:   IGridPVN.Cells("61", 3).Value = "61"
1460:   IGridPVN.Cells("61", 4).Value = 0D
1470:   IGridPVN.Cells("61", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1480:   IGridPVN.Cells("61", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1489:   IGridPVN.Rows.Add()
        ' Index 28, tax on goods and services bought domestically. Column 3, which holds the code
        ' "62", is read-only. Column 4, which holds the amount, is editable, and shaded column 2
        ' also still accepts input because it is an editable column.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "62"
1490:   IGridPVN.Cells("62", 0).Value = "Par precēm un pakalpojumiem iekšzemē"
1500:   IGridPVN.Cells("62", 3).Value = "62"
1510:   IGridPVN.Cells("62", 4).Value = 0D
1520:   IGridPVN.Cells("62", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1530:   IGridPVN.Cells("62", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1539:   IGridPVN.Rows.Add()
        ' Index 29. By its text, row 63 excludes the cases that belong to row 64 ("izņemot
        ' 64.r."). No check between the two cells is made here, so keeping them apart depends on
        ' whatever fills them.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "63"
1540:   IGridPVN.Cells("63", 0).Value = "Aprēķinātā PVN summa saskaņā ar lik.92.panta 1.daļas 4.punktu(izņemot 64.r.)"
1550:   IGridPVN.Cells("63", 3).Value = "63"
1560:   IGridPVN.Cells("63", 4).Value = 0D
1570:   IGridPVN.Cells("63", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1580:   IGridPVN.Cells("63", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1589:   IGridPVN.Rows.Add()
        ' Index 30, tax on goods and services received from EU member states. It is the input-side
        ' entry that matches calculated-tax rows 55 to 5601 by text. Its long label is among those
        ' that set column 0's width when AutoWidth runs after row 80.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "64"
1590:   IGridPVN.Cells("64", 0).Value = "Aprēķinātā PVN summa par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm"
1600:   IGridPVN.Cells("64", 3).Value = "64"
1610:   IGridPVN.Cells("64", 4).Value = 0D
1620:   IGridPVN.Cells("64", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1630:   IGridPVN.Cells("64", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1639:   IGridPVN.Rows.Add()
        ' Index 31, compensation paid to farmers. In the IGridPVN1I transaction types set up
        ' later, "K" is labelled with this same compensation. Entries of that type in that grid
        ' therefore relate to this row by text.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "65"
1640:   IGridPVN.Cells("65", 0).Value = "Lauksaimniekiem izmaksātā kompensācija"
1650:   IGridPVN.Cells("65", 3).Value = "65"
1660:   IGridPVN.Cells("65", 4).Value = 0D
1670:   IGridPVN.Cells("65", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1680:   IGridPVN.Cells("65", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1689:   IGridPVN.Rows.Add()
        ' Index 32, VAT that cannot be deducted as input tax, the last item under 60. The shared
        ' "67-57" row follows it. Input-tax amounts thus fill column 4 in indices 26 to 33, with
        ' the (P) total at index 34. The "{0:0.00}" format only affects display: a stored -45.678
        ' shows as -45.68 but keeps its three decimals in the cell.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "66"
1690:   IGridPVN.Cells("66", 0).Value = "PVN summa, kas nav atskaitāma kā priekšnodoklis"
1700:   IGridPVN.Cells("66", 3).Value = "66"
1710:   IGridPVN.Cells("66", 4).Value = 0D
1720:   IGridPVN.Cells("66", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
1730:   IGridPVN.Cells("66", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

1739:   IGridPVN.Rows.Add()
        ' This one row carries two codes: 67 with its amount in column 4, and 57 with its amount
        ' in column 6, so only column 2 is shaded. Reading the adjustments means taking column 4
        ' for 67 and column 6 for 57, both from key "67-57".
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "67-57"
1740:   IGridPVN.Cells("67-57", 0).Value = "Korekcijas(iepr.aprēķ.nod.samazinājums un atskait.priekšn.samazinājums)"
1750:   IGridPVN.Cells("67-57", 3).Value = "67"
1760:   IGridPVN.Cells("67-57", 4).Value = 0D
1770:   IGridPVN.Cells("67-57", 5).Value = "57"
1780:   IGridPVN.Cells("67-57", 6).Value = 0D
1790:   IGridPVN.Cells("67-57", 2).BackColor = IGridPVN.GridLines.Horizontal.Color

1859:   IGridPVN.Rows.Add()
        ' Totals row: (P) input tax in column 4 and (S) calculated tax in column 6, both bold. The
        ' two rows below are labelled for P>S and P<S and put their amount in column 4 and column
        ' 6 respectively.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "P-S"
1860:   IGridPVN.Cells("P-S", 0).Value = "KOPSUMMA(atskaitāmais priekšnodoklis un aprēķinātais nodoklis)"
1870:   IGridPVN.Cells("P-S", 0).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1880:   IGridPVN.Cells("P-S", 3).Value = "(P)"
1890:   IGridPVN.Cells("P-S", 5).Value = "(S)"
1900:   IGridPVN.Cells("P-S", 4).Value = 0D
1910:   IGridPVN.Cells("P-S", 4).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1920:   IGridPVN.Cells("P-S", 6).Value = 0D
1930:   IGridPVN.Cells("P-S", 6).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1940:   IGridPVN.Cells("P-S", 2).BackColor = IGridPVN.GridLines.Horizontal.Color

1949:   IGridPVN.Rows.Add()
        ' Index 35 of the 37 rows; row 80 is index 36. The P>S and P<S outcomes get separate rows
        ' and columns: 70 in column 4 and 80 in column 6, both bold and both starting at 0D. After
        ' this method both show 0.00, because nothing here compares P with S or chooses between
        ' the two rows. Code that walks the grid by index instead of by key sees the rows in
        ' exactly the order they are added above.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "70"
1950:   IGridPVN.Cells("70", 0).Value = "No budžeta atm.nod.summa vai uz nāk.taks.periodu att.nod.summa, ja P>S"
1960:   IGridPVN.Cells("70", 3).Value = "70"
1970:   IGridPVN.Cells("70", 4).Value = 0D
1980:   IGridPVN.Cells("70", 4).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
1990:   IGridPVN.Cells("70", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
2000:   IGridPVN.Cells("70", 6).BackColor = IGridPVN.GridLines.Horizontal.Color

2009:   IGridPVN.Rows.Add()
        ' This is the last summary row. Column widths and row heights are autosized right after
        ' it, once, so rows or longer texts added later are not measured unless autosizing runs
        ' again. In the transaction grids set up next, the footers sum the columns keyed "Summa"
        ' and "PVN" (IGridPVN1I, PersonalGrid), "4", "5" and "6" (SummaryGrid) and "Summa"
        ' (IGridPVN2). Renaming those keys drops the totals.
        IGridPVN.Rows(IGridPVN.Rows.Count - 1).Key = "80"
2010:   IGridPVN.Cells("80", 0).Value = "Budžetā maksājamā nodokļa summa, ja P<S"
2020:   IGridPVN.Cells("80", 5).Value = "80"
2030:   IGridPVN.Cells("80", 6).Value = 0D
2040:   IGridPVN.Cells("80", 6).Font = New System.Drawing.Font(IGridPVN.Font, System.Drawing.FontStyle.Bold)
2050:   IGridPVN.Cells("80", 2).BackColor = IGridPVN.GridLines.Horizontal.Color
2060:   IGridPVN.Cells("80", 4).BackColor = IGridPVN.GridLines.Horizontal.Color
2070:   IGridPVN.Cols.AutoWidth()
2080:   IGridPVN.Rows.AutoHeight()


3000:   Text1.Text = "150"
3100:   IGridPVN1I.Rows.Clear()
3101:   IGridPVN1I.Cols.Clear()
3110:   IGridPVN1I.ReadOnly = False
3120:   IGridPVN1I.SelectionMode = iGSelectionMode.One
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

3210:   IGridPVN1I.Cols("Summa").CellStyle.TextAlign = iGContentAlignment.MiddleRight
3220:   IGridPVN1I.Cols("Summa").CellStyle.FormatString = "{0:0.00}"
3230:   IGridPVN1I.Cols("PVN").CellStyle.TextAlign = iGContentAlignment.MiddleRight
3240:   IGridPVN1I.Cols("PVN").CellStyle.FormatString = "{0:0.00}"
3250:   IGridPVN1I.Cols("8").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

3260:   IGridPVN1I.Footer.Visible = True
3261:   IGridPVN1I.Footer.Cells(0, "2").Value = "Kopā:"
3262:   IGridPVN1I.Footer.Cells(0, "Summa").AggregateFunction = iGAggregateFunction.Sum
3263:   IGridPVN1I.Footer.Cells(0, "PVN").AggregateFunction = iGAggregateFunction.Sum
3264:   IGridPVN1I.MarginAfterLastRow = 20

3300:   Dim ComboBoxKolonna_PVN1I_6 As New iGDropDownList
3320:   ComboBoxKolonna_PVN1I_6.Items.Add(1, "1-Nodokļa rēķins")
3330:   ComboBoxKolonna_PVN1I_6.Items.Add(2, "2-Kases čeks vai kvīts")
3340:   ComboBoxKolonna_PVN1I_6.Items.Add(3, "3-Bezskaidras naudas maks.dok.")
3350:   ComboBoxKolonna_PVN1I_6.Items.Add(4, "4-Kredītrēķins")
3360:   ComboBoxKolonna_PVN1I_6.Items.Add(5, "5-Cits")
3370:   ComboBoxKolonna_PVN1I_6.Items.Add(6, "6-Muitas deklarācija")

3410:   ComboBoxKolonna_PVN1I_6.AutoWidth = True
3420:   ComboBoxKolonna_PVN1I_6.MaxVisibleRowCount = 10
3430:   ComboBoxKolonna_PVN1I_6.SearchAsType.DropDownMode = iGSearchAsTypeMode.WholeColumns
3440:   ComboBoxKolonna_PVN1I_6.SearchAsType.MatchRule = iGMatchRule.Beginning

3450:   IGridPVN1I.Cols("6").CellStyle.DropDownControl = ComboBoxKolonna_PVN1I_6
3460:   IGridPVN1I.Cols("6").CellStyle.TypeFlags = iGCellTypeFlags.DropDown
3470:   IGridPVN1I.Cols("6").CellStyle.SingleClickEdit = iGBool.True

3500:   Dim ComboBoxKolonna_PVN1I_2 As New iGDropDownList
3510:   ComboBoxKolonna_PVN1I_2.Items.Add("I", "I-Imports")
3520:   ComboBoxKolonna_PVN1I_2.Items.Add("A", "A-Darījums ar apl.personu(LR vai ES)")
3521:   ComboBoxKolonna_PVN1I_2.Items.Add("C", "C-darījumi ar vieglo a/m iegādi un importu")
3530:   ComboBoxKolonna_PVN1I_2.Items.Add("N", "N-darījuma partnerim nav PVn reģ.nr.")
3540:   ComboBoxKolonna_PVN1I_2.Items.Add("K", "K-lauksaimniekam izmaksātā kompensācija")
3550:   ComboBoxKolonna_PVN1I_2.Items.Add("T", "T-darījumi zem 1430 €")
3560:   ComboBoxKolonna_PVN1I_2.Items.Add("Z", "Z-zaudētie parādi")
3561:   ComboBoxKolonna_PVN1I_2.Items.Add("R1", "R1-darījumi ar kokmateriāliem")
3562:   ComboBoxKolonna_PVN1I_2.Items.Add("R2", "R2-darījumi ar metāllūžņiem")
3563:   ComboBoxKolonna_PVN1I_2.Items.Add("R3", "R3-darījumi par būvniecības p.")
3564:   ComboBoxKolonna_PVN1I_2.Items.Add("R4", "R4-darījumi ar elektr.ierīcēm")
3565:   ComboBoxKolonna_PVN1I_2.Items.Add("R5", "R5-darījumi ar graudaugiem")
3566:   ComboBoxKolonna_PVN1I_2.Items.Add("R6", "R6-darījumi ar neapstrād.dārgmetāliem")
3567:   ComboBoxKolonna_PVN1I_2.Items.Add("R7", "R7-darījumi ar metālizstrādajumiem")
3568:   ComboBoxKolonna_PVN1I_2.Items.Add("R8", "R8-darījumi ar sadzīves el.iekārtām")
3569:   ComboBoxKolonna_PVN1I_2.Items.Add("R9", "R9-darījumi ar būvizstrādājumu piegāde")
3570:   ComboBoxKolonna_PVN1I_2.Items.Add("V", "V-darījumi ar ar partneri dar.zem 150 €, kopējā virs 150 €")

3571:   ComboBoxKolonna_PVN1I_2.AutoWidth = True
3580:   ComboBoxKolonna_PVN1I_2.MaxVisibleRowCount = 10
3590:   ComboBoxKolonna_PVN1I_2.SearchAsType.DropDownMode = iGSearchAsTypeMode.WholeColumns
3600:   ComboBoxKolonna_PVN1I_2.SearchAsType.MatchRule = iGMatchRule.Beginning

3610:   IGridPVN1I.Cols("DarVeids").CellStyle.DropDownControl = ComboBoxKolonna_PVN1I_2
3620:   IGridPVN1I.Cols("DarVeids").CellStyle.TypeFlags = iGCellTypeFlags.DropDown
3630:   IGridPVN1I.Cols("DarVeids").CellStyle.SingleClickEdit = iGBool.True

4260:   Command2_Click(Command2, New System.EventArgs)

5000:   SummaryGrid.Rows.Clear()

5040:   SummaryGrid.ReadOnly = False
5050:   SummaryGrid.SelectionMode = iGSelectionMode.One
5100:   SummaryGrid.Cols.Add("1", "Darījuma partneris")
5110:   SummaryGrid.Cols.Add("2", "PVN numurs")
5111:   SummaryGrid.Cols.Add("3", "K*")
5120:   SummaryGrid.Cols.Add("4", "Vērtība, " & BilancesValuta)
5130:   SummaryGrid.Cols.Add("5", "PVN, " & BilancesValuta)
5140:   SummaryGrid.Cols.Add("6", "Summa valūtā")
5150:   SummaryGrid.Cols.Add("7", "Val.kods")
5160:   SummaryGrid.Cols.Add("8", "Numurs")
5170:   SummaryGrid.Cols.Add("9", "Datums")

5180:   SummaryGrid.Cols("4").CellStyle.TextAlign = iGContentAlignment.MiddleRight
5190:   SummaryGrid.Cols("4").CellStyle.FormatString = "{0:0.00}"
5200:   SummaryGrid.Cols("5").CellStyle.TextAlign = iGContentAlignment.MiddleRight
5210:   SummaryGrid.Cols("5").CellStyle.FormatString = "{0:0.00}"
5220:   SummaryGrid.Cols("6").CellStyle.TextAlign = iGContentAlignment.MiddleRight
5230:   SummaryGrid.Cols("6").CellStyle.FormatString = "{0:0.00}"
5240:   SummaryGrid.Cols("9").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

5260:   SummaryGrid.Footer.Visible = True
5261:   SummaryGrid.Footer.Cells(0, "2").Value = "Kopā:"
5262:   SummaryGrid.Footer.Cells(0, "4").AggregateFunction = iGAggregateFunction.Sum
5263:   SummaryGrid.Footer.Cells(0, "5").AggregateFunction = iGAggregateFunction.Sum
5264:   SummaryGrid.Footer.Cells(0, "6").AggregateFunction = iGAggregateFunction.Sum
5265:   SummaryGrid.MarginAfterLastRow = 20

5500:   Dim ComboBoxKolonna_PVN1II_3 As New iGDropDownList
5510:   ComboBoxKolonna_PVN1II_3.Items.Add("P", "P-Pakalpojumi")
5520:   ComboBoxKolonna_PVN1II_3.Items.Add("G", "G-Preces")
5530:   ComboBoxKolonna_PVN1II_3.Items.Add("C", "C-preču saņemšana saskaņā ar likuma 9.p.3.daļu")

5570:   ComboBoxKolonna_PVN1II_3.AutoWidth = True
5580:   ComboBoxKolonna_PVN1II_3.MaxVisibleRowCount = 10
5590:   ComboBoxKolonna_PVN1II_3.SearchAsType.DropDownMode = iGSearchAsTypeMode.WholeColumns
5600:   ComboBoxKolonna_PVN1II_3.SearchAsType.MatchRule = iGMatchRule.Beginning

5610:   SummaryGrid.Cols("3").CellStyle.DropDownControl = ComboBoxKolonna_PVN1II_3
5620:   SummaryGrid.Cols("3").CellStyle.TypeFlags = iGCellTypeFlags.DropDown
5630:   SummaryGrid.Cols("3").CellStyle.SingleClickEdit = iGBool.True

5950:   Button4_Click(Button4, New System.EventArgs)


6000:   TextBox4.Text = "150"
6100:   PersonalGrid.Rows.Clear()
6101:   PersonalGrid.Cols.Clear()
6110:   PersonalGrid.ReadOnly = False
6120:   PersonalGrid.SelectionMode = iGSelectionMode.One
6130:   PersonalGrid.Cols.Add("1", "Darījuma partneris")
6140:   PersonalGrid.Cols.Add("2", "PVN numurs")
6150:   PersonalGrid.Cols.Add("3", "PVn dekl.r.nr.")
6160:   PersonalGrid.Cols.Add("Summa", "Vērtība bez PVN, " & BilancesValuta)
6165:   PersonalGrid.Cols.Add("PVN", "PVN, " & BilancesValuta)
6170:   PersonalGrid.Cols.Add("6", "Dok.veids")
6190:   PersonalGrid.Cols.Add("7", "Numurs")
6200:   PersonalGrid.Cols.Add("8", "Datums")
6211:   PersonalGrid.Cols.Add("PersonalID", "PersonalID")
6212:   PersonalGrid.Cols("PersonalID").Visible = False

6215:   PersonalGrid.Cols("Summa").CellStyle.TextAlign = iGContentAlignment.MiddleRight
6220:   PersonalGrid.Cols("Summa").CellStyle.FormatString = "{0:0.00}"
6230:   PersonalGrid.Cols("PVN").CellStyle.TextAlign = iGContentAlignment.MiddleRight
6240:   PersonalGrid.Cols("PVN").CellStyle.FormatString = "{0:0.00}"
6250:   PersonalGrid.Cols("8").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

6260:   PersonalGrid.Footer.Visible = True
6261:   PersonalGrid.Footer.Cells(0, "2").Value = "Kopā:"
6262:   PersonalGrid.Footer.Cells(0, "Summa").AggregateFunction = iGAggregateFunction.Sum
6263:   PersonalGrid.Footer.Cells(0, "PVN").AggregateFunction = iGAggregateFunction.Sum
6265:   PersonalGrid.MarginAfterLastRow = 20

6300:   Dim ComboBoxKolonna_PVN1III_6 As New iGDropDownList
6320:   ComboBoxKolonna_PVN1III_6.Items.Add("1", "1-Nodokļa rēķins")
6330:   ComboBoxKolonna_PVN1III_6.Items.Add("2", "2-Kases čeks vai kvīts")
6340:   ComboBoxKolonna_PVN1III_6.Items.Add("3", "3-Bezskaidras naudas maks.dok.")
6350:   ComboBoxKolonna_PVN1III_6.Items.Add("4", "4-Kredītrēķins")
6360:   ComboBoxKolonna_PVN1III_6.Items.Add("5", "5-Cits")
6370:   ComboBoxKolonna_PVN1III_6.Items.Add("T", "T-Darījumi zem 150 €")
6380:   ComboBoxKolonna_PVN1III_6.Items.Add("X", "X-Atsevišķi neuzrād.darījumi no 150 €")
6381:   ComboBoxKolonna_PVN1III_6.Items.Add("V", "V-darījumi ar 1 partneri zem 150 €, summa virs 150 €")

6410:   ComboBoxKolonna_PVN1III_6.AutoWidth = True
6420:   ComboBoxKolonna_PVN1III_6.MaxVisibleRowCount = 10
6430:   ComboBoxKolonna_PVN1III_6.SearchAsType.DropDownMode = iGSearchAsTypeMode.WholeColumns
6440:   ComboBoxKolonna_PVN1III_6.SearchAsType.MatchRule = iGMatchRule.Beginning

6450:   PersonalGrid.Cols("6").CellStyle.DropDownControl = ComboBoxKolonna_PVN1III_6
6460:   PersonalGrid.Cols("6").CellStyle.TypeFlags = iGCellTypeFlags.DropDown
6470:   PersonalGrid.Cols("6").CellStyle.SingleClickEdit = iGBool.True

6500:   Dim ComboBoxKolonna_PVN1III_3 As New iGDropDownList
6520:   ComboBoxKolonna_PVN1III_3.Items.Add("41", "41")
6521:   ComboBoxKolonna_PVN1III_3.Items.Add("41.1", "41.1")
6530:   ComboBoxKolonna_PVN1III_3.Items.Add("42", "42")
6531:   ComboBoxKolonna_PVN1III_3.Items.Add("42.1", "42.1")
6540:   ComboBoxKolonna_PVN1III_3.Items.Add("43", "43")
6550:   ComboBoxKolonna_PVN1III_3.Items.Add("44", "44")
6590:   ComboBoxKolonna_PVN1III_3.Items.Add("48.2", "48.2")

6610:   ComboBoxKolonna_PVN1III_3.AutoWidth = True
6620:   ComboBoxKolonna_PVN1III_3.MaxVisibleRowCount = 10
6630:   ComboBoxKolonna_PVN1III_3.SearchAsType.DropDownMode = iGSearchAsTypeMode.WholeColumns
6640:   ComboBoxKolonna_PVN1III_3.SearchAsType.MatchRule = iGMatchRule.Beginning

6650:   PersonalGrid.Cols("3").CellStyle.DropDownControl = ComboBoxKolonna_PVN1III_3
6660:   PersonalGrid.Cols("3").CellStyle.TypeFlags = iGCellTypeFlags.DropDown
6670:   PersonalGrid.Cols("3").CellStyle.SingleClickEdit = iGBool.True


6760:   Button2_Click(Button2, New System.EventArgs)

7100:   IGridPVN2.Rows.Clear()
7101:   IGridPVN2.Cols.Clear()
7110:   IGridPVN2.ReadOnly = False
7120:   IGridPVN2.SelectionMode = iGSelectionMode.One
7121:   IGridPVN2.Cols.Add("Klients", "Klients")
7130:   IGridPVN2.Cols.Add("ValstsKods", "Valsts kods")
7140:   IGridPVN2.Cols.Add("PVNNr", "Darījuma p. PVN reģ.numurs")
7160:   IGridPVN2.Cols.Add("Summa", "Preču piegādes vai pakalpojumu summa, " & BilancesValuta)
7170:   IGridPVN2.Cols.Add("K", "K")
7171:   IGridPVN2.Cols.Add("PVNRegistracijasNumurs", "PVN reģ.nr.aizv.")

7210:   IGridPVN2.Cols("Summa").CellStyle.TextAlign = iGContentAlignment.MiddleRight
7220:   IGridPVN2.Cols("Summa").CellStyle.FormatString = "{0:0.00}"

7260:   IGridPVN2.Footer.Visible = True
7261:   IGridPVN2.Footer.Cells(0, "PVNNr").Value = "Kopā:"
7262:   IGridPVN2.Footer.Cells(0, "Summa").AggregateFunction = iGAggregateFunction.Sum
7265:   IGridPVN2.MarginAfterLastRow = 20

7500:   Dim ComboBoxKolonna_PVN2_3 As New iGDropDownList
7520:   ComboBoxKolonna_PVN2_3.Items.Add("S", "S - likuma 16.p. 4.daļā minētie darījumi")
7521:   ComboBoxKolonna_PVN2_3.Items.Add("P", "P - pakalpojumi, kas sniegti citās ES dalībvalstīs reģ. apliek.personām")
7530:   ComboBoxKolonna_PVN2_3.Items.Add("G", "G - preces, kas piegādātas citās ES dalībvalstīs reģ. apliek. personām")
7531:   ComboBoxKolonna_PVN2_3.Items.Add("C", "C - preču piegāde saskaņā ar likuma 45.p. 5.daļu")
7532:   ComboBoxKolonna_PVN2_3.Items.Add("N", "N - preču piegāde uz ES noliktavu")
7533:   ComboBoxKolonna_PVN2_3.Items.Add("E1", "E1 - preču nosūtīšana")
7534:   ComboBoxKolonna_PVN2_3.Items.Add("E2", "E2 - preču atpakaļ nosūtīšana")
7535:   ComboBoxKolonna_PVN2_3.Items.Add("E3", "E3 - sākotnējā preču saņ.aizvietošana")
7536:   ComboBoxKolonna_PVN2_3.Items.Add("E4", "E4 - sākotnējā preču saņ.daļēj.aizvietošana")

7610:   ComboBoxKolonna_PVN2_3.AutoWidth = True
7620:   ComboBoxKolonna_PVN2_3.MaxVisibleRowCount = 10
7630:   ComboBoxKolonna_PVN2_3.SearchAsType.DropDownMode = iGSearchAsTypeMode.WholeColumns
7640:   ComboBoxKolonna_PVN2_3.SearchAsType.MatchRule = iGMatchRule.Beginning

7650:   IGridPVN2.Cols("K").CellStyle.DropDownControl = ComboBoxKolonna_PVN2_3
7660:   IGridPVN2.Cols("K").CellStyle.TypeFlags = iGCellTypeFlags.DropDown
7670:   IGridPVN2.Cols("K").CellStyle.SingleClickEdit = iGBool.True

8270:   Button6_Click(Button6, New System.EventArgs)


9000:   Exit Sub
' Erl reports the last numbered line reached, so an error in an unnumbered line, such as a row Key
' assignment, is logged with the number of the line before it. A new line needs its own number to
' be located. The handler logs, clears the error and leaves the Sub without Resume, so all setup
' steps and load calls after the failing one are skipped.
Err_:
9030:   Kluda("frmpvn09", "frmpvn08_Load", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub


End Class
