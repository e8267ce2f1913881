' Builds two VAT report grids on this form from VistaDB journal data, for a period chosen by the
' year text in ComboBox1 and the period index in ComboBox2. AprekinatPVN1I loads one row per
' document into IGridPVN1I, with amounts split by regime code. It can then merge each client's
' small documents into "V" rows and fold the remaining small rows into one "T" row, both measured
' against the threshold typed in Text1. AprekinatPVN1II loads into SummaryGrid only the documents
' that carry both kinds of sums. Both methods map the period index to the same date ranges, clear
' Label3, show the wait cursor while working and pass errors to Kluda.
Partial Friend Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both report methods set this to empty text at the start, and neither writes anything else to
    ''' it.
    ''' </summary>
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' Threshold amount for AprekinatPVN1I; a non-numeric entry is replaced by its Val result, so
    ''' "12abc" becomes 12 and "abc" becomes 0 before any grouping runs.
    ''' </summary>
    Public WithEvents Text1 As TextBox
    ''' <summary>
    ''' When checked, AprekinatPVN1I removes the remaining rows below the threshold whose type is
    ''' not in izlaist2 and replaces them with one "T" total row.
    ''' </summary>
    Public WithEvents Check1 As CheckBox
    ''' <summary>
    ''' When checked, AprekinatPVN1I merges a client's below-threshold documents into one "V" row
    ''' when their combined Summa reaches the threshold.
    ''' </summary>
    Public WithEvents CheckBox1 As CheckBox
    ''' <summary>
    ''' Holds one row per document for AprekinatPVN1I; its "PersonalID" column carries the client id
    ''' and doubles as a marker, where -2 means the row was merged and must be removed.
    ''' </summary>
    Friend WithEvents IGridPVN1I As TenTec.Windows.iGridLib.iGrid
    ''' <summary>
    ''' Filled by AprekinatPVN1II, which clears it on every run; columns "4" and "5" hold the two
    ''' summed amounts.
    ''' </summary>
    Friend WithEvents SummaryGrid As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' Runs in three stages: load the period's documents, optionally merge per client (CheckBox1),
    ''' then optionally fold small rows into a total (Check1). The merge must run first: its "V"
    ''' rows are only built at or above the threshold, so the later fold, which takes rows below it,
    ''' leaves them alone. A document's type is "R" plus its highest regime code minus 480, so 483
    ''' gives "R3"; codes not above 480 give "A".
    ''' </summary>
    Private Sub AprekinatPVN1I()
10:         On Error GoTo ErrorHandler
20:         Dim lasitajs As VistaDB.Provider.VistaDBDataReader
21:         Dim VairumsS As String
        ' Holds the period's date condition; it starts with " AND " so it can be spliced straight
        ' between the Kontets and DokKlientsID conditions of the inner query.
        Dim VairumsT3 As String = ""
22:
23:         Dim KlientsS As String
24:
25:         Dim SummaP3 As Integer
        ' Threshold parsed from Text1 and used by the Check1 fold; the CheckBox1 merge re-reads
        ' Text1.Text, which by then holds the same normalised number.
        Dim PvnSummaP3 As Decimal
        Dim i As Integer
        ' These running totals serve both grouping stages: the merge resets them for each client,
        ' and the fold resets them once before it starts.
        Dim Summa3 As Decimal
        Dim PVNSumma3 As Decimal
        Dim minimum As Boolean = True
26:         Dim Klients3 As String = ""
        Dim Klientssakums3 As String = ""
        Dim ss3, ps3 As Decimal
        ss3 = 0
        ps3 = 0
        ' Receives column "2" of the client's first qualifying row, which holds the Pvn field, and
        ' copies it onto the merged "V" row.
        Dim RekinaNr3 As String = ""
        Dim DatumsL As Date = Date.Now
        Dim rindaT As Integer = -1 ' Iterēšanas mainīgais alternatīvai saglabāšanas struktūrai
27:         Dim KlientsT As New Hashtable ' Alternatīva saglabāšanas struktūra
28:
55:         Dim j As Integer
        ' Loaded rows only ever get "A" or "R1" to "R9" as their type, so with this list only "A"
        ' rows can merge; "V" is listed so the merge skips the rows it appends itself.
        Dim izlaist As New ArrayList 'Saraksts kurā norādīti dokumentu tipi kas ir jāizlaiž
56:         izlaist.Add("I")
57:         izlaist.Add("K")
58:         izlaist.Add("V")
59:         izlaist.Add("R1")
60:         izlaist.Add("R2")
61:         izlaist.Add("R3")
62:         izlaist.Add("R4")
63:         izlaist.Add("R5")
64:         izlaist.Add("R6")
65:         izlaist.Add("R7")
66:         izlaist.Add("R8")
67:         izlaist.Add("R9")
68:         Dim izlaist2 As New ArrayList 'Saraksts kurā norādīti dokumentu tipi kas ir jāizlaiž
69:         izlaist2.Add("I")
70:         izlaist2.Add("K")
71:         izlaist2.Add("R1")
72:         izlaist2.Add("R2")
73:         izlaist2.Add("R3")
74:         izlaist2.Add("R4")
75:         izlaist2.Add("R5")
76:         izlaist2.Add("R6")
77:         izlaist2.Add("R7")
78:         izlaist2.Add("R8")
79:         izlaist2.Add("R9")
30:         Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:             Using komanda As New VistaDB.Provider.VistaDBCommand("", cnn)
40:
41:                 cnn.Open()
50:                 Cursor = Cursors.WaitCursor
                ' The year text has its single quotes doubled so it can sit inside the quoted date
                ' literals; the month-end calculation uses the numeric Val of the same text
                ' instead.
                Dim Gads As String = ComboBox1.Text.Replace("'", "''")
53:                 Select Case ComboBox2.SelectedIndex
                    ' The last day of the month is DateSerial(year, month + 1, 0), day zero of the
                    ' next month. For index 1 this gives 28 or 29 depending on leap year, and for
                    ' index 11 month 13 rolls into the next January and back to 31.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11 ' Janvāris līdz decembris
100:                        VairumsT3 = " AND DokDatums >= '"
101:                        VairumsT3 &= Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
102:                        VairumsT3 &= " AND DokDatums < '"
103:                        VairumsT3 &= Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(CInt(Val(ComboBox1.Text)), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "T23:59:59' "
104:
                    ' Quarters and half-years have fixed end days, so they need no DateSerial.
                    Case 12 '1.cet
105:                        VairumsT3 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
106:                        VairumsT3 &= " AND DokDatums < '" & Gads & "-03-31T23:59:59' "
107:
                    Case 13 '2.cet
108:                        VairumsT3 = " AND DokDatums >= '" & Gads & "-04-01T00:00:00' "
109:                        VairumsT3 &= " AND DokDatums < '" & Gads & "-06-30T23:59:59' "
110:
                    Case 14 '3.cet
111:                        VairumsT3 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
112:                        VairumsT3 &= " AND DokDatums < '" & Gads & "-09-30T23:59:59' "
113:
                    Case 15 '4.cet
114:                        VairumsT3 = " AND DokDatums >= '" & Gads & "-10-01T00:00:00' "
115:                        VairumsT3 &= " AND DokDatums < '" & Gads & "-12-31T23:59:59' "
116:
                    Case 16 '1.pus
117:                        VairumsT3 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
118:                        VairumsT3 &= " AND DokDatums < '" & Gads & "-06-30T23:59:59' "
119:
                    Case 17 '2.pus
120:                        VairumsT3 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
121:                        VairumsT3 &= " AND DokDatums < '" & Gads & "-12-31T23:59:59' "
122:
                    ' VairumsT3 stays empty here, so the report stops instead of running the
                    ' query without any date condition.
                    Case Else
123:                        MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' The wait cursor was set before the Select, so it is restored before
                        ' leaving.
                        Cursor = Cursors.Default
                        Exit Sub
124:
                End Select
131:                VairumsS = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, IIF(PVNRezims IN (350,481,482,483,484,485,486,487,488,489),PVNRezims,0) AS RPazime, IIF(PVNRezims IN (310,320,330,350),Summa,0) AS Summ, IIF(PVNRezims IN (410,420,430,450,470,481,482,483,484,485,486,487,488,489),Summa,0) AS PVNSumma FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & VairumsT3 & "AND DokKlientsID = KlientsID AND PVNRezims IN (310,320,330,350,410,420,430,450,470,481,482,483,484,485,486,487,488,489)"
140:                VairumsS = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, max(RPazime) AS Pazime FROM (" & VairumsS & ") GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"
150:                komanda.CommandText = VairumsS
160:                lasitajs = komanda.ExecuteReader()
200:                IGridPVN1I.Rows.Clear()
210:                Label3.Text = ""
220:                While lasitajs.Read
230:                    IGridPVN1I.Rows.Add()
240:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "1").Value = CStr(lasitajs.Item("Uzvards")) & " " & CStr(lasitajs.Item("Vards"))
250:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "2").Value = CStr(lasitajs.Item("Pvn"))
260:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = CDec(lasitajs.Item("Suma"))
270:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = CDec(lasitajs.Item("PVNSuma"))
290:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "7").Value = CStr(lasitajs.Item("DokSerija")) & " " & CStr(lasitajs.Item("DokNumurs"))
310:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "8").Value = CDate(lasitajs.Item("DokDatums"))
320:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = CStr(IIf(CInt(lasitajs.Item("Pazime")) > 480, "R" & (CInt(lasitajs.Item("Pazime")) - 480), "A"))
321:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "6").Value = 1
322:                    IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PersonalID").Value = CInt(lasitajs.Item("DokKlientsID"))
330:
                End While
340:                lasitajs.Close()
350:
            End Using
360:
        End Using
2800:       If IsNumeric(Text1.Text) = True Then
2810:           PvnSummaP3 = CDec(Text1.Text)
2820:
        Else
2830:           PvnSummaP3 = Val(Text1.Text)
2840:           Text1.Text = Val(Text1.Text)
2850:
        End If
2851:
2860:       If CheckBox1.CheckState = CheckState.Checked Then
2880:           If IGridPVN1I.Rows.Count > 0 Then
2890:               For i = 0 To IGridPVN1I.Rows.Count - 1
2900:                   If izlaist.Contains(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)) Then
2907:                       Continue For
                    End If
                    ' The For bounds are fixed when the loop starts, so i never visits the "V"
                    ' rows appended during this loop; the inner j loop can reach them but skips
                    ' them through izlaist. A -2 marker means the row was already merged, so each
                    ' client is aggregated only once, at its first qualifying row.
                    If CInt(IGridPVN1I.Cells(i, "PersonalID").Value) < 0 Then
2908:                       Continue For
                    End If
2910:                   Summa3 = 0
                    ' Totals restart for every candidate client, so one client's sums never carry
                    ' into the next.
                    PVNSumma3 = 0
2920:                   SummaP3 = CInt(IGridPVN1I.Cells(i, "PersonalID").Value)
2940:                   KlientsS = CStr(IGridPVN1I.Cells(i, "1").Value)
2950:                   RekinaNr3 = CStr(IGridPVN1I.Cells(i, "2").Value)
2960:                   For j = i To IGridPVN1I.Rows.Count - 1
2970:                       If izlaist.Contains(CStr(IGridPVN1I.Cells(j, "DarVeids").Value)) Then
2977:                           Continue For
                        End If
                        ' Only documents strictly below the threshold merge; larger ones stay as
                        ' their own rows. Example with a threshold of 1000: a client's rows of
                        ' 400, 700 and 1500 give Summa3 = 1100.
                        If CDec(IGridPVN1I.Cells(j, "Summa").Value) >= CDec(Text1.Text) Then
2978:                           Continue For
                        End If
                        If CInt(IGridPVN1I.Cells(j, "PersonalID").Value) < 0 Then
2979:                           Continue For
                        End If
2980:                       If SummaP3 = CInt(IGridPVN1I.Cells(j, "PersonalID").Value) Then
2990:                           Summa3 = Summa3 + CDec(IGridPVN1I.Cells(j, "Summa").Value)
                            ' PVN is summed alongside Summa so the merged row keeps both amounts.
                            PVNSumma3 = PVNSumma3 + CDec(IGridPVN1I.Cells(j, "PVN").Value)
3000:
                        End If
3010:
3020:
                    Next j
3030:                   If Summa3 >= CDec(Text1.Text) AndAlso Summa3 <> 0 Then
3031:                       For j = i To IGridPVN1I.Rows.Count - 1
3032:                           If izlaist.Contains(CStr(IGridPVN1I.Cells(j, "DarVeids").Value)) Then
3039:                               Continue For
                            End If
                            ' This second pass repeats the first pass's filters exactly, so it
                            ' marks the same rows that were summed; changing one filter without
                            ' the other would drop or double-count rows.
                            If CDec(IGridPVN1I.Cells(j, "Summa").Value) >= CDec(Text1.Text) Then
3040:                               Continue For
                            End If
                            ' Marking with -2 instead of removing keeps row indexes stable while
                            ' the outer loop goes on. In the example above, the 400 and 700 rows
                            ' are marked, a "V" row of 1100 is appended, and the marked rows are
                            ' deleted afterwards from the bottom up.
                            If CInt(IGridPVN1I.Cells(j, "PersonalID").Value) < 0 Then
3041:                               Continue For
                            End If
3042:                           If SummaP3 = CInt(IGridPVN1I.Cells(j, "PersonalID").Value) Then
3043:                               IGridPVN1I.Cells(j, "PersonalID").Value = -2
3044:
                            End If
3045:
3046:
                        Next j
3047:                       IGridPVN1I.Rows.Add()
3048:                       IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PersonalID").Value = SummaP3
3049:                       IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "1").Value = KlientsS
3050:                       IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "2").Value = RekinaNr3
3060:                       IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = Summa3
3070:                       IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = PVNSumma3
3081:                       IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = "V"
3100:
                    End If
3110:
3120:
                Next i
3130:               For j = IGridPVN1I.Rows.Count - 1 To 0 Step -1
3140:                   If CInt(IGridPVN1I.Cells(j, "PersonalID").Value) = -2 Then
3150:                       IGridPVN1I.Rows.RemoveAt(j)
3160:
                    End If
3170:
                Next j
3400:
            End If
        End If
3860:       If Check1.CheckState = CheckState.Checked Then
3870:           Summa3 = 0
            ' The fold adds every row still below PvnSummaP3 whose type is not in izlaist2 into
            ' one total, negative amounts included, and then removes those rows from the last one
            ' down so RemoveAt does not shift rows not yet checked. The "T" row is appended only
            ' when either total is nonzero, and it has no client columns.
            PVNSumma3 = 0
3880:           If IGridPVN1I.Rows.Count > 0 Then
3890:               For i = 0 To IGridPVN1I.Rows.Count - 1
3900:                   If CDec(IGridPVN1I.Cells(i, "Summa").Value) < PvnSummaP3 Then
3901:                       If izlaist2.Contains(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)) Then
3902:                           Continue For
                        End If
3910:                       Summa3 = Summa3 + CDec(IGridPVN1I.Cells(i, "Summa").Value)
3920:                       PVNSumma3 = PVNSumma3 + CDec(IGridPVN1I.Cells(i, "PVN").Value)
3921:
3930:
                    End If
3940:
                Next i
3950:               For i = IGridPVN1I.Rows.Count - 1 To 0 Step -1
3960:                   If CDec(IGridPVN1I.Cells(i, "Summa").Value) < PvnSummaP3 Then
3961:                       If izlaist2.Contains(CStr(IGridPVN1I.Cells(i, "DarVeids").Value)) Then
3962:                           Continue For
                        End If
3970:                       IGridPVN1I.Rows.RemoveAt(i)
3980:
3981:
                    End If
3990:
                Next i
4000:               If Summa3 <> 0 Or PVNSumma3 <> 0 Then
4010:                   IGridPVN1I.Rows.Add()
4020:
4030:                   IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = Summa3
4040:                   IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = PVNSumma3
4041:                   IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = "T"
4050:
                End If
4060:
            End If
4070:
        End If
4080:       IGridPVN1I.Cols("1").AutoWidth()
4090:       IGridPVN1I.Cols("2").AutoWidth()
4110:       IGridPVN1I.Cols("Summa").AutoWidth()
4120:       IGridPVN1I.Cols("PVN").AutoWidth()
4130:       IGridPVN1I.Cols("7").AutoWidth()
4140:       IGridPVN1I.Cols("8").AutoWidth()
4150:       IGridPVN1I.Rows.AutoHeight()
4160:
4170:       Cursor = Cursors.Default
9560:       Exit Sub
' Any runtime error jumps here; the cursor is reset so a failure never leaves the wait cursor
' showing, then Kluda gets the form and method names, Erl and the error details.
ErrorHandler:
9580:       Cursor = Cursors.Default
9590:       Kluda("frmpvn09", "AprekinatPVN1I", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Loads the documents for the same period choices into SummaryGrid, with no threshold
    ''' grouping. Here the upper date bounds use &lt;=, and the inner query has no PVNRezims filter,
    ''' so every journal row joins in and adds zero unless its code is in one of the two lists.
    ''' HAVING then keeps only documents where both the 150/160/161 sum and the 240/250/251 sum are
    ''' nonzero.
    ''' </summary>
    Private Sub AprekinatPVN1II()
10:         On Error GoTo ErrorHandler
20:         Dim lasitajs As VistaDB.Provider.VistaDBDataReader
21:         Dim VairumsS As String
22:         Dim VairumsT1 As String = ""
30:         Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:             Using komanda As New VistaDB.Provider.VistaDBCommand("", cnn)
32:
33:                 cnn.Open()
40:                 Cursor = Cursors.WaitCursor
                Dim Gads As String = ComboBox1.Text.Replace("'", "''")
70:                 Select Case ComboBox2.SelectedIndex
                    ' Month ends are derived as in AprekinatPVN1I, but the upper bound here is
                    ' inclusive.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11 ' Janvāris līdz decembris
80:                         VairumsT1 = " AND DokDatums >= '"
81:                         VairumsT1 &= Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
82:                         VairumsT1 &= " AND DokDatums <= '"
83:                         VairumsT1 &= Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(CInt(Val(ComboBox1.Text)), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "T23:59:59' "
84:
                    Case 12 '1.cet
85:                         VairumsT1 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
86:                         VairumsT1 &= " AND DokDatums <= '" & Gads & "-03-31T23:59:59' "
87:
                    Case 13 '2.cet
88:                         VairumsT1 = " AND DokDatums >= '" & Gads & "-04-01T00:00:00' "
89:                         VairumsT1 &= " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "
90:
                    Case 14 '3.cet
91:                         VairumsT1 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
92:                         VairumsT1 &= " AND DokDatums <= '" & Gads & "-09-30T23:59:59' "
93:
                    Case 15 '4.cet
94:                         VairumsT1 = " AND DokDatums >= '" & Gads & "-10-01T00:00:00' "
95:                         VairumsT1 &= " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
96:
                    Case 16 '1.pus
97:                         VairumsT1 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
98:                         VairumsT1 &= " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "
99:
                    Case 17 '2.pus
100:                        VairumsT1 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
110:                        VairumsT1 &= " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
111:
                    ' VairumsT1 stays empty, so the report stops instead of running the query
                    ' over all dates.
                    Case Else
112:                        MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' The cursor is restored here because this path exits before reaching the
                        ' normal reset.
                        Cursor = Cursors.Default
                        Exit Sub
113:
                End Select
131:                VairumsS = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, " & _
                           "IIF(PVNRezims IN (150,160,161), Summa, 0) AS Summ, " & _
                           "IIF(PVNRezims IN (240,250,251), Summa, 0) AS PVNSumma " & _
                           "FROM Hrono, HronoGram, Klients " & _
                           "WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & VairumsT1 & "AND DokKlientsID = KlientsID "
140:                VairumsS = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" & _
                           VairumsS & _
                           ") GROUP BY HronoID, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums HAVING SUM(Summ) <> 0 AND SUM(PVNSumma) <> 0 ORDER BY DokDatums"
150:                komanda.CommandText = VairumsS
160:                lasitajs = komanda.ExecuteReader()
200:                SummaryGrid.Rows.Clear()
210:                Label3.Text = ""
220:                While lasitajs.Read
230:                    SummaryGrid.Rows.Add()
240:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "1").Value = CStr(lasitajs.Item("Uzvards")) & " " & CStr(lasitajs.Item("Vards"))
250:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "2").Value = CStr(lasitajs.Item("Pvn"))
260:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "4").Value = CDec(lasitajs.Item("Suma"))
270:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "5").Value = CDec(lasitajs.Item("PVNSuma"))
280:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "6").Value = 0D
290:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "7").Value = "???"
300:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "8").Value = CStr(lasitajs.Item("DokSerija")) & " " & CStr(lasitajs.Item("DokNumurs"))
310:                    SummaryGrid.Cells(SummaryGrid.Rows.Count - 1, "9").Value = CDate(lasitajs.Item("DokDatums"))
330:
                End While
340:                lasitajs.Close()
350:
            End Using
360:
        End Using
680:        SummaryGrid.Cols("1").AutoWidth()
690:        SummaryGrid.Cols("2").AutoWidth()
700:        SummaryGrid.Cols("4").AutoWidth()
710:        SummaryGrid.Cols("5").AutoWidth()
720:        SummaryGrid.Cols("6").AutoWidth()
730:        SummaryGrid.Cols("7").AutoWidth()
740:        SummaryGrid.Cols("8").AutoWidth()
750:        SummaryGrid.Cols("9").AutoWidth()
751:        SummaryGrid.Rows.AutoHeight()
            ' The reset comes after the grid layout, so the wait cursor also covers the
            ' autosizing.
            Cursor = Cursors.Default
9560:       Exit Sub
' Errors from the query or the conversions, such as CStr on a null name field, land here with the
' cursor restored and the details passed to Kluda.
ErrorHandler:
9580:       Cursor = Cursors.Default
9590:       Kluda("frmpvn09", "AprekinatPVN1II", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
