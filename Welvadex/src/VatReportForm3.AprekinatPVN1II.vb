' Builds a date filter from the year typed in ComboBox1 and the period picked in ComboBox2, then
' reads matching documents with Kontets = 1 and their client from a VistaDB database. An inner
' query gives each HronoGram line its Summa under one of two regime-code groups. An outer query
' totals those per HronoID and keeps documents whose two totals are both nonzero, ordered by date.
' ServicesGrid then gets one row per document before its columns are resized. Any runtime error is
' routed to Kluda together with the last numbered label reached.
Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared to an empty string before the grid is refilled.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Cells are addressed by column keys "1" to "9". Key "3" is not written here. Each new row is
    ''' filled through Rows.Count - 1, the row just added.
    ''' </summary>
    Friend WithEvents ServicesGrid As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' ComboBox2 indexes 0 to 11 select a single month. Indexes 12 to 15 select a quarter, and 16
    ''' and 17 select a half-year. For a month, the end day comes from DateSerial with day 0 of the
    ''' following month, which rolls back to that month's last day. For example, year 2024 with
    ''' index 1 gives DateSerial(2024, 3, 0).Day = 29, so the range is 2024-02-01T00:00:00 to
    ''' 2024-02-29T23:59:59. A null in any text field read with CStr raises an error, which jumps to
    ''' ErrorHandler.
    ''' </summary>
    Private Sub AprekinatPVN1II()

10:     On Error GoTo ErrorHandler

20:     Dim strSQL As String
21:     Dim rdr As VistaDB.Provider.VistaDBDataReader
22:     Dim strDatumiVisam As String = ""
        ' Val reads only the leading number and Fix truncates it. So "2024.7" becomes "2024", and
        ' text with no leading digits becomes "0", which still yields a query, only for year 0.
        Dim strGads As String = Fix(Val(ComboBox1.Text)).ToString()

30:     Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)

31:         Using cmd As New VistaDB.Provider.VistaDBCommand("", cnn)
32:
33:             cnn.Open()

40:             Cursor = Cursors.WaitCursor

70:             Select Case ComboBox2.SelectedIndex

                    ' Mēnesis
                    Case 0 To 11
80:                     strDatumiVisam = " AND DokDatums >= '"
81:                     strDatumiVisam = strDatumiVisam & strGads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-01T00:00:00' "
82:                     strDatumiVisam = strDatumiVisam & " AND DokDatums <= '"
83:                     strDatumiVisam = strDatumiVisam & strGads & "-" & (ComboBox2.SelectedIndex + 1).ToString("00") & "-" & DateSerial(Val(ComboBox1.Text), ComboBox2.SelectedIndex + 1 + 1, 0).Day.ToString("00") & "T23:59:59' "
84:
                        ' 1. ceturksnis
                    Case 12
85:                     strDatumiVisam = " AND DokDatums >= '" & strGads & "-01-01T00:00:00' "
86:                     strDatumiVisam = strDatumiVisam & " AND DokDatums <= '" & strGads & "-03-31T23:59:59' "
87:
                        ' 2. ceturksnis
                    Case 13
88:                     strDatumiVisam = " AND DokDatums >= '" & strGads & "-04-01T00:00:00' "
89:                     strDatumiVisam = strDatumiVisam & " AND DokDatums <= '" & strGads & "-06-30T23:59:59' "
90:
                        ' 3. ceturksnis
                    Case 14
91:                     strDatumiVisam = " AND DokDatums >= '" & strGads & "-07-01T00:00:00' "
92:                     strDatumiVisam = strDatumiVisam & " AND DokDatums <= '" & strGads & "-09-30T23:59:59' "
93:
                        ' 4. ceturksnis
                    Case 15
94:                     strDatumiVisam = " AND DokDatums >= '" & strGads & "-10-01T00:00:00' "
95:                     strDatumiVisam = strDatumiVisam & " AND DokDatums <= '" & strGads & "-12-31T23:59:59' "
96:
                        ' 1. puse
                    Case 16
97:                     strDatumiVisam = " AND DokDatums >= '" & strGads & "-01-01T00:00:00' "
98:                     strDatumiVisam = strDatumiVisam & " AND DokDatums <= '" & strGads & "-06-30T23:59:59' "
99:
                        ' 2. puse
                    Case 17
100:                    strDatumiVisam = " AND DokDatums >= '" & strGads & "-07-01T00:00:00' "
110:                    strDatumiVisam = strDatumiVisam & " AND DokDatums <= '" & strGads & "-12-31T23:59:59' "
111:
                    ' Any other index shows the message and the report is not run.
                    Case Else
112:                    MessageBox.Show("Kļūda case izvēlē, selectindex vērtība: " & CStr(ComboBox2.SelectedIndex))
                        ' The wait cursor was already set before the Select, and leaving here
                        ' skips the reset at label 800.
                        Cursor = Cursors.Default
                        ' Leaving from inside both Using blocks still disposes the command and the
                        ' connection.
                        Exit Sub
113:
                End Select

131:            strSQL = "SELECT Hrono.HronoID, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums," &
                         " IIF(PVNRezims IN (150,160,161), Summa, 0) AS Summ," &
                         " IIF(PVNRezims IN (240,250,251), Summa, 0) AS PVNSumma FROM Hrono, HronoGram, Klients" &
                         " WHERE Hrono.HronoID = HronoGram.HronoID AND Kontets = 1 " & strDatumiVisam & "AND DokKlientsID = KlientsID "

140:            strSQL = "SELECT SUM(Summ) AS Suma, SUM(PVNSumma) AS PVNSuma, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums" &
                         " FROM (" & strSQL & ") GROUP BY HronoID, DokDatums, Uzvards, Vards, Pvn, DokSerija, DokNumurs, DokTips, DokNosaukums" &
                         " HAVING SUM(Summ) <> 0 AND SUM(PVNSumma) <> 0" &
                         " ORDER BY DokDatums"

150:            cmd.CommandText = strSQL

160:            rdr = cmd.ExecuteReader()

200:            ServicesGrid.Rows.Clear()

210:            Label3.Text = ""

220:            Do While rdr.Read

230:                ServicesGrid.Rows.Add()

240:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "1").Value = CStr(rdr("Uzvards")) & " " & CStr(rdr("Vards"))
250:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "2").Value = CStr(rdr("Pvn"))
260:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "4").Value = CDec(rdr("Suma"))
270:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "5").Value = CDec(rdr("PVNSuma"))
280:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "6").Value = Decimal.Zero
290:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "7").Value = "???"
300:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "8").Value = CStr(rdr("DokSerija")) & " " & CStr(rdr("DokNumurs"))
310:                ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "9").Value = CDate(rdr("DokDatums"))

330:            Loop
340:            rdr.Close()

350:        End Using
360:    End Using

680:    ServicesGrid.Cols("1").AutoWidth()
690:    ServicesGrid.Cols("2").AutoWidth()
700:    ServicesGrid.Cols("4").AutoWidth()
710:    ServicesGrid.Cols("5").AutoWidth()
720:    ServicesGrid.Cols("6").AutoWidth()
730:    ServicesGrid.Cols("7").AutoWidth()
740:    ServicesGrid.Cols("8").AutoWidth()
750:    ServicesGrid.Cols("9").AutoWidth()
751:    ServicesGrid.Rows.AutoHeight()

800:    Cursor = Cursors.Default

9560:   Exit Sub

' Restores the cursor, then reports the form name, the method name, Erl, and the error number,
' source and description. Erl holds the last numbered label executed, so an error on an unnumbered
' line reports the label before it.
ErrorHandler:

9580:   Cursor = Cursors.Default

9590:   Call Kluda(Me.Name, "AprekinatPVN1II", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)

    End Sub

End Class
