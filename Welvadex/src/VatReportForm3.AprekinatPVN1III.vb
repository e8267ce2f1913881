' Fills two grids of a VAT declaration form from a VistaDB database for the year in ComboBox1 and
' the month, quarter or half-year picked in ComboBox2. AprekinatPVN1III loads per-document totals
' into PersonalLinesGrid from two queries and then applies the threshold typed in TextBox4. With
' Check1 checked, a client's small documents that together reach the threshold collapse into one
' row marked V. Whatever still stays below the threshold is folded into a single total row marked
' T. AprekinatPVN2 loads per-partner sums for two other VAT regimes into IGridPVN2. Both methods
' build the same date filter, open their own connection and pass failures, with the failing line
' label, to Kluda.
Imports VistaDB.Provider
Imports System.Data.SqlClient

Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, AprekinatPVN1III first merges a client's below-threshold rows into one V row
    ''' before the remaining small rows are totalled; when unchecked, only the total step runs.
    ''' </summary>
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Column keys as used here: "1" partner name, "2" Pvn code, "Summa" and "PVN" amounts, "7"
    ''' series and number, "8" document date, "3" source marker ("41.1" for the second query, "1"
    ''' otherwise), "6" row kind ("1" loaded, "V" merged, "T" total), and "PersonalID" client id,
    ''' where -2 flags a row for deletion.
    ''' </summary>
    Friend WithEvents PersonalLinesGrid As TenTec.Windows.iGridLib.iGrid
    ''' <summary>
    ''' Holds the threshold; AprekinatPVN1III reads it with Val, so non-numeric text becomes 0, and
    ''' writes it back formatted with at most two decimals.
    ''' </summary>
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled row by row by AprekinatPVN2, which writes into the last row after each call to
    ''' PVN2_rindinas_pievienosana, so it relies on that call having appended a row.
    ''' </summary>
    Friend WithEvents IGridPVN2 As TenTec.Windows.iGridLib.iGrid

#Region "A- PVN deklarācijas  41.1, 41.3, 41.4, 41.5, 41.6, 41.7 daļas sastādīšana"

#Region "41,1 - Taxpayer's aggregated data relating to taxable supplies of goods and services"

    'Sastāda iepirkumu tabulu  41.1
    Private Sub AprekinatPVN1III()
10:     On Error GoTo ErrorHandler

20:     Dim SqlCmdStr As String
21:     Dim SQL_WHERE_DATUMI As String = ""
        ' One reader variable serves both queries; the first reader is closed before the second
        ' ExecuteReader runs on the same command.
        Dim DR As VistaDB.Provider.VistaDBDataReader

        ' Accumulators shared by the per-client merge and by the final total, so each use resets
        ' them to 0 first.
        Dim Kopsumma, Kopsumma_PVN As Decimal
        Dim I, J As Integer
25:     Dim IrMetaKlients As String = "1" 'darījuma partneris reģistrēts PVN maksātāju reģistra

        'izveido savienojumu ar datubāzi
30:     Using cnnMekletSazina As VistaDB.Provider.VistaDBConnection = New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using komSazina As New VistaDB.Provider.VistaDBCommand("", cnnMekletSazina)

41:             cnnMekletSazina.Open()

50:             Cursor = Cursors.WaitCursor

                ' Val ignores trailing non-digits and turns non-numeric text into 0, so Gads is
                ' always a whole-number string that goes straight into the date literals.
                Dim Gads As String = Val(ComboBox1.Text).ToString("0")

70:             Select Case ComboBox2.SelectedIndex
                    ' Indexes 0 to 11 are months: index + 1 is the month number, formatted with
                    ' two digits.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + (ComboBox2.SelectedIndex + 1).ToString("00") + "-01T00:00:00' "
                        ' DateSerial with day 0 gives the last day of the month before the one
                        ' passed, and the month passed is index + 2, so the result is the last day
                        ' of the chosen month. For index 1 in a leap year this is DateSerial(year,
                        ' 3, 0), whose day is 29; for index 11, month 13 rolls into the next year
                        ' and day 0 gives 31.
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + (ComboBox2.SelectedIndex + 1).ToString("00") + "-" + DateSerial(Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") + "T23:59:59' "
                    ' Indexes 12 to 15 are the four calendar quarters, with fixed start and end
                    ' days.
                    Case 12
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "01-01T00:00:00' "
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "03-31T23:59:59' "
                    Case 13
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "04-01T00:00:00' "
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "06-30T23:59:59' "
                    Case 14
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "07-01T00:00:00' "
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "09-30T23:59:59' "
                    Case 15
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "10-01T00:00:00' "
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "12-31T23:59:59' "
                    ' Indexes 16 and 17 are the first and second half of the year.
                    Case 16
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "01-01T00:00:00' "
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "06-30T23:59:59' "
                    Case 17
                        SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "07-01T00:00:00' "
                        SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "12-31T23:59:59' "
                    Case Else
                        ' SQL_WHERE_DATUMI stays empty, so the method stops after the message
                        ' instead of running the queries below with no date bound.
                        MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' The normal path resets the cursor only at the end, so this early exit
                        ' has to reset it too; the Using blocks still dispose the command and the
                        ' connection.
                        Cursor = Cursors.Default
                        Exit Sub
                End Select

                'aprēķina apgrozījumu, kas pilnībā vai daļēji ir nodokļa objekts
131:            SqlCmdStr = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, IIF(PVNRezims IN (110, 120,131), Summa, 0) AS Summ, IIF(PVNRezims IN (210, 220), Summa, 0) AS PVNSumma FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " + SQL_WHERE_DATUMI + "AND DokKlientsID = KlientsID AND PVNRezims IN (110,120,131,210,220)"
140:            SqlCmdStr = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" + SqlCmdStr + ") GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"
150:            komSazina.CommandText = SqlCmdStr

160:            DR = komSazina.ExecuteReader

                'Sastāda tabulu
200:            PersonalLinesGrid.Rows.Clear()
210:            Label3.Text = ""

220:            While DR.Read
230:                PersonalLinesGrid.Rows.Add()
240:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "1").Value = DR("Uzvards") & " " & DR("Vards")
250:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "2").Value = DR("Pvn")
260:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "Summa").Value = DR("Suma")
270:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PVN").Value = DR("PVNSuma")
290:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "7").Value = DR("DokSerija") & " " & DR("DokNumurs")
310:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "8").Value = DR("DokDatums")
320:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "3").Value = IrMetaKlients
321:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "6").Value = "1"
322:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PersonalID").Value = DR("DokKlientsID")
                End While
340:            DR.Close()

                'sastāda galda daļu 41.2
350:            SqlCmdStr = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums, IIF(PVNRezims IN (111), Summa, 0) AS Summ FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " + SQL_WHERE_DATUMI + "AND DokKlientsID = KlientsID AND PVNRezims IN (111)"
360:            SqlCmdStr = "SELECT SUM(Summ) AS Suma, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums FROM (" + SqlCmdStr + ") GROUP BY HronoID, DokDatums, Uzvards, Vards, DokKlientsID, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums ORDER BY DokDatums"
370:            komSazina.CommandText = SqlCmdStr
380:            DR = komSazina.ExecuteReader

390:            Label3.Text = ""

400:            While DR.Read
410:                PersonalLinesGrid.Rows.Add()
420:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "1").Value = DR("Uzvards") & " " & DR("Vards")
430:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "2").Value = DR("Pvn")
440:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "Summa").Value = DR("Suma")
450:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PVN").Value = 0
460:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "7").Value = DR("DokSerija") & " " & DR("DokNumurs")
470:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "8").Value = DR("DokDatums")
480:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "3").Value = "41.1"
491:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "6").Value = "1"

502:                PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PersonalID").Value = DR("DokKlientsID")
                End While
520:            DR.Close()

            End Using
        End Using

        'Nosaka robežvērtību.
        Dim Robezvertiba As Decimal
620:    Robezvertiba = Val(TextBox4.Text)

621:    TextBox4.Text = Robezvertiba.ToString("0.##")

        ' ************************************************************************
        ' Groups Kopsumma no lielajiem izmantojot darījuma partneri
2460:   If (Check1.CheckState = CheckState.Checked) Then
2470:       If PersonalLinesGrid.Rows.Count > 0 Then

                ' Client id of the anchor row I. Every later row with the same PersonalID is
                ' summed against it.
                Dim Ir As Integer
                ' The anchor's name and Pvn are copied onto the merged V row, which has no
                ' document columns.
                Dim ClientPVNNumurs As String
                Dim ClientNosaukums As String

2490:           For I = 0 To PersonalLinesGrid.Rows.Count - 1

                    ' ***********************************************************
                    ' Pārbauda
2500:               If PersonalLinesGrid.Cells(I, "3").Value = "41.1" Then Continue For
2501:               If PersonalLinesGrid.Cells(I, "6").Value = "V" Then Continue For
2502:               If PersonalLinesGrid.Cells(I, "PersonalID").Value < 0 Then Continue For

2510:               Kopsumma = 0
                    ' Reset for each anchor so each client's sum starts from zero. Example:
                    ' threshold 1000 and a client with rows 300, 400, 500 and 1200. The 1200 row
                    ' is skipped as already large, Kopsumma becomes 1200, and the three small rows
                    ' are flagged -2. A V row of 1200 is appended, and the flagged rows are
                    ' removed after the loop.
                    Kopsumma_PVN = 0

                    ' Nosaka Partneris
2520:               Ir = PersonalLinesGrid.Cells(I, "PersonalID").Value

                    ' Nosaka Nosaukums
2540:               ClientNosaukums = PersonalLinesGrid.Cells(I, "1").Value

                    ' Nosaka PVNNr
2550:               ClientPVNNumurs = PersonalLinesGrid.Cells(I, "2").Value


                    ' ***********************************************************
                    ' Dabū ierakstus saistībā ar to pašu klientu
2560:               For J = I To PersonalLinesGrid.Rows.Count - 1

                        ' Pārbauda
2570:                   If PersonalLinesGrid.Cells(J, "3").Value = "41.1" Then Continue For
2571:                   If PersonalLinesGrid.Cells(J, "6").Value = "V" Then Continue For
2572:                   If PersonalLinesGrid.Cells(J, "Summa").Value >= Robezvertiba Then Continue For
2573:                   If PersonalLinesGrid.Cells(J, "PersonalID").Value < 0 Then Continue For

2580:                   If Ir = PersonalLinesGrid.Cells(J, "PersonalID").Value Then

                            ' Pievieno vërtîbas
2590:                       Kopsumma += PersonalLinesGrid.Cells(J, "Summa").Value
2591:                       Kopsumma_PVN += PersonalLinesGrid.Cells(J, "PVN").Value

                        End If

                    Next

                    ' Ja kopsumma ir lielāka par robežvērtību,
                    ' pievieno rindu, un atzīmē visas redzamās pirmkodā
                    ' rindas atzīmētas kā V tas nozīmē - Vieno rindu
2630:               If Kopsumma >= Robezvertiba AndAlso Kopsumma <> 0 Then

                        ' Atzīmē visas bažīgās rindas relizēt vienu rindu
2631:                   For J = I To PersonalLinesGrid.Rows.Count - 1

2632:                       If PersonalLinesGrid.Cells(J, "3").Value = "41.1" Then Continue For
2633:                       If PersonalLinesGrid.Cells(J, "6").Value = "V" Then Continue For
2634:                       If PersonalLinesGrid.Cells(J, "Summa").Value >= Robezvertiba Then Continue For
2635:                       If PersonalLinesGrid.Cells(J, "PersonalID").Value < 0 Then Continue For

2637:                       If Ir = PersonalLinesGrid.Cells(J, "PersonalID").Value Then
                                ' Ir nepieciešamas rindas šeit.
2638:                           PersonalLinesGrid.Cells(J, "PersonalID").Value = -2 ' Lai aizmutu.
                            End If
                        Next

2642:                   PersonalLinesGrid.Rows.Add()
2643:                   PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PersonalID").Value = Ir
2644:                   PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "1").Value = ClientNosaukums
2650:                   PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "2").Value = ClientPVNNumurs
2660:                   PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "Summa").Value = Kopsumma
2670:                   PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PVN").Value = Kopsumma_PVN

2681:                   PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "6").Value = "V"

                    End If
                Next

3050:           For J = PersonalLinesGrid.Rows.Count - 1 To 0 Step -1
3060:               If CInt(PersonalLinesGrid.Cells(J, "PersonalID").Value) = -2 Then
3070:                   PersonalLinesGrid.Rows.RemoveAt(J)
                    End If
                Next
            End If
        End If

4470:       Kopsumma = 0
            ' Reused for the grand total of rows still below the threshold. 41.1 rows and V rows
            ' are left out and stay as they are. Example: threshold 1000 with rows of 200 and 300
            ' from different clients and one of 1500. The 200 and 300 rows are removed and a T row
            ' of 500 is appended, while the 1500 row stays.
            Kopsumma_PVN = 0

4480:       If PersonalLinesGrid.Rows.Count > 0 Then

4490:           For I = 0 To PersonalLinesGrid.Rows.Count - 1
5000:               If PersonalLinesGrid.Cells(I, "Summa").Value < Robezvertiba Then
5001:                   If PersonalLinesGrid.Cells(I, "3").Value = "41.1" Then Continue For
5002:                   If PersonalLinesGrid.Cells(I, "6").Value = "V" Then Continue For
5010:                   Kopsumma += PersonalLinesGrid.Cells(I, "Summa").Value
5020:                   Kopsumma_PVN += PersonalLinesGrid.Cells(I, "PVN").Value

                    End If
                Next

5050:           For I = PersonalLinesGrid.Rows.Count - 1 To 0 Step -1
5060:               If PersonalLinesGrid.Cells(I, "Summa").Value < Robezvertiba Then
5061:                   If PersonalLinesGrid.Cells(I, "3").Value = "41.1" Then Continue For
5062:                   If PersonalLinesGrid.Cells(I, "6").Value = "V" Then Continue For
5070:                   PersonalLinesGrid.Rows.RemoveAt(I)
                    End If
                Next

6000:           If Kopsumma <> 0 Or Kopsumma_PVN <> 0 Then

6010:               PersonalLinesGrid.Rows.Add()

6030:               PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "Summa").Value = Kopsumma
6040:               PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PVN").Value = Kopsumma_PVN
6041:               PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "6").Value = "T"
                End If

            End If
        ' Beidzas Groups Operācijai

6080:   PersonalLinesGrid.Cols("1").AutoWidth()
6090:   PersonalLinesGrid.Cols("2").AutoWidth()
7010:   PersonalLinesGrid.Cols("Summa").AutoWidth()
7020:   PersonalLinesGrid.Cols("PVN").AutoWidth()
7030:   PersonalLinesGrid.Cols("7").AutoWidth()
7040:   PersonalLinesGrid.Cols("8").AutoWidth()

7050:   PersonalLinesGrid.Rows.AutoHeight()
7070:   Cursor = Cursors.Default
9560:   Exit Sub

' Erl returns the numeric label of the statement that failed, which is why the statements carry
' labels. With no Resume, the method ends after the cursor is restored and the error is reported.
ErrorHandler:
9580:   Cursor = Cursors.Default
9590:   Kluda(Me.Name, "AprekinatPVN1III", Erl(), CStr(Err.Number), Err.Source, Err.Description)

    End Sub

#End Region


#Region "41,4 - Taxpayer's data relating to small societies acting in accordance with the Value Added Tax Law"

    ''' <summary>
    ''' Fills IGridPVN2 with one row per partner name and Pvn code for documents with PVNRezims 132
    ''' or 140 in the chosen period. It uses the same date filter as AprekinatPVN1III and applies no
    ''' threshold.
    ''' </summary>
    Private Sub AprekinatPVN2()
10:     On Error GoTo ErrorHandler

        ' A single reader; it is closed after the loop, before the Using blocks dispose the
        ' command and the connection.
        Dim DR As VistaDB.Provider.VistaDBDataReader
22:     Dim SQL_WHERE_DATUMI As String = ""

        'izveido savienojumu ar datubāzi
30:     Using cnnMekletSazina As VistaDB.Provider.VistaDBConnection = New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using komSazina As New VistaDB.Provider.VistaDBCommand("", cnnMekletSazina)

33:             cnnMekletSazina.Open()

50:             Cursor = Cursors.WaitCursor

60:             IGridPVN2.Rows.Clear()
61:             Label3.Text = ""

                ' Same conversion as in AprekinatPVN1III: non-numeric year text becomes "0".
                Dim Gads As String = Val(ComboBox1.Text).ToString("0")

100:            Select Case ComboBox2.SelectedIndex
                    ' Months again; the end day comes from DateSerial with day 0 on the following
                    ' month, so leap-year February ends on 29.
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
110:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + (ComboBox2.SelectedIndex + 1).ToString("00") + "-01T00:00:00' "
120:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + (ComboBox2.SelectedIndex + 1).ToString("00") + "-" + DateSerial(Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") + "T23:59:59' "
                    ' Indexes 12 to 15 map to the calendar quarters, the same as in
                    ' AprekinatPVN1III.
                    Case 12
150:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "01-01T00:00:00' "
160:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "03-31T23:59:59' "
                    Case 13
180:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "04-01T00:00:00' "
190:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "06-30T23:59:59' "
                    Case 14
210:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "07-01T00:00:00' "
220:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "09-30T23:59:59' "
                    Case 15
240:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "10-01T00:00:00' "
250:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "12-31T23:59:59' "
                    ' Indexes 16 and 17 are the two half-years.
                    Case 16
270:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "01-01T00:00:00' "
280:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "06-30T23:59:59' "
                    Case 17
300:                    SQL_WHERE_DATUMI = " AND DokDatums >= '" + Gads + "-" + "07-01T00:00:00' "
310:                    SQL_WHERE_DATUMI += " AND DokDatums <= '" + Gads + "-" + "12-31T23:59:59' "
                    ' Any other index, including -1 when nothing is selected, shows the message
                    ' and leaves the grid already cleared above.
                    Case Else
330:                    MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' Restored here because the normal path resets the cursor only after the
                        ' grid is filled.
                        Cursor = Cursors.Default
                        Exit Sub
                End Select

                ' Base query: matching documents joined to their lines and to the partner,
                ' filtered by period and regime.
                Dim SQL_Beigas As String
                ' Wraps the base query in an ordering that the grouping query sorts again, so this
                ' step does not change the result.
                Dim SQL_Beigas_Apkopojums As String
                ' Groups by Pvn and partner name rather than by client id, so two clients with the
                ' same name and Pvn code share one summed row.
                Dim SQL_Beigas_Grupesana As String

360:            SQL_Beigas = "SELECT Pvn, Uzvards, Vards, DokDatums, DokNosaukums, DokNumurs, Summa FROM Hrono, Hronogram, Klients WHERE Hrono.HronoID = Hronogram.HronoID AND DokKlientsID = KlientsID AND Kontets = 1 " + SQL_WHERE_DATUMI + "AND PVNRezims IN (132,140) "
370:            SQL_Beigas_Apkopojums = "Select * From (" + SQL_Beigas + ") ORDER BY Uzvards, Vards, Pvn"
380:            SQL_Beigas_Grupesana = "Select PVN, Uzvards, Vards, SUM(Summa) AS Summa From (" + SQL_Beigas_Apkopojums + ") GROUP BY PVN, Uzvards, Vards ORDER BY Uzvards, Vards, Pvn"
                ' The Pvn text is split into a two-character country code and the rest. With fewer
                ' than two characters neither cell is filled, and with exactly two only the
                ' country code is. A null Pvn reads as empty text, so neither cell is filled.
                Dim Summa As Decimal

620:            komSazina.CommandText = SQL_Beigas_Grupesana

630:            DR = komSazina.ExecuteReader

640:            While DR.Read
730:                PVN2_rindinas_pievienosana()

740:                IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Klients").Value = DR("Uzvards") & " " & DR("Vards")
749:                If DR("PVN").ToString().Length >= 2 Then
750:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "ValstsKods").Value = DR("PVN").ToString().Substring(0, 2)
                    End If

752:                If DR("PVN").ToString().Length > 2 Then
760:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "PVNNr").Value = DR("PVN").ToString().Substring(2)
                    End If

780:                Summa = DR("Summa")

870:                IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Summa").Value = Summa
890:                IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "K").Value = ""


                End While
1010:           DR.Close()

            End Using
        End Using

4090:   IGridPVN2.Cols.AutoWidth()
4150:   IGridPVN2.Rows.AutoHeight()

4170:   Cursor = Cursors.Default
9560:   Exit Sub

' As in AprekinatPVN1III, Erl gives the failing line label, and the method ends after reporting
' without retrying.
ErrorHandler:
9580:   Cursor = Cursors.Default
9590:   Kluda(Me.Name, "AprekinatPVN2", Erl(), CStr(Err.Number), Err.Source, Err.Description)

    End Sub

#End Region


#End Region

End Class
