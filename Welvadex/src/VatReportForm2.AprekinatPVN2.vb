' Builds summaries for a year and period chosen in two combo boxes. AprekinatPVN2 turns the period
' into a DokDatums range and queries a VistaDB database for documents with PVNRezims 132 or 140.
' It totals Summa per Pvn value and client name and fills IGridPVN2 with one row per total,
' splitting Pvn into a two-character country code and the rest. AprekinatSqlPVN2 reads the same
' two combo boxes but only returns SQL text: eight UNION ALL branches over posting and report
' tables, signed by Skaitisana and summed per PVNNr, name and K letter. Both methods report errors
' through Kluda, passing Erl taken from the numeric line labels.
Imports VB = Microsoft.VisualBasic
Imports VistaDB.Provider
Imports TenTec.Windows.iGridLib

Partial Friend Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result grid of AprekinatPVN2; cells are addressed by the column keys Klients, ValstsKods,
    ''' PVNNr, Summa and K, so those keys must exist on the grid.
    ''' </summary>
    Friend WithEvents IGridPVN2 As TenTec.Windows.iGridLib.iGrid


#Region "PVN2 IZRAKSTI"


    ''' <summary>
    ''' Clears the grid, builds the date filter, runs one grouped query and writes each result row
    ''' into a new grid row. The query nests three selects: the inner one filters, the middle one
    ''' only orders, and the outer one groups by PVN, Uzvards and Vards and sums Summa, so a client
    ''' with two Pvn values gets two rows. Each row is written at Rows.Count - 1 right after
    ''' PVN2_rindinas_pievienosana, so that call must leave the target row last. The wait cursor is
    ''' reset on the normal end, on the Case Else exit and in the error handler.
    ''' </summary>
    Private Sub AprekinatPVN2()
10:     On Error GoTo Error_Handler

20:     Dim SqlPVNVisi As String = ""
21:     Dim datuNosacijums As String = ""
22:     Dim SqlSakotneLidz1 As String = ""

25:     Dim Summa As Decimal
26:     Dim SqlPVNVisiUnionLidz As String
27:     Dim SqlPVNVisiLidz As String

30:     Using CnAd As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using cmd As New VistaDBCommand("", CnAd)
33:             CnAd.Open()


50:             Me.Cursor = Cursors.WaitCursor

                'Grida tīrīšana:
60:             IGridPVN2.Rows.Clear()
61:             Label3.Text = ""

                ' Val takes the leading numeric part of the text, so "2024" stays "2024", and text
                ' that starts with no digits gives "0", which then goes into the date literals.
                Dim Gads As String = Val(ComboBox1.Text).ToString()

100:            Select Case ComboBox2.SelectedIndex
                    ' Indices 0 to 11 are months, with index + 1 as the month number. The last day
                    ' comes from DateSerial with day 0 of the following month. For example, index
                    ' 1 and year 2024 give DateSerial(2024, 3, 0), which is 29 February, so the
                    ' range is 2024-02-01T00:00:00 to 2024-02-29T23:59:59. For index 11, month 13
                    ' rolls into the next January, and day 0 gives 31 December.
                    Case 0 To 11
110:                    SqlSakotneLidz1 = " And DokDatums >= '" & Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
120:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & (DateSerial(Val(ComboBox1.Text), (ComboBox2.SelectedIndex + 1) + 1, 0)).Day.ToString("00") & "T23:59:59' "
                    ' Indices 12 to 15 are quarters with fixed end days, since no quarter end
                    ' depends on a leap year.
                    Case 12 'pirmais ceturksnis
150:                    SqlSakotneLidz1 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
160:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-03-31T23:59:59' "
                    Case 13 ' 2.ceturksnis
180:                    SqlSakotneLidz1 = " AND DokDatums >= '" & Gads & "-04-01T00:00:00' "
190:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "

                    Case 14 ' 3.ceturksnis
210:                    SqlSakotneLidz1 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
220:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-09-30T23:59:59' "

                    Case 15 ' 4.ceturksnis
240:                    SqlSakotneLidz1 = " AND DokDatums >= '" & Gads & "-10-01T00:00:00' "
250:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "

                    ' Indices 16 and 17 are half years, each covering the same range as two of the
                    ' quarters above.
                    Case 16 'Pirmie 6 mēneši
270:                    SqlSakotneLidz1 = " AND DokDatums >= '" & Gads & "-01-01T00:00:00' "
280:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-06-30T23:59:59' "

                    Case 17 'Pēdējie 6 mēneši
300:                    SqlSakotneLidz1 = " AND DokDatums >= '" & Gads & "-07-01T00:00:00' "
310:                    SqlSakotneLidz1 = SqlSakotneLidz1 & " AND DokDatums <= '" & Gads & "-12-31T23:59:59' "
                    ' Also reached when nothing is selected (index -1). The date filter stays
                    ' empty, so the method stops instead of building a query with no date bounds.
                    Case Else ' Citādāk
330:                    MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                        ' The wait cursor set earlier would otherwise stay on, because this exit
                        ' skips the reset at the end of the method.
                        Me.Cursor = Cursors.Default
                        ' Leaving here still disposes the command and connection opened by the
                        ' enclosing Using blocks.
                        Exit Sub
                End Select

360:            SqlPVNVisi = "SELECT Pvn, Uzvards, Vards, DokDatums, DokNosaukums, DokNumurs, Summa FROM Hrono, Hronogram, Klients WHERE Hrono.HronoID = Hronogram.HronoID AND DokKlientsID = KlientsID AND Kontets = 1 " & SqlSakotneLidz1 & "AND PVNRezims IN (132, 140) "
370:            SqlPVNVisiUnionLidz = "Select * From (" & SqlPVNVisi & ") ORDER BY Uzvards, Vards, Pvn"
380:            SqlPVNVisiLidz = "Select PVN, Uzvards, Vards, SUM(Summa) AS Summa From (" & SqlPVNVisiUnionLidz & ") GROUP BY PVN, Uzvards, Vards ORDER BY Uzvards, Vards, Pvn"


620:            cmd.CommandText = SqlPVNVisiLidz
630:            Dim drr As VistaDBDataReader = cmd.ExecuteReader

640:            While drr.Read()
730:                PVN2_rindinas_pievienosana()
                    ' Nosaukums
740:                IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Klients").Value = CStr(drr("Uzvards")) & " " & CStr(drr("Vards"))

                    'PVN Numurs:
749:                If drr("PVN").ToString().Length >= 2 Then
750:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "ValstsKods").Value = drr("PVN").ToString().Substring(0, 2)
                    End If
752:                If drr("PVN").ToString().Length > 2 Then
760:                    IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "PVNNr").Value = drr("PVN").ToString().Substring(2) 'Šis meklēs reģistrācijas numuru un atdalīs to no PVN koda.
                    End If

                    ' Summa
780:                Summa = drr("Summa")

870:                IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Summa").Value = Summa

                    'piezīme:
890:                IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "K").Value = ""
                End While
1010:           drr.Close()
            End Using
        End Using

4090:   IGridPVN2.Cols.AutoWidth()

4150:   IGridPVN2.Rows.AutoHeight()
4170:   Me.Cursor = Cursors.Default

9560:   Exit Sub
' Reached from any failing step. Erl returns the nearest numeric label before the failure, which
' is why each step carries one. Grid rows already written before the error stay in the grid.
Error_Handler:
9580:   Me.Cursor = Cursors.Default


9590:   Kluda("frmpvn09", "AprekinatPVN2", VB.Erl, Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Builds and returns SQL text for the same period selection without opening a connection or
    ''' touching the grid. After the union, rows are summed per HronoID, PVNNr, Name, Vards, K and
    ''' Skaitisana, then signed: a Skaitisana containing + keeps SummaLVL, and any other value
    ''' negates it. For example, one HronoID with rows 'D+' 100 and 'K-' 30 gives Sumina 70. The
    ''' last step then adds Sumina over all HronoIDs per PVNNr, Name, Vards and K.
    ''' </summary>
    Public Function AprekinatSqlPVN2() As String


10:     On Error GoTo Error_Handler

50:     Dim SqlSakotneLidz1 As String = ""
60:     Dim sqkonts1pvn1 As String = ""
70:     Dim SqlvaicajUnionLidz As String = ""
80:     Dim SqlvaicajLidz As String = ""

        ' Same year parsing as in AprekinatPVN2.
        Dim Gads As String = Val(ComboBox1.Text).ToString()

170:    Select Case ComboBox2.SelectedIndex
            ' Dates here are #month/day/year time# literals on Datums, unlike the ISO strings on
            ' DokDatums above. For example, index 3 and year 2023 give Datums >= #04/01/2023
            ' 00:00:00 AM# and Datums < #04/30/2023 23:59:59 PM#, with day 30 coming from
            ' DateSerial(2023, 5, 0).
            Case 0 To 11
200:            SqlSakotneLidz1 = " AND Datums >= #" & (ComboBox2.SelectedIndex + 1).ToString("00") & "/01/"
210:            SqlSakotneLidz1 = SqlSakotneLidz1 & Gads & " 00:00:00 AM# "
220:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #" & (ComboBox2.SelectedIndex + 1).ToString("00") & "/" & (DateSerial(Val(ComboBox1.Text), (ComboBox2.SelectedIndex + 1) + 1, 0)).Day.ToString("00") & "/"
230:            SqlSakotneLidz1 = SqlSakotneLidz1 & Gads & " 23:59:59 PM# "

            Case 12 'pirmais ceturksnis
250:            SqlSakotneLidz1 = " AND Datums >= #01/01/" & Gads & " 00:00:00 AM# "
260:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #03/31/" & Gads & " 23:59:59 PM# "
            Case 13 ' 2.ceturksnis
280:            SqlSakotneLidz1 = " AND Datums >= #04/01/" & Gads & " 00:00:00 AM# "
290:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #06/30/" & Gads & " 23:59:59 PM# "

            Case 14 ' 3.ceturksnis
310:            SqlSakotneLidz1 = " AND Datums >= #07/01/" & Gads & " 00:00:00 AM# "
320:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #09/30/" & Gads & " 23:59:59 PM# "
            Case 15 ' 4.ceturksnis
340:            SqlSakotneLidz1 = " AND Datums >= #10/01/" & Gads & " 00:00:00 AM# "
350:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #12/31/" & Gads & " 23:59:59 PM# "
            Case 16 'Pirmie 6 mēneši
370:            SqlSakotneLidz1 = " AND Datums >= #01/01/" & Gads & " 00:00:00 AM# "
380:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #06/30/" & Gads & " 23:59:59 PM# "
            Case 17 'Pēdējie 6 mēneši
400:            SqlSakotneLidz1 = " AND Datums >= #07/01/" & Gads & " 00:00:00 AM# "
410:            SqlSakotneLidz1 = SqlSakotneLidz1 & " AND Datums < #12/31/" & Gads & " 23:59:59 PM# "

            ' As in AprekinatPVN2, the filter stays empty, so no SQL is returned.
            Case Else ' Citādāk
430:            MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & ComboBox2.SelectedIndex)
                ' The function value is never assigned on this path, so the caller receives
                ' Nothing.
                Exit Function
        End Select


500:    sqkonts1pvn1 = "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'S' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild "
        ' First of eight branches, all filtered by Parskatkods = 106, Kontets = 1 and the date
        ' range. Parskveids 1 to 4 map to K letters S, P, G and C. Each kind has a debit branch,
        ' matching DKonts to Parskkonts where Skaitisana contains D, and a credit branch, matching
        ' KKonts where it contains K. UNION ALL keeps a posting twice if it matches both branches.
        sqkonts1pvn1 = sqkonts1pvn1 & "WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 1 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & "AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
510:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'S' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 1 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & "AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "

530:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL "
540:    sqkonts1pvn1 = sqkonts1pvn1 & "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'P' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild "
        ' Each kind repeats the same joins and only changes Parskveids and the K letter, so adding
        ' a kind takes both a D branch and a K branch.
        sqkonts1pvn1 = sqkonts1pvn1 & "WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 2 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & " AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
550:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'P' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 2 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & "AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "

560:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL "
570:    sqkonts1pvn1 = sqkonts1pvn1 & "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'G' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 3 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & " AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
580:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'G' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 3 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & " AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "


590:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL "
600:    sqkonts1pvn1 = sqkonts1pvn1 & "SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'C' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 4 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & " AND DKonts = Parskkonts AND INSTR(Skaitisana,'D')>0 "
610:    sqkonts1pvn1 = sqkonts1pvn1 & " UNION ALL SELECT Hrono.HronoID, PvnNr, Name, Vards, Datums, DocName, Docnr, 'C' AS K, Skaitisana, SummaLVL FROM Hrono, Hronokont, Personal, Parskats, Parskchild WHERE Hrono.HronoID = Hronokont.HronoID AND Hrono.PersonalID = Personal.PersonalID AND Parskats.ParskID = Parskchild.ParskID AND Parskveids = 4 AND Parskatkods = 106 AND Kontets = 1 " & SqlSakotneLidz1 & " AND KKonts = Parskkonts AND INSTR(Skaitisana,'K')>0 "


630:    SqlvaicajUnionLidz = "Select * From (" & sqkonts1pvn1 & ") ORDER BY Name, Vards, PvnNr"

620:    SqlvaicajLidz = "Select HronoID, PVNNr, Name, Vards, K, Skaitisana, SUM(SummaLVL) AS SummaLVL From (" & SqlvaicajUnionLidz & ") GROUP BY HronoID, PVNNr, Name, Vards, K, Skaitisana "
650:    SqlvaicajLidz = " SELECT HronoID, PVNNr, Name, Vards, K,SUM(IIF(Skaitisana LIKE '%+%',SummaLVL,0-SummaLVL)) AS Sumina From (" & SqlvaicajLidz & ") GROUP BY HronoID, PVNNr, Name, Vards, K"


        'reiz vēl apkopojam pēc PVN
660:    AprekinatSqlPVN2 = " SELECT PVNNr, Name, Vards, K, SUM(Sumina) as Sumina From (" & SqlvaicajLidz & ") GROUP BY  PVNNr, Name, Vards, K"
9000:   Exit Function
' Logs the failure and clears Err. The function value stays unassigned, so callers receive Nothing
' instead of SQL text.
Error_Handler:
9010:   Kluda("frmpvn09", "AprekinatSqlPVN2", VB.Erl, Err.Number, Err.Source, Err.Description)

9020:   Err.Clear()
    End Function

#End Region


End Class
