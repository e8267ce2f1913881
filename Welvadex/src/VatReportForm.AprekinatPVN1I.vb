' Builds two VAT listing grids on VatInputForm from a VistaDB database for a period picked by year
' in ComboBox1 and by ComboBox2's index: 0 to 11 are months, 12 to 15 quarters, and 16 and 17
' halves. AprekinatPVN1I reads per-document sums into IGridPVN1I. Then, depending on CheckBox1 and
' Check1, it folds rows below the Text1 threshold into per-client V rows and one T total row.
' AprekinatPVN1II reads a different set of PVNRezims codes into PvnSummaryGrid without any
' folding. Both build the date filter as an SQL text fragment, show a wait cursor while working,
' and pass any runtime error, with the line number from Erl, to Kluda.
Imports VistaDB.Provider
Partial Class VatInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label3 is cleared by both methods before rows are loaded.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text1 holds the threshold; AprekinatPVN1I rewrites it to its Val result when it is not
    ''' numeric.
    ''' </summary>
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Check1 turns on folding every remaining row below the threshold into one T total row.
    ''' </summary>
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox1 turns on merging a client's rows below the threshold into one V row once their
    ''' total reaches the threshold.
    ''' </summary>
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' IGridPVN1I columns are addressed by key: 1 name, 2 Pvn, Summa, PVN, 7 DokSerija and
    ''' DokNumurs, 8 DokDatums, DarVeids, 6, and PersonalID. PersonalID holds the client ID and is
    ''' later set to -2 to mark rows for removal.
    ''' </summary>
    Friend WithEvents IGridPVN1I As TenTec.Windows.iGridLib.iGrid
    ''' <summary>
    ''' PvnSummaryGrid is filled only by AprekinatPVN1II, in columns 1, 2 and 4 to 9.
    ''' </summary>
    Friend WithEvents PvnSummaryGrid As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' The inner query takes each HronoGram line of a document with Kontets = 1 in the period whose
    ''' PVNRezims is in the listed set. It puts Summa into Summ or PVNSumma by code and keeps the
    ''' code as RPazime only for 350 and 481 to 489. The outer query sums these per HronoID and
    ''' takes the largest RPazime as Pazime. Each result row gets DarVeids "R" &amp; (Pazime - 480)
    ''' when Pazime is above 480, else "A", so 483 gives "R3" while 350 or 0 gives "A".
    ''' </summary>
    Private Sub AprekinatPVN1I()

10:     On Error GoTo ErrorHandler

        ' sqlIzveleNolidz receives the two DokDatums bounds from the Select Case and is spliced
        ' into the WHERE clause; sql is built in two passes, the second wrapping the first as a
        ' subquery.
        Dim sqlIzveleNolidz, sql As String
21:     sqlIzveleNolidz = ""

        ' Vert1 is the threshold read from Text1; Vert2 and PVNSumma accumulate Summa and PVN over
        ' a group of rows and are reset before each group.
        Dim PVNSumma, Vert1, Vert2 As Decimal
        ' i walks the grid rows and j rescans from i onward when merging.
        Dim i, j As Integer

        '-------noteikt kuram dar tipam neaprekinas summās------
55:     Dim DarVeidiKuriemNeapkalkulesummas As New ArrayList()
56:     DarVeidiKuriemNeapkalkulesummas.Add("I")
57:     DarVeidiKuriemNeapkalkulesummas.Add("K")
58:     DarVeidiKuriemNeapkalkulesummas.Add("V")

59:     DarVeidiKuriemNeapkalkulesummas.Add("R1")
60:     DarVeidiKuriemNeapkalkulesummas.Add("R2")
61:     DarVeidiKuriemNeapkalkulesummas.Add("R3")
62:     DarVeidiKuriemNeapkalkulesummas.Add("R4")
63:     DarVeidiKuriemNeapkalkulesummas.Add("R5")
64:     DarVeidiKuriemNeapkalkulesummas.Add("R6")
65:     DarVeidiKuriemNeapkalkulesummas.Add("R7")
66:     DarVeidiKuriemNeapkalkulesummas.Add("R8")
67:     DarVeidiKuriemNeapkalkulesummas.Add("R9")

        '-------noteikt kuram dar tipam mainam taču summas------
68:     Dim DarVeidiKuriemMainaSummasojuties As New ArrayList()
69:     DarVeidiKuriemMainaSummasojuties.Add("I")
70:     DarVeidiKuriemMainaSummasojuties.Add("K")

71:     DarVeidiKuriemMainaSummasojuties.Add("R1")
72:     DarVeidiKuriemMainaSummasojuties.Add("R2")
73:     DarVeidiKuriemMainaSummasojuties.Add("R3")
74:     DarVeidiKuriemMainaSummasojuties.Add("R4")
75:     DarVeidiKuriemMainaSummasojuties.Add("R5")
76:     DarVeidiKuriemMainaSummasojuties.Add("R6")
77:     DarVeidiKuriemMainaSummasojuties.Add("R7")
78:     DarVeidiKuriemMainaSummasojuties.Add("R8")
79:     DarVeidiKuriemMainaSummasojuties.Add("R9")

        ' daziBandazas, daziVeikali and daziPVN keep the client ID, name text and column 2 text of
        ' the row that starts a merge group, so the appended V row can carry them after the source
        ' rows are marked.
        Dim daziBandazas As Integer
        Dim daziVeikali As String
        Dim daziPVN As String

30:     Using cnnVDB As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using cmdManaVDB As New VistaDBCommand("", cnnVDB)

41:             cnnVDB.Open()


50:             Me.Cursor = Cursors.WaitCursor


                ''''''''''''IZRĒĶINĀT SĀKUMIT KOPĒJU PVN SUMMU''''''''''''''''''''''''''
                Dim gads As String = ComboBox1.Text.Replace("'", "''")

53:             Select Case ComboBox2.SelectedIndex
                    ' The month case takes the first day of month SelectedIndex + 1 as the lower
                    ' bound. The upper bound calls DateSerial with month + 2 and day 0, which VB
                    ' rolls back to the last day of the month before; for index 1 this gives day
                    ' 29 in a leap year and 28 otherwise. DateSerial takes the year from Val of
                    ' ComboBox1, while the SQL text uses gads with its quotes doubled.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
100:                    sqlIzveleNolidz = " AND DokDatums > '"
101:                    sqlIzveleNolidz &= gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "


102:                    sqlIzveleNolidz &= " AND DokDatums < '"
103:                    sqlIzveleNolidz &= gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "T23:59:59' "


                    ' Indexes 12 to 15 are the quarters in order and 16 and 17 the two halves,
                    ' each with fixed first and last days, so no DateSerial call is needed.
                    Case 12
105:                    sqlIzveleNolidz = " AND DokDatums > '" & gads & "-01-01T00:00:00' "
106:                    sqlIzveleNolidz &= " AND DokDatums < '" & gads & "-03-31T23:59:59' "

                    Case 13
108:                    sqlIzveleNolidz = " AND DokDatums > '" & gads & "-04-01T00:00:00' "
109:                    sqlIzveleNolidz &= " AND DokDatums < '" & gads & "-06-30T23:59:59' "

                    Case 14
111:                    sqlIzveleNolidz = " AND DokDatums > '" & gads & "-07-01T00:00:00' "
112:                    sqlIzveleNolidz &= " AND DokDatums < '" & gads & "-09-30T23:59:59' "

                    Case 15
114:                    sqlIzveleNolidz = " AND DokDatums > '" & gads & "-10-01T00:00:00' "
115:                    sqlIzveleNolidz &= " AND DokDatums < '" & gads & "-12-31T23:59:59' "

                    Case 16
117:                    sqlIzveleNolidz = " AND DokDatums > '" & gads & "-01-01T00:00:00' "
118:                    sqlIzveleNolidz &= " AND DokDatums < '" & gads & "-06-30T23:59:59' "

                    Case 17
120:                    sqlIzveleNolidz = " AND DokDatums > '" & gads & "-07-01T00:00:00' "
121:                    sqlIzveleNolidz &= " AND DokDatums < '" & gads & "-12-31T23:59:59' "

                    ' Any other index, such as -1 when nothing is selected, stops the method
                    ' before any query runs; the grid keeps its previous rows.
                    Case Else
123:                    MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' Exit Sub skips the cursor reset at the end, so the cursor is restored
                        ' here; leaving through Exit Sub still disposes the command and connection
                        ' of the Using blocks.
                        Me.Cursor = Cursors.Default
                        Exit Sub

                End Select

131:            sql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, " &
                        "IIF(PVNRezims IN (350,481,482,483,484,485,486,487,488,489),PVNRezims,0) AS RPazime, " &
                    "IIF(PVNRezims IN (310,320,330,350),Summa,0) AS Summ, " &
                    "IIF(PVNRezims IN (410,420,430,450,470,481,482,483,484,485,486,487,488,489),Summa,0) AS PVNSumma " &
                    "FROM Hrono, HronoGram, Klients " &
                    "WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & sqlIzveleNolidz & "AND DokKlientsID = KlientsID " &
                    "AND PVNRezims IN (310,320,330,350,410,420,430,450,470,481,482,483,484,485,486,487,488,489)"

140:            sql = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, max(RPazime) AS Pazime FROM (" & sql & ") " &
                    "GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"

150:            cmdManaVDB.CommandText = sql
160:            Dim rdrMana As VistaDBDataReader = cmdManaVDB.ExecuteReader

200:            IGridPVN1I.Rows.Clear()
210:            Label3.Text = ""
220:            While rdrMana.Read
230:                IGridPVN1I.Rows.Add()
240:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "1").Value = CStr(rdrMana("Uzvards")) & " " & CStr(rdrMana("Vards"))
250:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "2").Value = CStr(rdrMana("Pvn"))
260:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = CDec(rdrMana("Suma"))
270:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = CDec(rdrMana("PVNSuma"))

290:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "7").Value = CStr(rdrMana("DokSerija")) & " " & CStr(rdrMana("DokNumurs"))
310:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "8").Value = CDate(rdrMana("DokDatums"))

320:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = CStr(IIf(CInt(rdrMana("Pazime")) > 480, "R" & CInt(rdrMana("Pazime")) - 480, "A"))
321:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "6").Value = 1
322:                IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PersonalID").Value = CInt(rdrMana("DokKlientsID"))


                End While
340:            rdrMana.Close()

            End Using

        End Using

2800:   If IsNumeric(Text1.Text) = True Then
2810:       Vert1 = CDec(Text1.Text)
        Else
2830:       Vert1 = Val(Text1.Text)
2840:       Text1.Text = Val(Text1.Text)
        End If


2860:   If CheckBox1.CheckState = CheckState.Checked Then

2880:       If IGridPVN1I.Rows.Count > 0 Then
2890:           For i = 0 To IGridPVN1I.Rows.Count - 1
2900:               If Not DarVeidiKuriemNeapkalkulesummas.Contains(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)) Then
                        ' Rows already marked -2 by an earlier group fail this test, so a row
                        ' joins at most one V row. The outer For bound is fixed when the loop
                        ' starts, so V rows appended during it are never visited as i. Having "V"
                        ' in DarVeidiKuriemNeapkalkulesummas keeps them out of the inner scans.
                        If CInt(IGridPVN1I.Cells(i, "PersonalID").Value) >= 0 Then
2910:                       Vert2 = 0
                            ' Fresh totals for the group started by row i; without this reset a
                            ' later client's merged row would include earlier sums.
                            PVNSumma = 0
2920:                       daziBandazas = IGridPVN1I.Cells(i, "PersonalID").Value
2940:                       daziVeikali = IGridPVN1I.Cells(i, "1").Value
2950:                       daziPVN = IGridPVN1I.Cells(i, "2").Value

2960:                       For j = i To IGridPVN1I.Rows.Count - 1

2970:                           If Not DarVeidiKuriemNeapkalkulesummas.Contains(CStr(IGridPVN1I.Cells(j, "DarVeids").Value)) Then
                                    ' Only rows below the threshold are gathered, and row i counts
                                    ' only if it too is below it. CDec(Text1.Text) works because a
                                    ' non-numeric Text1 was rewritten above to its Val result, so
                                    ' "100abc" becomes "100".
                                    If CDec(IGridPVN1I.Cells(j, "Summa").Value) < CDec(Text1.Text) Then
                                        ' Rows already taken into an earlier V row carry -2 and
                                        ' are left out of this group.
                                        If CInt(IGridPVN1I.Cells(j, "PersonalID").Value) >= 0 Then
2980:                                       If daziBandazas = CInt(IGridPVN1I.Cells(j, "PersonalID").Value) Then

2990:                                           Vert2 = Vert2 + CDec(IGridPVN1I.Cells(j, "Summa").Value)
                                                ' Example with threshold 100 and one client's rows
                                                ' of 40, 70 and 150: the 150 row fails the test
                                                ' above, so Vert2 becomes 110, which is at least 100
                                                ' and triggers the merge.
                                                PVNSumma = PVNSumma + CDec(IGridPVN1I.Cells(j, "PVN").Value)

                                            End If

                                        End If
                                    End If
                                End If
                            Next

3030:                       If Vert2 >= CDec(Text1.Text) AndAlso Vert2 <> 0 Then
3031:                           For j = i To IGridPVN1I.Rows.Count - 1

3032:                               If Not DarVeidiKuriemNeapkalkulesummas.Contains(CStr(IGridPVN1I.Cells(j, "DarVeids").Value)) Then
                                        ' These filters must stay the same as in the summing pass,
                                        ' so that exactly the rows counted in Vert2 are marked -2.
                                        ' In the example the 40 and 70 rows are marked, a V row of
                                        ' 110 is appended, and the 150 row stays. Marked rows are
                                        ' removed afterwards from the last index down, so each
                                        ' RemoveAt leaves the indexes still to visit unchanged.
                                        If CDec(IGridPVN1I.Cells(j, "Summa").Value) < CDec(Text1.Text) Then
                                            If CInt(IGridPVN1I.Cells(j, "PersonalID").Value) >= 0 Then
3042:                                           If daziBandazas = CInt(IGridPVN1I.Cells(j, "PersonalID").Value) Then
3043:                                               IGridPVN1I.Cells(j, "PersonalID").Value = -2

                                                End If

                                            End If
                                        End If
                                    End If

                                Next

3047:                           IGridPVN1I.Rows.Add()

3048:                           IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PersonalID").Value = daziBandazas
3049:                           IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "1").Value = daziVeikali
3050:                           IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "2").Value = daziPVN

3060:                           IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = Vert2
3070:                           IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = PVNSumma

3081:                           IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = "V"

                            End If

                        End If
                    End If
                Next

                'noņemam visas rindas kurām personalID = -2
3130:           For j = IGridPVN1I.Rows.Count - 1 To 0 Step -1
3140:               If CInt(IGridPVN1I.Cells(j, "PersonalID").Value) = -2 Then
3150:                   IGridPVN1I.Rows.RemoveAt(j)

                    End If
                Next

            End If

        End If

3860:   If Check1.CheckState = CheckState.Checked Then
3870:       Vert2 = 0
            ' With Check1 set, every row below Vert1 whose DarVeids is not in
            ' DarVeidiKuriemMainaSummasojuties is summed and then removed in a backward pass. One
            ' T row with the totals is appended if either total is nonzero. V and A rows qualify,
            ' while I, K and R rows are kept. This runs after the per-client merge, so a client's
            ' small rows whose total reached the threshold are already in their V row and not in
            ' T.
            PVNSumma = 0
3880:       If IGridPVN1I.Rows.Count > 0 Then

3890:           For i = 0 To IGridPVN1I.Rows.Count - 1

3900:               If CDec(IGridPVN1I.Cells(i, "Summa").Value) < Vert1 Then
3901:                   If Not DarVeidiKuriemMainaSummasojuties.Contains(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)) Then

3910:                       Vert2 = Vert2 + CDec(IGridPVN1I.Cells(i, "Summa").Value)

3920:                       PVNSumma = PVNSumma + CDec(IGridPVN1I.Cells(i, "PVN").Value)

                        End If

                    End If

                Next

3950:           For i = IGridPVN1I.Rows.Count - 1 To 0 Step -1

3960:               If CDec(IGridPVN1I.Cells(i, "Summa").Value) < Vert1 Then
3961:                   If Not DarVeidiKuriemMainaSummasojuties.Contains(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)) Then

3970:                       IGridPVN1I.Rows.RemoveAt(i)

                        End If

                    End If

                Next


                'pievieno vienu rindu

4000:           If Vert2 <> 0 Or PVNSumma <> 0 Then
4010:               IGridPVN1I.Rows.Add()

4030:               IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = Vert2
4040:               IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = PVNSumma

4041:               IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = "T"

                End If

            End If

        End If

4080:   IGridPVN1I.Cols("1").AutoWidth()
4090:   IGridPVN1I.Cols("2").AutoWidth()

4110:   IGridPVN1I.Cols("Summa").AutoWidth()
4120:   IGridPVN1I.Cols("PVN").AutoWidth()

4130:   IGridPVN1I.Cols("7").AutoWidth()
4140:   IGridPVN1I.Cols("8").AutoWidth()

4150:   IGridPVN1I.Rows.AutoHeight()

4170:   Me.Cursor = Cursors.Default
9560:   Exit Sub
' Any runtime error in the method lands here; the grid keeps whatever rows were added before the
' failure.
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Dim pr_Name As String = "frmpvn08"
        ' pr_Name and fu_Name identify the form and method in the report passed to Kluda.
        Dim fu_Name As String = "AprekinatPVN1I"
        Dim Line_No, Err_No As String

        ' Erl returns the numeric label of the last labelled line reached, which is why the body
        ' lines carry labels such as 240 or 3900.
        Line_No = Erl()
        Err_No = Err.Number

        ' After reporting, the sub ends without rethrowing.
        Kluda(pr_Name, fu_Name, Line_No, Err_No, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Uses the same period selection as AprekinatPVN1I but with inclusive &gt;= and &lt;= bounds.
    ''' The inner query reads every line of each document with Kontets = 1, with no PVNRezims
    ''' filter. It puts Summa into Summ for codes 150, 160 and 161, into PVNSumma for 240, 250 and
    ''' 251, and zero otherwise. The outer query sums per HronoID, and HAVING keeps only documents
    ''' where both sums are nonzero. Rows go straight into PvnSummaryGrid with column 6 set to 0 and
    ''' no threshold folding.
    ''' </summary>
    Private Sub AprekinatPVN1II()
10:     On Error GoTo ErrorHandler

        Dim sqlIzveleNolidz, sql As String
22:     sqlIzveleNolidz = ""

30:     Using cnnVDB As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using cmdManaVDB As New VistaDBCommand("", cnnVDB)

33:             cnnVDB.Open()

40:             Me.Cursor = Cursors.WaitCursor

                ' Doubling single quotes keeps a typed year from ending the SQL string literal;
                ' DateSerial below uses Val of the raw text instead.
                Dim gads As String = ComboBox1.Text.Replace("'", "''")

70:             Select Case ComboBox2.SelectedIndex
                    ' The bounds are inclusive, so a document at exactly midnight on the first day
                    ' or at 23:59:59 on the last day is included.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
80:                     sqlIzveleNolidz = " AND DokDatums >= '"
81:                     sqlIzveleNolidz &= gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "

82:                     sqlIzveleNolidz &= " AND DokDatums <= '"
83:                     sqlIzveleNolidz = sqlIzveleNolidz & gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "T23:59:59' "

                    Case 12
85:                     sqlIzveleNolidz = " AND DokDatums >= '" & gads & "-01-01T00:00:00' "
86:                     sqlIzveleNolidz &= " AND DokDatums <= '" & gads & "-03-31T23:59:59' "

                    Case 13
88:                     sqlIzveleNolidz = " AND DokDatums >= '" & gads & "-04-01T00:00:00' "
89:                     sqlIzveleNolidz &= " AND DokDatums <= '" & gads & "-06-30T23:59:59' "

                    Case 14
91:                     sqlIzveleNolidz = " AND DokDatums >= '" & gads & "-07-01T00:00:00' "
92:                     sqlIzveleNolidz &= " AND DokDatums <= '" & gads & "-09-30T23:59:59' "

                    Case 15
94:                     sqlIzveleNolidz = " AND DokDatums >= '" & gads & "-10-01T00:00:00' "
95:                     sqlIzveleNolidz &= " AND DokDatums <= '" & gads & "-12-31T23:59:59' "

                    Case 16
97:                     sqlIzveleNolidz = " AND DokDatums >= '" & gads & "-01-01T00:00:00' "
98:                     sqlIzveleNolidz &= " AND DokDatums <= '" & gads & "-06-30T23:59:59' "

                    Case 17
100:                    sqlIzveleNolidz = " AND DokDatums >= '" & gads & "-07-01T00:00:00' "
110:                    sqlIzveleNolidz &= " AND DokDatums <= '" & gads & "-12-31T23:59:59' "

                    ' Unknown indexes stop the method before any query runs, and the grid keeps
                    ' its earlier rows.
                    Case Else
112:                    MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' Exit Sub bypasses the normal cursor reset, so it is done here.
                        Me.Cursor = Cursors.Default
                        Exit Sub

                End Select

131:            sql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, " &
                    "IIF(PVNRezims IN (150,160,161), Summa, 0) AS Summ, " &
                    "IIF(PVNRezims IN (240,250,251), Summa, 0) AS PVNSumma " &
                    "FROM Hrono, HronoGram, Klients " &
                    "WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & sqlIzveleNolidz & "AND DokKlientsID = KlientsID "

140:            sql = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" & sql & ") " &
                    "GROUP BY HronoID, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums HAVING SUM(Summ) <> 0 AND SUM(PVNSumma) <> 0 ORDER BY DokDatums"

150:            cmdManaVDB.CommandText = sql
160:            Dim rdrMana As VistaDBDataReader = cmdManaVDB.ExecuteReader

200:            PvnSummaryGrid.Rows.Clear()
210:            Label3.Text = ""
220:            While rdrMana.Read
230:                PvnSummaryGrid.Rows.Add()

240:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "1").Value = CStr(rdrMana("Uzvards")) & " " & CStr(rdrMana("Vards"))
250:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "2").Value = CStr(rdrMana("Pvn"))
260:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "4").Value = CDec(rdrMana("Suma"))
270:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "5").Value = CDec(rdrMana("PVNSuma"))
280:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "6").Value = 0D
290:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "7").Value = "???"
300:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "8").Value = CStr(rdrMana("DokSerija")) & " " & CStr(rdrMana("DokNumurs"))
310:                PvnSummaryGrid.Cells(PvnSummaryGrid.Rows.Count - 1, "9").Value = CDate(rdrMana("DokDatums"))
                End While
340:            rdrMana.Close()


            End Using

        End Using

680:    PvnSummaryGrid.Cols("1").AutoWidth()
690:    PvnSummaryGrid.Cols("2").AutoWidth()
700:    PvnSummaryGrid.Cols("4").AutoWidth()
710:    PvnSummaryGrid.Cols("5").AutoWidth()
720:    PvnSummaryGrid.Cols("6").AutoWidth()
730:    PvnSummaryGrid.Cols("7").AutoWidth()
740:    PvnSummaryGrid.Cols("8").AutoWidth()
750:    PvnSummaryGrid.Cols("9").AutoWidth()

751:    PvnSummaryGrid.Rows.AutoHeight()

752:    Me.Cursor = Cursors.Default

9560:   Exit Sub
' Same reporting path as in AprekinatPVN1I, with its own form and method names.
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Dim pr_Name As String = "frmpvn07"
        Dim fu_Name As String = "AprekinatPVN1II"
        Dim Line_No, Err_No As String

        ' Erl gives the last numeric label reached, for example 260 when a Suma value fails CDec.
        Line_No = Erl()
        Err_No = Err.Number

        Kluda(pr_Name, fu_Name, Line_No, Err_No, Err.Source, Err.Description)

    End Sub

End Class
