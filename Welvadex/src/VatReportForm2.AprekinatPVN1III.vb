' Fills PersonalGrid with one row per posted document for the VAT period chosen in ComboBox1
' (year) and ComboBox2 (month, quarter or half-year), then optionally folds rows together around
' the amount threshold in TextBox4. Three grouped VistaDB queries add rows in turn: documents with
' PVNRezims 110/120/131/142 and their 210/220 VAT lines, then 121/221 documents coded "42.1", then
' 111 documents coded "41.1" with zero VAT. After the connection closes, the CheckBox4, CheckBox3
' and CheckBox5 passes run in that order, and each later pass relies on the marks the earlier ones
' leave in column "6" and in PersonalID. Any runtime error jumps to ErrorHandler, which restores
' the cursor and passes the error location to Kluda.
Imports VistaDB.Provider

Partial Friend Class Frmpvn09
    Inherits Form

    ''' <summary>
    ''' Takes no arguments. All input comes from the form's controls and all output goes into
    ''' PersonalGrid, which is cleared only after the first query has been executed.
    ''' </summary>
    Private Sub AprekinatPVN1III()
10:         On Error GoTo ErrorHandler
20:         Dim sSql As String
21:         Dim sWhere As String = ""
22:         Dim x As Integer
23:         Dim y As Integer
24:         Dim dblEUR As Decimal
25:         Dim bEksimta As Boolean = True
26:         Dim sVards As String = ""
        Dim sUzvards As String = ""
        Dim dblSummaKopa As Decimal = 0
        Dim dblPVNSummaKopa As Decimal = 0
        Dim sReferents As String = ""
        Dim tsDatums As Date = Date.Now
        Dim iDokumentaSummaID As Integer = -1
27:         Dim hsPVNMaksatajiKlienti As New Hashtable
28:         Dim hsPVNNemaksatajiKlienti As New Hashtable
29:         Dim sKlientaID As String = ""
        Dim sPVNStaTipaKods As String = ""

30:         Using cnn2 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:             Using cmd As New VistaDBCommand("", cnn2)
40:                 Dim rdr As VistaDBDataReader
41:                 cnn2.Open()
50:                 Me.Cursor = Cursors.WaitCursor
                ' Only the numeric value of the year text reaches the SQL date bounds. Text with
                ' no leading number gives Val 0, so the year becomes 0.
                Dim sGads As String = CInt(Val(ComboBox1.Text)).ToString()
70:                 Select Case ComboBox2.SelectedIndex
                    ' Indexes 0-11 are months. The lower bound is the first day of month
                    ' SelectedIndex+1 at 00:00:00, and the upper bound is its last day at
                    ' 23:59:59, so both ends are inclusive.
                    Case 0 To 11
                        sWhere = " AND DokDatums >= '" & sGads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
                        ' DateSerial with day 0 of the following month yields the last day of the
                        ' chosen month. For February (index 1) it asks for day 0 of March, giving
                        ' 28 or 29. For December (index 11) month 13 rolls into the next year and
                        ' still gives 31.
                        sWhere &= " AND DokDatums <= '" & sGads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(Val(ComboBox1.Text), (ComboBox2.SelectedIndex + 1) + 1, 0).Day.ToString("00") & "T23:59:59' "
                    ' Indexes 12-15 are the four calendar quarters, with fixed month boundaries.
                    Case 12
                        sWhere = " AND DokDatums >= '" & sGads & "-01-01T00:00:00' "
                        sWhere &= " AND DokDatums <= '" & sGads & "-03-31T23:59:59' "
                    Case 13
                        sWhere = " AND DokDatums >= '" & sGads & "-04-01T00:00:00' "
                        sWhere &= " AND DokDatums <= '" & sGads & "-06-30T23:59:59' "
                    Case 14
                        sWhere = " AND DokDatums >= '" & sGads & "-07-01T00:00:00' "
                        sWhere &= " AND DokDatums <= '" & sGads & "-09-30T23:59:59' "
                    Case 15
                        sWhere = " AND DokDatums >= '" & sGads & "-10-01T00:00:00' "
                        sWhere &= " AND DokDatums <= '" & sGads & "-12-31T23:59:59' "
                    ' Indexes 16 and 17 are the first and second half-year.
                    Case 16
                        sWhere = " AND DokDatums >= '" & sGads & "-01-01T00:00:00' "
                        sWhere &= " AND DokDatums <= '" & sGads & "-06-30T23:59:59' "
                    Case 17
                        sWhere = " AND DokDatums >= '" & sGads & "-07-01T00:00:00' "
                        sWhere &= " AND DokDatums <= '" & sGads & "-12-31T23:59:59' "
                    ' sWhere stays empty, so the method stops after the message instead of
                    ' running the queries below with no date condition.
                    Case Else
                        MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                End Select

131:                sSql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, PVNRezims, IIF(PVNRezims IN (110, 120, 131, 142), Summa, 0) AS Summ, IIF(PVNRezims IN (110, 120, 131, 142), PVNRezims, 0) AS Rezims, IIF(PVNRezims IN (210, 220), Summa, 0) AS PVNSumma FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & sWhere & "AND DokKlientsID = KlientsID AND PVNRezims IN (110,120, 131, 142, 210,220)"
140:                sSql = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, Max(Rezims) AS Rezim, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" & sSql & ") GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"
150:                cmd.CommandText = sSql
160:                rdr = cmd.ExecuteReader
200:                PersonalGrid.Rows.Clear()
210:                Label3.Text = ""
220:                Do While rdr.Read
                    ' sPVNStaTipaKods is cleared for every row. When Rezim matches none of
                    ' these codes, the row gets "". That happens when a document has only 210
                    ' or 220 lines and Rezim is 0. When a document has several of these codes,
                    ' Max keeps the highest one: 110 and 142 give 142, which gives "48.2".
                    sPVNStaTipaKods = ""
                    ' Each grid row is one document summed over its lines. For example, a 110 line
                    ' of 100 and a 210 line of 21 arrive as Suma 100, PVNSuma 21 and Rezim 110,
                    ' giving code "41".
                    If CInt(rdr.Item("Rezim")) = 110 Then
                        sPVNStaTipaKods = "41"
                    End If
                    If CInt(rdr.Item("Rezim")) = 120 Then
                        sPVNStaTipaKods = "42"
                    End If
                    If CInt(rdr.Item("Rezim")) = 131 Then
                        sPVNStaTipaKods = "44"
                    End If
                    If CInt(rdr.Item("Rezim")) = 142 Then
                        sPVNStaTipaKods = "48.2"
                    End If
230:                    PersonalGrid.Rows.Add()
240:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "1").Value = CStr(rdr.Item("Uzvards")) & " " & CStr(rdr.Item("Vards"))
250:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "2").Value = CStr(rdr.Item("Pvn"))
260:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "Summa").Value = CDec(rdr.Item("Suma")) 'summa
270:                    If Not IsDBNull(rdr.Item("PVNSuma")) Then
                        ' PVNSuma is written only when it is not null. A skipped cell stays empty,
                        ' and the later passes read it through CDec as 0.
                        PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PVN").Value = CDec(rdr.Item("PVNSuma")) 'pvnsumma
                    End If
290:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "7").Value = CStr(rdr.Item("DokSerija")) & " " & CStr(rdr.Item("DokNumurs"))
310:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "8").Value = CDate(rdr.Item("DokDatums"))
320:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "3").Value = sPVNStaTipaKods
321:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "6").Value = "1"
322:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PersonalID").Value = CInt(rdr.Item("DokKlientsID"))
323:                Loop
325:                rdr.Close()
330:                sSql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, IIF(PVNRezims IN (121), Summa, 0) As Summ, IIF(PVNRezims In (221), Summa, 0) As PVNSumma FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID And Kontets = 1 " & sWhere & "And DokKlientsID = KlientsID And PVNRezims In (121,221)"
331:                sSql = "Select SUM(Summ) As Suma, SUM(PVNSumma) As PVNSuma, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" & sSql & ") GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"
332:                cmd.CommandText = sSql
333:                rdr = cmd.ExecuteReader
335:                Label3.Text = ""
336:                Do While rdr.Read
337:                    PersonalGrid.Rows.Add()
338:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "1").Value = CStr(rdr.Item("Uzvards")) & " " & CStr(rdr.Item("Vards"))
339:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "2").Value = CStr(rdr.Item("Pvn"))
340:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "Summa").Value = CDec(rdr.Item("Suma")) 'summa
341:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PVN").Value = CDec(rdr.Item("PVNSuma")) 'pvnsumma
342:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "7").Value = CStr(rdr.Item("DokSerija")) & " " & CStr(rdr.Item("DokNumurs"))
343:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "8").Value = CDate(rdr.Item("DokDatums"))
344:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "3").Value = "42.1"
345:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "6").Value = "1"
346:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PersonalID").Value = CInt(rdr.Item("DokKlientsID"))
347:                Loop
348:                rdr.Close()
350:                sSql = "Select Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, IIF(PVNRezims In (111), Summa, 0) As Summ FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID And Kontets = 1 " & sWhere & "And DokKlientsID = KlientsID And PVNRezims In (111)"
360:                sSql = "Select SUM(Summ) As Suma, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" & sSql & ") GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"
370:                cmd.CommandText = sSql
380:                rdr = cmd.ExecuteReader
390:                Label3.Text = ""
400:                Do While rdr.Read
410:                    PersonalGrid.Rows.Add()
420:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "1").Value = CStr(rdr.Item("Uzvards")) & " " & CStr(rdr.Item("Vards"))
430:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "2").Value = CStr(rdr.Item("Pvn"))
440:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "Summa").Value = CDec(rdr.Item("Suma")) 'summa
450:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PVN").Value = 0D 'pvnsumma
460:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "7").Value = CStr(rdr.Item("DokSerija")) & " " & CStr(rdr.Item("DokNumurs"))
470:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "8").Value = CDate(rdr.Item("DokDatums"))
480:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "3").Value = "41.1"
491:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "6").Value = "1"
502:                    PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PersonalID").Value = CInt(rdr.Item("DokKlientsID"))
510:                Loop
520:                rdr.Close()
530:            End Using
540:        End Using

2400:       If IsNumeric(TextBox4.Text) Then
2410:           dblEUR = TextBox4.Text
2420:       Else
2430:           dblEUR = Val(TextBox4.Text)
2440:           Text1.Text = Val(TextBox4.Text)
2450:       End If
2455:       Dim dblSummaKopaKl As Decimal
        ' CheckBox4 merges, per client, small documents whose combined amount reaches the
        ' threshold. Each start row x gathers the same client's rows from x downward. If the total
        ' is at least TextBox4, those rows get PersonalID -2 and one "V" row with the totals is
        ' appended. For example, with threshold 1000, client rows of 400 and 700 become one V row
        ' of 1100, while rows of 400 and 500 (900) stay unchanged.
        Dim dblPVNSummaKopaKl As Decimal
2460:       If CheckBox4.CheckState = CheckState.Checked Then
2480:           If PersonalGrid.Rows.Count > 0 Then
2490:               For x = 0 To PersonalGrid.Rows.Count - 1
2500:                   If CStr(PersonalGrid.Cells(x, "3").Value) = "41.1" Then
                        ' Rows that cannot start a group are codes 41.1 and 48.2, V summary rows,
                        ' and rows already folded into a V row (PersonalID -2).
                        GoTo izlaiz
                    End If
                    If CStr(PersonalGrid.Cells(x, "3").Value) = "48.2" Then
2501:                       GoTo izlaiz
                    End If
                    If CStr(PersonalGrid.Cells(x, "6").Value) = "V" Then
2502:                       GoTo izlaiz
                    End If
                    ' Once a client's rows are marked -2, no later start row can gather them
                    ' again, so each row is merged at most once.
                    If CInt(PersonalGrid.Cells(x, "PersonalID").Value) < 0 Then
2503:                       GoTo izlaiz
                    End If

2510:                   dblSummaKopaKl = 0
                    ' Totals restart for every start row. Only rows at or after x are summed, so
                    ' earlier rows of the same client that did not qualify are not revisited.
                    dblPVNSummaKopaKl = 0
2520:                   Dim iKlientsID As Integer = CInt(PersonalGrid.Cells(x, "PersonalID").Value)
2540:                   Dim sVards1 As String = CStr(PersonalGrid.Cells(x, "1").Value)
2550:                   Dim sPVN1 As String = CStr(PersonalGrid.Cells(x, "2").Value)
2560:                   For y = x To PersonalGrid.Rows.Count - 1
2570:                       If CStr(PersonalGrid.Cells(y, "3").Value) = "41.1" Then
                            ' The inner filter drops the same kinds of rows, plus any row whose
                            ' own amount already reaches the threshold. Such a row stays
                            ' standalone and is not added into the group.
                            GoTo izlaizs
                        End If
                        If CStr(PersonalGrid.Cells(y, "3").Value) = "48.2" Then
2571:                           GoTo izlaizs
                        End If
                        If CStr(PersonalGrid.Cells(y, "6").Value) = "V" Then
2572:                           GoTo izlaizs
                        End If
                        ' This compares against CDec(TextBox4.Text), not dblEUR. Text that CDec
                        ' cannot convert raises an error that sends control to ErrorHandler.
                        If CDec(PersonalGrid.Cells(y, "Summa").Value) >= CDec(TextBox4.Text) Then
2573:                           GoTo izlaizs
                        End If
                        If CInt(PersonalGrid.Cells(y, "PersonalID").Value) < 0 Then
2574:                           GoTo izlaizs
                        End If
2580:                       If iKlientsID = CInt(PersonalGrid.Cells(y, "PersonalID").Value) Then
2590:                           dblSummaKopaKl += CDec(PersonalGrid.Cells(y, "Summa").Value)
2591:                           dblPVNSummaKopaKl += CDec(PersonalGrid.Cells(y, "PVN").Value)
2600:                       End If
2610:
' The limit of this inner loop is read again each time it starts, so V rows appended earlier are
' visited here but drop out at the V check.
izlaizs:
2620:                   Next
2630:                   If dblSummaKopaKl >= CDec(TextBox4.Text) AndAlso dblSummaKopaKl <> 0 Then
2631:                       For y = x To PersonalGrid.Rows.Count - 1
2632:                           If CStr(PersonalGrid.Cells(y, "3").Value) = "41.1" Then
                                ' This marking loop repeats the summing loop's filter exactly, so
                                ' the rows set to -2 are the same rows whose amounts went into the
                                ' new V row. Changing one filter without the other would lose or
                                ' double-count amounts.
                                GoTo izlaizz
                            End If
                            If CStr(PersonalGrid.Cells(y, "3").Value) = "48.2" Then
2633:                               GoTo izlaizz
                            End If
                            If CStr(PersonalGrid.Cells(y, "6").Value) = "V" Then
2634:                               GoTo izlaizz
                            End If
                            If CDec(PersonalGrid.Cells(y, "Summa").Value) >= CDec(TextBox4.Text) Then
2635:                               GoTo izlaizz
                            End If
                            If CInt(PersonalGrid.Cells(y, "PersonalID").Value) < 0 Then
2636:                               GoTo izlaizz
                            End If
2637:                           If iKlientsID = CInt(PersonalGrid.Cells(y, "PersonalID").Value) Then
2638:                               PersonalGrid.Cells(y, "PersonalID").Value = -2
2639:                           End If
2640:
izlaizz:
2641:                       Next
2642:                       PersonalGrid.Rows.Add()
2643:                       PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PersonalID").Value = iKlientsID
2644:                       PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "1").Value = sVards1
2650:                       PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "2").Value = sPVN1
2660:                       PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "Summa").Value = dblSummaKopaKl
2670:                       PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PVN").Value = dblPVNSummaKopaKl
2681:                       PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "6").Value = "V"
3000:                   End If
3010:
' The outer For limit was fixed when the loop began, so V rows appended during it never become
' start rows. The -2 rows are then removed from the bottom up, so each RemoveAt leaves the indexes
' of rows still to be checked unchanged.
izlaiz:
3020:               Next
3050:               For y = PersonalGrid.Rows.Count - 1 To 0 Step -1
3060:                   If CInt(PersonalGrid.Cells(y, "PersonalID").Value) = -2 Then
3070:                       PersonalGrid.Rows.RemoveAt(y)
3080:                   End If
3090:               Next
3400:           End If
        End If
3410:       If CheckBox3.Checked = True Then
3420:           If PersonalGrid.Rows.Count > 0 Then
                ' CheckBox3 collapses every remaining row strictly below dblEUR into one "T" row.
                ' It first sums the amounts, then removes the same rows, then adds the total row
                ' only if something nonzero was gathered. A row exactly equal to dblEUR is touched
                ' neither here nor by CheckBox5.
                Dim dblSummaKopa1 As Decimal = 0
                Dim dblPVNSummaKopa1 As Decimal = 0
3490:               For x = 0 To PersonalGrid.Rows.Count - 1
3500:                   If CDec(PersonalGrid.Cells(x, "Summa").Value) < dblEUR Then
3501:                       If CStr(PersonalGrid.Cells(x, "3").Value) = "41.1" Then
                            ' Rows coded 41.1 or 48.2 and V rows below the threshold stay as
                            ' separate rows and are not counted into the T total.
                            GoTo sauc_palaiz
                        End If
                        If CStr(PersonalGrid.Cells(x, "3").Value) = "48.2" Then
3502:                           GoTo sauc_palaiz
                        End If
                        If CStr(PersonalGrid.Cells(x, "6").Value) = "V" Then
3503:                           GoTo sauc_palaiz
                        End If
3510:                       dblSummaKopa1 += CDec(PersonalGrid.Cells(x, "Summa").Value)
3520:                       dblPVNSummaKopa1 += CDec(PersonalGrid.Cells(x, "PVN").Value)
3530:
sauc_palaiz:
3531:                   End If
3540:               Next
                'dzes rindas
3550:               For x = PersonalGrid.Rows.Count - 1 To 0 Step -1
3560:                   If CDec(PersonalGrid.Cells(x, "Summa").Value) < dblEUR Then
3561:                       If CStr(PersonalGrid.Cells(x, "3").Value) = "41.1" Then
                            ' Removal walks backwards so deleting row x does not shift rows not
                            ' yet checked. Its filter matches the summing loop, so the removed
                            ' rows are exactly those in the total.
                            GoTo izlaiz1
                        End If
                        If CStr(PersonalGrid.Cells(x, "3").Value) = "48.2" Then
3562:                           GoTo izlaiz1
                        End If
                        If CStr(PersonalGrid.Cells(x, "6").Value) = "V" Then
3563:                           GoTo izlaiz1
                        End If
3570:                       PersonalGrid.Rows.RemoveAt(x)
3571:
izlaiz1:
3580:                   End If
3590:               Next
3600:               If dblSummaKopa1 <> 0 Or dblPVNSummaKopa1 <> 0 Then
3610:                   PersonalGrid.Rows.Add()
3630:                   PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "Summa").Value = dblSummaKopa1
3640:                   PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PVN").Value = dblPVNSummaKopa1
3641:                   PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "6").Value = "T"
3650:               End If
3660:           End If
3670:       End If
3710:       If CheckBox5.Checked = True Then
3720:           If PersonalGrid.Rows.Count > 0 Then
3780:               Dim dblSummaKopa11 As Decimal = 0
                ' CheckBox5 does the same for rows strictly above dblEUR that have no value in
                ' column "2", collecting them into one "X" row. For example, with dblEUR 1000,
                ' rows of 1500 and 2500 without a VAT number become an X row of 4000, while a 1500
                ' row that has one stays.
                Dim dblPVNSummaKopa11 As Decimal = 0
3790:               For x = 0 To PersonalGrid.Rows.Count - 1
3800:                   If CDec(PersonalGrid.Cells(x, "Summa").Value) > dblEUR Then
3801:                       If CStr(PersonalGrid.Cells(x, "3").Value) = "41.1" Then
                            ' As in the earlier passes, codes 41.1 and 48.2 and V summary rows
                            ' keep their own rows.
                            GoTo sauc_palaiz11
                        End If
                        If CStr(PersonalGrid.Cells(x, "3").Value) = "48.2" Then
3802:                           GoTo sauc_palaiz11
                        End If
                        If CStr(PersonalGrid.Cells(x, "6").Value) = "V" Then
3803:                           GoTo sauc_palaiz11
                        End If
                        ' The T row from CheckBox3 has an empty column "2", and its total can
                        ' exceed dblEUR, so only this mark keeps it from being swallowed into the
                        ' X row.
                        If CStr(PersonalGrid.Cells(x, "6").Value) = "T" Then
3804:                           GoTo sauc_palaiz11
                        End If
                        ' CStr of a cell that was never set gives "", so such rows count as having
                        ' no VAT number.
                        If CStr(PersonalGrid.Cells(x, "2").Value) <> "" Then
3805:                           GoTo sauc_palaiz11
                        End If
3810:                       dblSummaKopa11 += CDec(PersonalGrid.Cells(x, "Summa").Value)
3820:                       dblPVNSummaKopa11 += CDec(PersonalGrid.Cells(x, "PVN").Value)
3830:
sauc_palaiz11:
3831:                   End If
3840:               Next
3850:               For x = PersonalGrid.Rows.Count - 1 To 0 Step -1
3860:                   If CDec(PersonalGrid.Cells(x, "Summa").Value) > dblEUR Then
3861:                       If CStr(PersonalGrid.Cells(x, "3").Value) = "41.1" Then
                            ' This uses the same filter as the summing loop above, walked from the
                            ' bottom so RemoveAt does not shift rows still to be checked.
                            GoTo izlaiz11
                        End If
                        If CStr(PersonalGrid.Cells(x, "3").Value) = "48.2" Then
3862:                           GoTo izlaiz11
                        End If
                        If CStr(PersonalGrid.Cells(x, "6").Value) = "V" Then
3863:                           GoTo izlaiz11
                        End If
                        If CStr(PersonalGrid.Cells(x, "6").Value) = "T" Then
3864:                           GoTo izlaiz11
                        End If
                        If CStr(PersonalGrid.Cells(x, "2").Value) <> "" Then
3865:                           GoTo izlaiz11
                        End If
3870:                       PersonalGrid.Rows.RemoveAt(x)
3871:
izlaiz11:
3880:                   End If
3890:               Next
3900:               If dblSummaKopa11 <> 0 Or dblPVNSummaKopa11 <> 0 Then
3910:                   PersonalGrid.Rows.Add()
3930:                   PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "Summa").Value = dblSummaKopa11
3940:                   PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "PVN").Value = dblPVNSummaKopa11
3941:                   PersonalGrid.Cells(PersonalGrid.Rows.Count - 1, "6").Value = "X"
3950:               End If
3960:           End If
3970:       End If

4080:       PersonalGrid.Cols("1").AutoWidth()
4090:       PersonalGrid.Cols("2").AutoWidth()
4110:       PersonalGrid.Cols("Summa").AutoWidth()
4120:       PersonalGrid.Cols("PVN").AutoWidth()
4130:       PersonalGrid.Cols("7").AutoWidth()
4140:       PersonalGrid.Cols("8").AutoWidth()
4150:       PersonalGrid.Rows.AutoHeight()
4170:       Me.Cursor = Cursors.Default
9560:       Exit Sub
' Erl returns the last numeric line label reached before the error, so the numbered labels let
' Kluda receive the position along with the error number, source and description. The grid keeps
' whatever rows had been added before the error.
ErrorHandler:
9580:       Me.Cursor = Cursors.Default
9590:       Kluda("frmpvn09", "AprekinatPVN1III", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
End Class
