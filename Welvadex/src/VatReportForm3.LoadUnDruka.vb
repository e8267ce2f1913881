Imports TenTec.Windows.iGridLib

Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form up as its twins do (frmpvn08, frmpvn09), as far as its own code reads it: the
    ''' years from 2013 and the 18 periods (months, quarters, half-years), the return rows keyed as
    ''' AprekinatPVN, the export and the print read them (the amount in column 2, 4 or 6 after the
    ''' code in column 1, 3 or 5), the annex grids' columns by the keys and places that their fill,
    ''' edit and export code use, PVN5's four rows, and the account and threshold that FormClosing
    ''' keeps in Atslega.
    ''' </summary>
    Private Sub frmpvn07_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
80:     If WindowState = FormWindowState.Normal Then SetBounds(0, 0, ParentForm.Width - 150, ParentForm.Height - 150)
100:    TabControl1.SelectedIndex = 0
101:    CheckBox2.Checked = True
102:    CheckBox2.Checked = False
110:    For Gads As Integer = 2013 To Now.Year + 1
111:        ComboBox1.Items.Add(CStr(Gads))
112:    Next
113:    ComboBox1.Text = Now.Year
115:    ComboBox2.Items.AddRange({"Janvāris", "Februāris", "Marts", "Aprīlis", "Maijs", "Jūnijs", "Jūlijs", "Augusts", "Septembris", "Oktobris", "Novembris", "Decembris",
                                  "1.ceturksnis", "2.ceturksnis", "3.ceturksnis", "4.ceturksnis", "1.pusgads", "2.pusgads"})
133:    ComboBox2.SelectedIndex = Now.Month - 1
134:    TextBox2.Text = GetAtslega("frmpvn031-konts")
135:    TextBox4.Text = GetAtslega("PVN-prieksn-norma")
136:    If TextBox4.Text = "" Then TextBox4.Text = "150"
137:    Text1.Text = TextBox4.Text

140:    IGridPVN.Header.Visible = False
141:    IGridPVN.RowMode = False
142:    For Each Kolonna As String In {"0", "1", "2", "3", "4", "5", "6"}
143:        IGridPVN.Cols.Add(Kolonna, "")
144:    Next
145:    For Each Kolonna As String In {"2", "4", "6"}
146:        IGridPVN.Cols(Kolonna).CellStyle.TextAlign = iGContentAlignment.MiddleRight
147:        IGridPVN.Cols(Kolonna).CellStyle.FormatString = "{0:0.00}"
148:    Next
        ' A row's code stands in column 1 (transactions), 3 (input tax) or 5 (calculated tax) and its
        ' amount right after it; rows 67-57 and P-S have both 3/4 and 5/6.
200:    For Each Rinda In {("40", "KOPĒJĀ DARĪJUMU VĒRTĪBA (euro), no tās:", 1, "40"), ("41", "Ar PVN standartlikmi apliekamie darījumi", 1, "41"),
                           ("4101", "Iekšzemē veiktie darījumi, par kuriem nodokli maksā preču vai pakalpojumu saņēmējs", 1, "41'"),
                           ("42", "Ar PVN samazināto likmi apliekamie darījumi", 1, "42"), ("43", "Ar PVN 0% likmi apliekamie darījumi, tai skaitā:", 1, "43"),
                           ("44", " - darījumi, kas veikti brīvostās un SEZ", 1, "44"), ("45", " - uz ES dalībvalstīm piegādātās preces", 1, "45"),
                           ("46", " - ārpuskopienas preču piegādes muitas noliktavās un brīvajās zonās", 1, "46"),
                           ("47", " - uz ES dalībvalstīm piegādātie jaunie transportlīdzekļi", 1, "47"), ("48", " - par sniegtajiem pakalpojumiem", 1, "48"),
                           ("4801", " - eksportētās preces", 1, "48'"), ("4802", "Citās valstīs veiktie darījumi", 1, "48²"),
                           ("49", "Ar PVN neapliekamie darījumi", 1, "49"), ("50", "No ES dalībvalstīm saņemtās preces un pakalpojumi (standartlikme)", 1, "50"),
                           ("51", "No ES dalībvalstīm saņemtās preces (samazinātā likme)", 1, "51"),
                           ("52", "Ar PVN standartlikmi apliekamiem darījumiem", 5, "52"), ("53", "Ar PVN samazināto likmi apliekamiem darījumiem", 5, "53"),
                           ("54", "Par saņemtajiem pakalpojumiem", 5, "54"), ("55", "Ar PVN standartlikmi apliekamām precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm", 5, "55"),
                           ("56", "Ar PVN samazināto likmi apliekamām precēm, kas saņemtas no ES dalībvalstīm", 5, "56"),
                           ("60", "PVN SUMMA PAR SAŅEMTAJĀM PRECĒM UN PAKALPOJUMIEM (euro), no tās:", 3, "60"), ("61", "Par importētajām precēm", 3, "61"),
                           ("62", "Par precēm un pakalpojumiem iekšzemē", 3, "62"), ("63", "Aprēķinātā PVN summa saskaņā ar likuma 92.panta 1.daļas 4.punktu", 3, "63"),
                           ("64", "Aprēķinātā PVN summa par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm", 3, "64"),
                           ("65", "Lauksaimniekiem izmaksātā kompensācija", 3, "65"), ("66", "PVN summa, kas nav atskaitāma kā priekšnodoklis", 3, "66"),
                           ("67-57", "Korekcijas (iepriekš aprēķinātā nodokļa un atskaitītā priekšnodokļa samazinājums)", 3, "67"),
                           ("P-S", "KOPSUMMA (atskaitāmais priekšnodoklis un aprēķinātais nodoklis)", 3, "(P)"),
                           ("70", "No budžeta atmaksājamā vai uz nākamo periodu attiecināmā nodokļa summa, ja P>S", 3, "70"),
                           ("80", "Budžetā maksājamā nodokļa summa, ja P<S", 5, "80")}
210:        IGridPVN.Rows.Add().Key = Rinda.Item1
220:        IGridPVN.Cells(Rinda.Item1, 0).Value = Rinda.Item2
230:        IGridPVN.Cells(Rinda.Item1, Rinda.Item3).Value = Rinda.Item4
240:        IGridPVN.Cells(Rinda.Item1, Rinda.Item3 + 1).Value = 0D
250:    Next
260:    IGridPVN.Cells("67-57", 5).Value = "57" : IGridPVN.Cells("67-57", 6).Value = 0D
270:    IGridPVN.Cells("P-S", 5).Value = "(S)" : IGridPVN.Cells("P-S", 6).Value = 0D
280:    IGridPVN.Cols.AutoWidth()

300:    For Each Kolonna In {("1", "Darījuma partneris"), ("2", "PVN numurs"), ("DarVeids", "Darījuma veids"), ("Summa", "Vērtība bez PVN, " & BilancesValuta),
                             ("PVN", "PVN, " & BilancesValuta), ("6", "Dok.veids"), ("7", "Numurs"), ("8", "Datums")}
310:        IGridPVN1I.Cols.Add(Kolonna.Item1, Kolonna.Item2)
320:    Next
400:    For Each Kolonna In {("1", "Darījuma partneris"), ("2", "PVN numurs"), ("3", "K*"), ("4", "Vērtība, " & BilancesValuta), ("5", "PVN, " & BilancesValuta),
                             ("6", "Summa valūtā"), ("7", "Val.kods"), ("8", "Numurs"), ("9", "Datums")}
410:        ServicesGrid.Cols.Add(Kolonna.Item1, Kolonna.Item2)
420:    Next
500:    For Each Kolonna In {("1", "Darījuma partneris"), ("2", "PVN numurs"), ("3", "PVN dekl.r.nr."), ("Summa", "Vērtība bez PVN, " & BilancesValuta),
                             ("PVN", "PVN, " & BilancesValuta), ("6", "Dok.veids"), ("7", "Numurs"), ("8", "Datums"), ("PersonalID", "PersonalID")}
510:        PersonalLinesGrid.Cols.Add(Kolonna.Item1, Kolonna.Item2)
520:    Next
530:    PersonalLinesGrid.Cols("PersonalID").Visible = False
600:    For Each Kolonna In {("Klients", "Klients"), ("ValstsKods", "Valsts kods"), ("PVNNr", "Darījuma p. PVN reģ.numurs"),
                             ("Summa", "Preču piegādes vai pakalpojumu summa, " & BilancesValuta), ("K", "K")}
610:        IGridPVN2.Cols.Add(Kolonna.Item1, Kolonna.Item2)
620:    Next
700:    IGridPVN5.Cols.Add("Rinda", "Rinda")
710:    IGridPVN5.Cols.Add("Summa", "Summa, " & BilancesValuta)
720:    For Rinda As Integer = 1 To 4
730:        IGridPVN5.Rows.Add().Cells("Rinda").Value = "R" & Rinda
740:        IGridPVN5.Cells(Rinda - 1, "Summa").Value = 0D
750:    Next
        ' The sums of the annex grids stand in their footers.
800:    For Each Summas In {(IGridPVN1I, {"Summa", "PVN"}), (ServicesGrid, {"4", "5", "6"}), (PersonalLinesGrid, {"Summa", "PVN"}), (IGridPVN2, {"Summa"}), (IGridPVN5, {"Summa"})}
810:        Summas.Item1.Footer.Visible = True
820:        For Each Kolonna As String In Summas.Item2
830:            Summas.Item1.Cols(Kolonna).CellStyle.FormatString = "{0:0.00}"
840:            Summas.Item1.Footer.Cells(0, Kolonna).AggregateFunction = iGAggregateFunction.Sum
850:        Next
860:    Next
900:    For Each Kolonna In {(IGridPVN1I, "8"), (ServicesGrid, "9"), (PersonalLinesGrid, "8")}
910:        Kolonna.Item1.Cols(Kolonna.Item2).CellStyle.FormatString = "{0:dd.MMM.yyyy}"
920:    Next
9000:   Exit Sub
' Erl gives the last numeric label reached, so an error in the setup is logged with the label of
' the step that failed, for example 840 for a footer sum. The steps after it are skipped and the
' form still opens: a failure before 300 leaves the annex grids without the column keys that their
' add-row and edit handlers address. Err.Clear then ends the handler, and unlike the other
' handlers in these files this one does not reset the cursor.
ErrorHandler:
9030:   Kluda(Me.Name, "frmpvn07_Load", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>Prints the open tab as its twins do: the return, PVN1 parts I to III, PVN2.</summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
10:     On Error GoTo ErrorHandler
100:    Dim Atskaite As GrapeCity.ActiveReports.SectionReport
110:    Select Case TabControl1.SelectedIndex
            ' The report is picked by the tab's index, not its name, so reordering or inserting
            ' tabs changes which report prints. A new tab needs its own Case here.
            Case 0 : Atskaite = New DataSectionReport
            ' Each click builds a new report object, so nothing from a previous print carries over
            ' to the next one.
            Case 1 : Atskaite = New DataSectionReport2
            ' No grid or period is passed to this report or the two beside it. Whatever they print
            ' does not come from this method.
            Case 2 : Atskaite = New ListingReport
            ' This is the last report created without arguments. The index after it is the only
            ' one that hands data to its report.
            Case 3 : Atskaite = New DataListReport
            ' Only this report receives the PVN2 grid and both combo boxes. These are references
            ' to the live controls, so it sees the rows, year text and period index as they stand
            ' when it runs.
            Case 4 : Atskaite = New Pvn2Report(IGridPVN2, ComboBox1, ComboBox2)
            ' Any other index, including -1 or a tab past 4, leaves without printing. Without this
            ' exit, Atskaite would reach Drukat still set to Nothing.
            Case Else : Exit Sub
        End Select
200:    Drukat(Atskaite)
9000:   Exit Sub
' The Case statements carry no labels of their own, so an error while a report is being created is
' logged with Erl 110. An error inside Drukat is logged with 200. The error is then cleared and
' not raised again, so the click ends quietly after Kluda reports it, and the cursor is left as it
' was.
ErrorHandler:
9010:   Kluda(Me.Name, "ToolStripButton2_Click", Erl, Err.Number, Err.Source, Err.Description)
9020:   Err.Clear()
    End Sub
End Class
