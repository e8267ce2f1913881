' Sums amounts per client for a chosen period, taken from a year in ComboBox1 and a month, quarter
' or half-year picked by index in ComboBox2. AprekinatPVN2 turns that period into a date filter,
' runs a grouped query and fills IGridPVN2 with one row per PVN value and client. AprekinatSqlPVN2
' builds a matching filter on another date column and returns a query, without running it, that
' nets signed amounts from four report kinds. Both methods read only the current state of the two
' combo boxes and report failures through Kluda.
Imports VB = Microsoft.VisualBasic

Partial Class VatInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AprekinatPVN2 fills this grid and addresses its columns by the keys Klients, ValstsKods,
    ''' PVNNr, Summa and K, so those keys must exist.
    ''' </summary>
    Friend WithEvents IGridPVN2 As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' Selects records with Kontets = 1 and PVNRezims 132 or 140, joins them to their client and
    ''' sums Summa per PVN value and name. Each result goes into the last grid row after
    ''' PVN2_rindinas_pievienosana, so that call must leave the row to fill last. When PVN has at
    ''' least two characters, the first two go to ValstsKods, and any remainder goes to PVNNr. The
    ''' grid and Label3 are cleared first, so each call replaces the previous result.
    ''' </summary>
    Private Sub AprekinatPVN2()
10:         On Error GoTo ERRHAND
20:         Dim tmpSQL As String = ""
21:         Dim tmpSQL1 As String = ""
22:         Dim tmpSQL2 As String = ""
25:         Dim tmpSQL3 As String = ""
27:         Dim Summa As Decimal
        ' Val reads the leading number of the text, so "2024" stays "2024" and text without
        ' leading digits becomes "0". This string is pasted straight into the date literals.
        Dim Gads As String = VB.Val(ComboBox1.Text).ToString()
30:         Dim cnnPVN As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
        ' Using disposes the connection on every exit from the block, including the early Exit Sub
        ' in Case Else.
        Using cnnPVN
31:             Dim cmdPVN As New VistaDB.Provider.VistaDBCommand("", cnnPVN)
            Using cmdPVN
32:                 Dim rdrPVN As VistaDB.Provider.VistaDBDataReader
33:                 cnnPVN.Open()
50:                 Me.Cursor = Cursors.WaitCursor
60:                 IGridPVN2.Rows.Clear()
61:                 Label3.Text = ""
100:                Select Case ComboBox2.SelectedIndex
                    ' Indexes 0 to 11 are months, month = index + 1. Day 0 of the following month
                    ' rolls back to this month's last day: index 1 in 2024 gives DateSerial(2024,
                    ' 3, 0) = 29 February, so the range is 2024-02-01T00:00:00 to
                    ' 2024-02-29T23:59:59. For index 11, month 13 rolls into January of the next
                    ' year, and day 0 gives 31 December.
                    Case 0 To 11
110:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
120:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(VB.Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "T23:59:59' "
140:
                    ' Indexes 12 to 15 are quarters, and both end days are included.
                    Case 12
150:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
160:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-03-31T23:59:59' "
170:
                    Case 13
180:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-04-01T00:00:00' "
190:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "
200:
                    Case 14
210:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
220:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-09-30T23:59:59' "
230:
                    Case 15
240:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-10-01T00:00:00' "
250:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
260:
                    ' Indexes 16 and 17 are the two half-years.
                    Case 16
270:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
280:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "
290:
                    Case 17
300:                        tmpSQL2 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
310:                        tmpSQL2 = tmpSQL2 & " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
320:
                    ' Any other index, including -1 when nothing is selected, shows the index and
                    ' leaves without querying.
                    Case Else
330:                        MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' This exit bypasses ERRHAND, so the wait cursor must be reset here.
                        Me.Cursor = Cursors.Default
                        Exit Sub
340:
                End Select
350:

360:                tmpSQL = "SELECT Pvn, Uzvards, Vards, DokDatums, DokNosaukums, DokNumurs, Summa FROM Hrono, Hronogram, Klients WHERE Hrono.HronoID = Hronogram.HronoID AND DokKlientsID = KlientsID AND Kontets = 1 " & tmpSQL2 & "AND PVNRezims IN (132,140) "

370:                tmpSQL1 = "Select * From (" & tmpSQL & ") ORDER BY Uzvards, Vards, Pvn"
380:                tmpSQL3 = "Select PVN, Uzvards, Vards, SUM(Summa) AS Summa From (" & tmpSQL1 & ") GROUP BY PVN, Uzvards, Vards ORDER BY Uzvards, Vards, Pvn"

620:                cmdPVN.CommandText = tmpSQL3

630:                rdrPVN = cmdPVN.ExecuteReader

640:                While rdrPVN.Read

730:                    PVN2_rindinas_pievienosana()
740:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Klients").Value = CStr(rdrPVN.Item("Uzvards")) & " " & CStr(rdrPVN.Item("Vards"))
749:                    If rdrPVN.Item("PVN").ToString().Length >= 2 Then
750:                        IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "ValstsKods").Value = rdrPVN.Item("PVN").ToString().Substring(0, 2)
751:
                End If
752:                    If rdrPVN.Item("PVN").ToString().Length > 2 Then
760:                        IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "PVNNr").Value = rdrPVN.Item("PVN").ToString().Substring(2)
762:
                End If
780:                    Summa = rdrPVN.Item("Summa")
870:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Summa").Value = Summa
890:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "K").Value = ""
923:
            End While

1010:               rdrPVN.Close()

1020:
            End Using
1030:
        End Using

4090:       IGridPVN2.Cols.AutoWidth()
4150:       IGridPVN2.Rows.AutoHeight()


4170:       Me.Cursor = Cursors.Default

9560:       Exit Sub
' Any runtime error lands here. The cursor is restored and the failure goes to Kluda with the
' procedure name and Erl. Rows already added stay in the grid.
ERRHAND:
9580:       Me.Cursor = Cursors.Default
9590:       Kluda("frmpvn08", "AprekinatPVN2", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Four report kinds, Parskveids 1 to 4, are tagged S, P, G and C. Each kind has two UNION ALL
    ''' branches: one matches DKonts to Parskkonts where Skaitisana contains D, the other matches
    ''' KKonts where it contains K. The nested grouping sums SummaLVL, keeps it positive when
    ''' Skaitisana contains + and negates it otherwise, then adds the results per PVNNr, Name, Vards
    ''' and K as Sumina. For example, 100 under "D+" and 30 under "K-" for one person and kind give
    ''' 70.
    ''' </summary>
    Public Function AprekinatSqlPVN2() As String
10:         On Error GoTo ERRHAND
50:         Dim tmpSQL As String = ""
60:         Dim tmpSQL1 As String = ""
70:         Dim tmpSQL2 As String = ""
80:         Dim tmpSQL3 As String = ""
        ' The year is parsed as in AprekinatPVN2, but here it goes into month/day/year literals
        ' enclosed in #.
        Dim Gads As String = VB.Val(ComboBox1.Text).ToString()

170:        Select Case ComboBox2.SelectedIndex
            ' Months again take the last day from day 0 of the next month, but the upper bound is
            ' strict. Index 0 in 2024 gives from #01/01/2024 00:00:00 AM# up to, but not
            ' including, #01/31/2024 23:59:59 PM#.
            Case 0 To 11
200:                tmpSQL = " AND Datums >= #" & (ComboBox2.SelectedIndex + 1).ToString("00") & "/01/"
210:                tmpSQL = tmpSQL & Gads & " 00:00:00 AM# "
220:                tmpSQL = tmpSQL & " AND Datums < #" & (ComboBox2.SelectedIndex + 1).ToString("00") & "/" & DateSerial(VB.Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "/"
230:                tmpSQL = tmpSQL & Gads & " 23:59:59 PM# "
240:
            ' Quarters use indexes 12 to 15 and the same strict upper bound.
            Case 12
250:                tmpSQL = " AND Datums >= #01/01/" & Gads & " 00:00:00 AM# "
260:                tmpSQL = tmpSQL & " AND Datums < #03/31/" & Gads & " 23:59:59 PM# "
270:
            Case 13
280:                tmpSQL = " AND Datums >= #04/01/" & Gads & " 00:00:00 AM# "
290:                tmpSQL = tmpSQL & " AND Datums < #06/30/" & Gads & " 23:59:59 PM# "
300:
            Case 14
310:                tmpSQL = " AND Datums >= #07/01/" & Gads & " 00:00:00 AM# "
320:                tmpSQL = tmpSQL & " AND Datums < #09/30/" & Gads & " 23:59:59 PM# "
330:
            Case 15
340:                tmpSQL = " AND Datums >= #10/01/" & Gads & " 00:00:00 AM# "
350:                tmpSQL = tmpSQL & " AND Datums < #12/31/" & Gads & " 23:59:59 PM# "
360:
            ' Indexes 16 and 17 are half-years.
            Case 16
370:                tmpSQL = " AND Datums >= #01/01/" & Gads & " 00:00:00 AM# "
380:                tmpSQL = tmpSQL & " AND Datums < #06/30/" & Gads & " 23:59:59 PM# "
390:
            Case 17
400:                tmpSQL = " AND Datums >= #07/01/" & Gads & " 00:00:00 AM# "
410:                tmpSQL = tmpSQL & " AND Datums < #12/31/" & Gads & " 23:59:59 PM# "
420:
            ' An unknown index shows a message and exits before the result is assigned, so the
            ' caller receives Nothing.
            Case Else
430:                MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                Exit Function
440:
        End Select
450:
500:        tmpSQL1 = "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'S' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild "
        ' The same period filter tmpSQL is inserted into all eight branches, so they share one
        ' date range.
        tmpSQL1 = tmpSQL1 & "WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 1 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & "AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
510:        tmpSQL1 = tmpSQL1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'S' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 1 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & "AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "
520:
530:        tmpSQL1 = tmpSQL1 & " UNION ALL "

540:        tmpSQL1 = tmpSQL1 & "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'P' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild "
        ' Kind P differs from the S branches only in Parskveids 2 and its tag.
        tmpSQL1 = tmpSQL1 & "WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 2 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & " AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
550:        tmpSQL1 = tmpSQL1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'P' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 2 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & "AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "

560:        tmpSQL1 = tmpSQL1 & " UNION ALL "

570:        tmpSQL1 = tmpSQL1 & "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'G' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 3 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & " AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
580:        tmpSQL1 = tmpSQL1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'G' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 3 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & " AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "

590:        tmpSQL1 = tmpSQL1 & " UNION ALL "

600:        tmpSQL1 = tmpSQL1 & "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'C' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 4 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & " AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
610:        tmpSQL1 = tmpSQL1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'C' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 4 AND Parskatkods = 106 AND Kontets = 1 " & tmpSQL & " AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "

630:        tmpSQL2 = "Select * From (" & tmpSQL1 & ") ORDER BY Name, Vards, PvnNr"

620:        tmpSQL3 = "Select HronoID, PVNNr, Name, Vards, K, Skaitisana, SUM(SummaLVL) AS SummaLVL From (" & tmpSQL2 & ") GROUP BY HronoID, PVNNr, Name, Vards, K, Skaitisana "

650:        tmpSQL3 = " SELECT HronoID, PVNNr, Name, Vards, K,SUM(IIF(Skaitisana LIKE '%+%',SummaLVL,0-SummaLVL)) AS Sumina From (" & tmpSQL3 & ") GROUP BY HronoID, PVNNr, Name, Vards, K"

660:        AprekinatSqlPVN2 = " SELECT PVNNr, Name, Vards, K, SUM(Sumina) as Sumina From (" & tmpSQL3 & ") GROUP BY  PVNNr, Name, Vards, K"

9000:       Exit Function
' The failure goes to Kluda and the error is cleared. Because the result was never assigned, the
' function returns Nothing.
ERRHAND:

9010:       Kluda("frmpvn08", "AprekinatSqlPVN2", Erl, Err.Number, Err.Source, Err.Description)

9020:       Err.Clear()
    End Function
End Class
