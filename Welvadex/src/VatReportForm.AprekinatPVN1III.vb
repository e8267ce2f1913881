' Builds a VAT report listing in VatGrid for one month, quarter or half-year picked in ComboBox2,
' in the year typed into ComboBox1. AprekinatPVN1III runs three grouped queries against the
' VistaDB database, one for each report position (41, 42.1 and 41.1). It adds one grid row per
' document with the client, the client's VAT code, net and VAT sums, series and number, and date.
' It then reads a threshold from TextBox4 and, depending on CheckBox4, CheckBox3 and CheckBox5 in
' that order, folds rows into summary rows marked "V", "T" or "X" in column "6". Each later pass
' skips the markers left by the earlier ones, so their order matters. Runtime errors restore the
' cursor and are reported through Kluda.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VistaDB
Imports VistaDB.Provider
Imports System

Partial Friend Class VatInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the report rows, with columns addressed by key: "3" holds the position label and
    ''' "6" the row kind ("1" for database rows, "V", "T" or "X" for summaries). "PersonalID" holds
    ''' the client id, which is set to -2 while a row waits for deletion.
    ''' </summary>
    Friend WithEvents VatGrid As TenTec.Windows.iGridLib.iGrid
    ''' <summary>
    ''' When checked, every remaining row below the threshold, except 41.1 and "V" rows, is removed
    ''' and its amounts are merged into one "T" row.
    ''' </summary>
    Public WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' When checked, rows are grouped per client. For each anchor row that is not 41.1, not "V" and
    ''' not already marked, the rows from it onward with the same PersonalID and a Summa below the
    ''' threshold are summed. If the total reaches the threshold, those rows get PersonalID -2,
    ''' which later scans skip, and a "V" row with the total is appended; marked rows are deleted
    ''' afterwards, from the end backwards. With a threshold of 150 and client rows 60, 100 and 200,
    ''' the 200 row stays and 60 plus 100 become one "V" row of 160. Rows of 60 and 50 alone stay as
    ''' they are.
    ''' </summary>
    Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Holds the threshold amount that all three merge passes compare against.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When checked, rows with a Summa strictly above the threshold are summed into one "X" row and
    ''' removed, walking backwards so deletions do not shift rows still to be visited. This excludes
    ''' 41.1, "V" and "T" rows and any row whose column "2" holds a client VAT code. Excluding "T"
    ''' keeps the CheckBox3 summary, which has no VAT code, out of this total.
    ''' </summary>
    Public WithEvents CheckBox5 As System.Windows.Forms.CheckBox

#Region "PVN1III"
    ''' <summary>
    ''' Reads the period selection, fills the grid from the three queries, applies the optional
    ''' merge passes and then resizes the columns. The numeric line labels feed Erl so the error
    ''' handler can report where a failure happened.
    ''' </summary>
    Private Sub AprekinatPVN1III()
10:     On Error GoTo NoNoris
20:
21:
        ' isql is rebuilt for each of the three queries, first as the inner row query and then
        ' wrapped in the grouping query. sqlDat is the shared date filter appended to every inner
        ' WHERE clause.
        Dim isql, sqlDat As String
22:
23:
24:
25:
        ' n is the anchor row of the per-client pass and m scans from n onward; SumAcn holds the
        ' anchor row's client id. Because For evaluates its upper bound once, "V" rows appended
        ' during the outer loop are never visited as anchors.
        Dim SumAcn, n, m As Integer
        ' nn accumulates net amounts (Summa) and n1 accumulates VAT amounts (PVN). Each merge pass
        ' resets both before it starts summing.
        Dim n1, nn As Decimal
        Dim Kludainiba As Boolean = True
26:
        Dim HItems As String = ""
        Dim HInvoice As String = ""
        Dim HAmount As Decimal = 0
        Dim HPVNAmount As Decimal = 0
        Dim HValut As String = ""
        Dim HKD As Date = Date.Now()
        Dim HNr As Integer = -1
27:
        Dim hPvn As New Hashtable
28:
        Dim h20Pvn As New Hashtable
29:
        Dim PVListuRindasN As String = ""
30:
        Dim Vards As String
        Dim Kods As String

        ' Both the connection and the command are disposed when their blocks end, including on the
        ' early Exit Sub for an invalid period choice.
        Using cnnAS As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using cmdReadToVDB As New VistaDBCommand("", cnnAS)
40:
41:             cnnAS.Open()

50:             Me.Cursor = Cursors.WaitCursor

                ' Val takes the leading number of the typed year, so "2024" and "2024 g." both
                ' give "2024", while text with no leading number gives "0".
                Dim Gads As String = CInt(Val(ComboBox1.Text)).ToString()

70:             Select Case CInt(ComboBox2.SelectedIndex)
                    ' Indexes 0 to 11 are single months, with month number index + 1. DateSerial
                    ' with day 0 of the following month yields the chosen month's last day. For
                    ' index 1 in 2024, DateSerial(2024, 3, 0) is 29 February, so the range ends at
                    ' 2024-02-29T23:59:59.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
                        sqlDat = " AND DokDatums >= '" & Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & (DateSerial(Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0)).Day.ToString("00") & "T23:59:59' "
                    ' Indexes 12 to 15 are the four calendar quarters, each a fixed range from the
                    ' first day of its first month to the last day of its third month.
                    Case 12
                        sqlDat = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-03-31T23:59:59' "
                    Case 13
                        sqlDat = " AND DokDatums >= '" & Gads & "-04-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "
                    Case 14
                        sqlDat = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-09-30T23:59:59' "
                    Case 15
                        sqlDat = " AND DokDatums >= '" & Gads & "-10-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
                    ' Indexes 16 and 17 are the first and second half-years.
                    Case 16
                        sqlDat = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "
                    Case 17
                        sqlDat = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
                        sqlDat = sqlDat & " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
                    ' Reached when nothing is selected (index -1) or for an index above 17. The
                    ' message is followed by restoring the cursor and leaving the procedure.
                    Case Else
                        MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        Me.Cursor = Cursors.Default
                        Exit Sub

                End Select

                'Iegūst visus rādītājus ar 11.pozīciju
131:            isql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, " & _
                        "DokTips, DokNosaukums, IIF(PVNRezims IN (110, 120, 131), Summa, 0) AS Summ, " & _
                        "IIF(PVNRezims IN (210, 220), Summa, 0) AS PVNSumma " & _
                        "FROM Hrono, HronoGram, Klients " & _
                        "WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & sqlDat & _
                        "AND DokKlientsID = KlientsID AND PVNRezims IN (110,120, 131,210,220)"

140:            isql = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, " & _
                        "DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, " & _
                        "DokTips, DokNosaukums " & _
                        "FROM (" & isql & ") " & _
                        "GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, " & _
                        "DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"

150:            cmdReadToVDB.CommandText = isql
160:
                ' Each query first selects booked entries (Kontets = 1) in the period with the
                ' chosen PVNRezims codes, using IIF to route each amount into either the net or
                ' the VAT column. It then groups by HronoID and the document fields so that one
                ' row per document carries both sums, ordered by date. The 41.1 query has no VAT
                ' column, so its rows get a PVN of 0. The same reader variable serves all three
                ' queries, and each reader is read to the end and closed before the command text
                ' is replaced and executed again.
                Dim DR As VistaDBDataReader = cmdReadToVDB.ExecuteReader

200:            VatGrid.Rows.Clear()
210:            Label3.Text = ""

220:            While DR.Read

                    'Iegūst visus rādītājus ar 11.pozīciju
230:                VatGrid.Rows.Add()

240:                VatGrid.Cells(VatGrid.Rows.Count - 1, "1").Value = CStr(DR.Item("Uzvards")) & " " & CStr(DR.Item("Vards"))
250:                VatGrid.Cells(VatGrid.Rows.Count - 1, "2").Value = CStr(DR.Item("Pvn"))
260:                VatGrid.Cells(VatGrid.Rows.Count - 1, "Summa").Value = CDec(DR.Item("Suma"))
270:                VatGrid.Cells(VatGrid.Rows.Count - 1, "PVN").Value = CDec(DR.Item("PVNSuma"))
290:                VatGrid.Cells(VatGrid.Rows.Count - 1, "7").Value = CStr(DR.Item("DokSerija")) & " " & CStr(DR.Item("DokNumurs"))
310:                VatGrid.Cells(VatGrid.Rows.Count - 1, "8").Value = CDate(DR.Item("DokDatums"))
320:                VatGrid.Cells(VatGrid.Rows.Count - 1, "3").Value = "41"
321:                VatGrid.Cells(VatGrid.Rows.Count - 1, "6").Value = "1"
322:                VatGrid.Cells(VatGrid.Rows.Count - 1, "PersonalID").Value = CInt(DR.Item("DokKlientsID"))
323:
                End While

325:            DR.Close()


                'Iegūst visus rādītājus ar 12.1 pozīciju
330:            isql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, " & _
                       "DokTips, DokNosaukums, IIF(PVNRezims IN (121), Summa, 0) AS Summ, " & _
                       "IIF(PVNRezims IN (221), Summa, 0) AS PVNSumma " & _
                        "FROM Hrono, HronoGram, Klients " & _
                        "WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & sqlDat & _
                        "AND DokKlientsID = KlientsID AND PVNRezims IN (121,221)"

331:            isql = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, " & _
                         "DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, " & _
                         "DokTips, DokNosaukums " & _
                         "FROM (" & isql & ") " & _
                         "GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, " & _
                         "DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"

332:            cmdReadToVDB.CommandText = isql
333:            DR = cmdReadToVDB.ExecuteReader

335:            Label3.Text = ""

336:            While DR.Read

                    'Iegūst visus rādītājus ar 12.1 pozīciju

337:                VatGrid.Rows.Add()

338:                VatGrid.Cells(VatGrid.Rows.Count - 1, "1").Value = CStr(DR.Item("Uzvards")) & " " & CStr(DR.Item("Vards"))
339:                VatGrid.Cells(VatGrid.Rows.Count - 1, "2").Value = CStr(DR.Item("Pvn"))
340:                VatGrid.Cells(VatGrid.Rows.Count - 1, "Summa").Value = CDec(DR.Item("Suma"))
341:                VatGrid.Cells(VatGrid.Rows.Count - 1, "PVN").Value = CDec(DR.Item("PVNSuma"))
342:                VatGrid.Cells(VatGrid.Rows.Count - 1, "7").Value = CStr(DR.Item("DokSerija")) & " " & CStr(DR.Item("DokNumurs"))
343:                VatGrid.Cells(VatGrid.Rows.Count - 1, "8").Value = CDate(DR.Item("DokDatums"))
344:                VatGrid.Cells(VatGrid.Rows.Count - 1, "3").Value = "42.1"
345:                VatGrid.Cells(VatGrid.Rows.Count - 1, "6").Value = "1"
346:                VatGrid.Cells(VatGrid.Rows.Count - 1, "PersonalID").Value = CInt(DR.Item("DokKlientsID"))
347:
                End While

348:            DR.Close()

                'Iegūst rādītājus ar 11.1 pozīciju
350:            isql = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, " & _
                       "DokTips, DokNosaukums, IIF(PVNRezims IN (111), Summa, 0) AS Summ " & _
                       "FROM Hrono, HronoGram, Klients " & _
                       "WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & sqlDat & _
                       "AND DokKlientsID = KlientsID AND PVNRezims IN (111)"

360:            isql = "SELECT SUM(Summ) AS Suma, " & _
                         "DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, " & _
                         "DokTips, DokNosaukums " & _
                         "FROM (" & isql & ") " & _
                         "GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, " & _
                         "DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"

370:            cmdReadToVDB.CommandText = isql
380:            DR = cmdReadToVDB.ExecuteReader

390:            Label3.Text = ""

400:            While DR.Read

                    'Iegūst rādītājus ar 11.1 pozīciju

410:                VatGrid.Rows.Add()

420:                VatGrid.Cells(VatGrid.Rows.Count - 1, "1").Value = CStr(DR.Item("Uzvards")) & " " & CStr(DR.Item("Vards"))
430:                VatGrid.Cells(VatGrid.Rows.Count - 1, "2").Value = CStr(DR.Item("Pvn"))
440:                VatGrid.Cells(VatGrid.Rows.Count - 1, "Summa").Value = CDec(DR.Item("Suma"))
450:                VatGrid.Cells(VatGrid.Rows.Count - 1, "PVN").Value = 0D
460:                VatGrid.Cells(VatGrid.Rows.Count - 1, "7").Value = CStr(DR.Item("DokSerija")) & " " & CStr(DR.Item("DokNumurs"))
470:                VatGrid.Cells(VatGrid.Rows.Count - 1, "8").Value = CDate(DR.Item("DokDatums"))
480:                VatGrid.Cells(VatGrid.Rows.Count - 1, "3").Value = "41.1"
491:                VatGrid.Cells(VatGrid.Rows.Count - 1, "6").Value = "1"
502:                VatGrid.Cells(VatGrid.Rows.Count - 1, "PersonalID").Value = CInt(DR.Item("DokKlientsID"))
510:
                End While

520:            DR.Close()
530:
            End Using
540:
        End Using

        ' aa is the threshold taken from TextBox4. Non-numeric text falls back to Val, so "150abc"
        ' gives 150 and "abc" gives 0, and that value is also written to Text1.
        Dim aa As Decimal
2400:   If IsNumeric(TextBox4.Text) Then
2410:       aa = CDec(TextBox4.Text)
2420:
        Else
2430:       aa = Val(TextBox4.Text)
2440:       Text1.Text = Val(TextBox4.Text)
2450:
        End If

2455:   'Pasūtijumi: Apkopo izjimas izmaksas virs ....
2460:   If CheckBox4.CheckState = CheckState.Checked Then

2480:       If VatGrid.Rows.Count > 0 Then

2490:           For n = 0 To VatGrid.Rows.Count - 1
2500:               If CStr(VatGrid.Cells(n, "3").Value) = "41.1" Then
2501:                   Continue For
                    ElseIf CStr(VatGrid.Cells(n, "6").Value) = "V" Then
2502:                   Continue For
                    ElseIf CInt(VatGrid.Cells(n, "PersonalID").Value) < 0 Then
2503:                   Continue For
                    Else

2510:                   nn = 0 : n1 = 0

2520:                   SumAcn = CInt((VatGrid.Cells(n, "PersonalID").Value))

2540:                   Vards = CStr(VatGrid.Cells(n, "1").Value)
2550:                   Kods = CStr(VatGrid.Cells(n, "2").Value)

2560:                   For m = n To VatGrid.Rows.Count - 1 Step 1
2570:                       If CStr(VatGrid.Cells(m, "3").Value) = "41.1" Then
2571:                           Continue For
                            ElseIf CStr(VatGrid.Cells(m, "6").Value) = "V" Then
2572:                           Continue For
                            ElseIf CDec(VatGrid.Cells(m, "Summa").Value) >= aa Then
2573:                           Continue For
                            ElseIf CInt(VatGrid.Cells(m, "PersonalID").Value) < 0 Then
2574:                           Continue For
                            Else
2580:                           If SumAcn = CInt((VatGrid.Cells(m, "PersonalID").Value)) Then
2590:                               nn = nn + CDec(VatGrid.Cells(m, "Summa").Value) 'S
2591:                               n1 = n1 + CDec(VatGrid.Cells(m, "PVN").Value) 'PVN
2600:
                                End If
2610:
                            End If
2620:
                        Next

2630:                   If nn >= aa AndAlso nn <> 0 Then
2631:                       For m = n To VatGrid.Rows.Count - 1
2632:                           If CStr(VatGrid.Cells(m, "3").Value) = "41.1" Then
2633:                               Continue For
                                ElseIf CStr(VatGrid.Cells(m, "6").Value) = "V" Then
2634:                               Continue For
                                ElseIf CDec(VatGrid.Cells(m, "Summa").Value) >= aa Then
2635:                               Continue For
                                ElseIf CInt(VatGrid.Cells(m, "PersonalID").Value) < 0 Then
2636:                               Continue For
                                Else
2637:                               If SumAcn = CInt((VatGrid.Cells(m, "PersonalID").Value)) Then
2638:                                   VatGrid.Cells(m, "PersonalID").Value = -2
2639:
                                    End If
2640:
                                End If
2641:
                            Next

2642:                       VatGrid.Rows.Add()

2643:                       VatGrid.Cells(VatGrid.Rows.Count - 1, "PersonalID").Value = SumAcn
2644:                       VatGrid.Cells(VatGrid.Rows.Count - 1, "1").Value = Vards
2650:                       VatGrid.Cells(VatGrid.Rows.Count - 1, "2").Value = Kods
2660:                       VatGrid.Cells(VatGrid.Rows.Count - 1, "Summa").Value = nn
2670:                       VatGrid.Cells(VatGrid.Rows.Count - 1, "PVN").Value = n1
2681:                       VatGrid.Cells(VatGrid.Rows.Count - 1, "6").Value = "V"

3000:
                        End If

3010:
                    End If
3020:
                Next

3050:           For mm As Integer = VatGrid.Rows.Count - 1 To 0 Step -1

3060:               If CInt(VatGrid.Cells(mm, "PersonalID").Value) = -2 Then
3070:                   VatGrid.Rows.RemoveAt(mm)
3080:
                    End If

3090:
                Next

3400:
            End If

        End If

        'Pasūtijumi: Apkopo izjimas izmaksas zem ....
3410:   If CheckBox3.Checked Then

3420:       If VatGrid.Rows.Count > 0 Then

                ' The reset is needed because the per-client pass leaves its last totals in nn and
                ' n1. The first loop sums every row below aa that is not 41.1 or "V". The second
                ' loop removes the same rows, walking backwards so RemoveAt does not shift rows
                ' still to be checked. The "T" row is added only when something was summed. A row
                ' exactly equal to aa is caught neither here nor by the "X" pass, so it stays.
                nn = 0 : n1 = 0

3490:           For mm As Integer = 0 To VatGrid.Rows.Count - 1 Step 1

3500:               If CDec(VatGrid.Cells(mm, "Summa").Value) < aa Then

3501:                   If CStr(VatGrid.Cells(mm, "3").Value) = "41.1" Then
3502:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "6").Value) = "V" Then
3503:                       Continue For
                        Else
3510:                       nn = nn + CDec(VatGrid.Cells(mm, "Summa").Value)
3520:                       n1 = n1 + CDec(VatGrid.Cells(mm, "PVN").Value)
3530:
                        End If

3531:
                    End If

3540:
                Next

3550:           For mm As Integer = VatGrid.Rows.Count - 1 To 0 Step -1
3560:               If CDec(VatGrid.Cells(mm, "Summa").Value) < aa Then
3561:                   If CStr(VatGrid.Cells(mm, "3").Value) = "41.1" Then
3562:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "6").Value) = "V" Then
3563:                       Continue For
                        Else
3570:                       VatGrid.Rows.RemoveAt(mm)
3571:
                        End If
3580:
                    End If
3590:
                Next

3600:           If nn <> 0 Or n1 <> 0 Then
3610:               VatGrid.Rows.Add()

3630:               VatGrid.Cells(VatGrid.Rows.Count - 1, "Summa").Value = nn
3640:               VatGrid.Cells(VatGrid.Rows.Count - 1, "PVN").Value = n1
3641:               VatGrid.Cells(VatGrid.Rows.Count - 1, "6").Value = "T"
3650:
                End If

3660:
            End If

3670:
        End If

        'Pasūtijumi: Apkopo izjimas izmaksas virs ....
3710:   If CheckBox5.Checked Then

3720:       If VatGrid.Rows.Count > 0 Then

3780:           nn = 0 : n1 = 0

3790:           For mm As Integer = 0 To VatGrid.Rows.Count - 1 Step 1

3800:               If CDec(VatGrid.Cells(mm, "Summa").Value) > aa Then

3801:                   If CStr(VatGrid.Cells(mm, "3").Value) = "41.1" Then
3802:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "6").Value) = "V" Then
3803:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "6").Value) = "T" Then
3804:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "2").Value) <> "" Then
3805:                       Continue For
                        Else
3810:                       nn = nn + CDec(VatGrid.Cells(mm, "Summa").Value)
3820:                       n1 = n1 + CDec(VatGrid.Cells(mm, "PVN").Value)
3830:
                        End If

3831:
                    End If

3840:
                Next

3850:           For mm As Integer = VatGrid.Rows.Count - 1 To 0 Step -1
3860:               If CDec(VatGrid.Cells(mm, "Summa").Value) > aa Then
3861:                   If CStr(VatGrid.Cells(mm, "3").Value) = "41.1" Then
3862:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "6").Value) = "V" Then
3863:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "6").Value) = "T" Then
3864:                       Continue For
                        ElseIf CStr(VatGrid.Cells(mm, "2").Value) <> "" Then
3865:                       Continue For
                        Else
3870:                       VatGrid.Rows.RemoveAt(mm)
3871:
                        End If
3880:
                    End If
3890:
                Next

3900:           If nn <> 0 Or n1 <> 0 Then
3910:               VatGrid.Rows.Add()

3930:               VatGrid.Cells(VatGrid.Rows.Count - 1, "Summa").Value = nn
3940:               VatGrid.Cells(VatGrid.Rows.Count - 1, "PVN").Value = n1
3941:               VatGrid.Cells(VatGrid.Rows.Count - 1, "6").Value = "X"
3950:
                End If

3960:
            End If

3970:
        End If

4080:   VatGrid.Cols("1").AutoWidth()
4090:   VatGrid.Cols("2").AutoWidth()
4110:   VatGrid.Cols("Summa").AutoWidth()
4120:   VatGrid.Cols("PVN").AutoWidth()
4130:   VatGrid.Cols("7").AutoWidth()
4140:   VatGrid.Cols("8").AutoWidth()
4150:   VatGrid.Rows.AutoHeight()

4170:   Me.Cursor = Cursors.Default

9560:   Exit Sub
' Reached on any runtime error after On Error GoTo. The wait cursor set before the queries is
' restored first.
NoNoris:
9580:   Me.Cursor = Cursors.Default
9590:
        Dim MyProcName As String = "frmpvn08"
        Dim ProcName As String = "AprekinatPVN1III"
        ' Erl returns the numeric label of the last labelled line that ran, which is why most
        ' statements carry labels.
        Dim Linenum As String = Erl()
        Dim ErrNum As String = Err.Number
        ' Kluda receives the module and procedure names, the failing label, and the number, source
        ' and description from Err.
        Kluda(MyProcName, ProcName, Linenum, ErrNum, Err.Source, Err.Description)
    End Sub
#End Region


End Class
