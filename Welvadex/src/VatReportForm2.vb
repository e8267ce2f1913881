' Fills a VAT return grid for a chosen year and period. The period is a month, quarter or
' half-year. AprekinatPVN turns the two combo boxes into a start date and an end date and disables
' the grid. It then writes each return row's amount into a fixed grid cell. PVNAtskrindsumma
' computes each amount by mapping the row number to a PVNRezims code and summing posted records in
' that date range. AprekinatPVNkopsummas must run after all rows are filled, because it reads
' those cells to work out the totals and the payable or refundable balance.
Imports VistaDB.Provider

Partial Friend Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Period selector: indexes 0 to 11 pick a month, 12 to 15 a quarter, and 16 to 17 a half-year,
    ''' as decoded by both Select blocks in AprekinatPVN.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its Text is passed straight into the DateTime constructor as the year. Text that does not
    ''' convert to an integer raises an error, which goes to the caller's error handler.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Cells are addressed by a row key string and a column index. Columns 2, 4 and 6 hold the
    ''' amounts, and keys such as "67-57" and "P-S" are shared between several columns.
    ''' </summary>
    Friend WithEvents IGridPVN As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' The order matters: dates first, then the row cells, then the totals, which read those cells,
    ''' and finally the grid is re-enabled. PVNAtskrindsumma re-raises its errors, so a failing row
    ''' jumps straight to ErrorHandler. Rows after it keep their previous values and the totals are
    ''' not recalculated.
    ''' </summary>
    Private Sub AprekinatPVN()
        ' Start of the period. Only its year and month reach the query, because PVNAtskrindsumma
        ' rebuilds the day as the 1st.
        Dim Datums1 As Date
        ' End of the period. Only its year and month reach the query, because PVNAtskrindsumma
        ' recomputes the last day of that month itself.
        Dim Datums2 As Date

10:     On Error GoTo ErrorHandler

41:     Select Case ComboBox2.SelectedIndex
            ' Month indexes map to month index+1. For example, index 4 gives 1 May of the entered
            ' year.
            Case 0 To 11
42:             Datums1 = CDate(New System.DateTime(ComboBox1.Text, ComboBox2.SelectedIndex + 1, 1))

            ' Quarter start month is (index-11)*3-2. For example, index 13 gives (2*3)-2 = 4, so
            ' the start is 1 April.
            Case 12 To 15
44:             Datums1 = CDate(New System.DateTime(ComboBox1.Text, (ComboBox2.SelectedIndex - 11) * 3 - 2, 1))

            ' Half-year start month is (index-15)*6-5. Index 16 gives 1 (January) and index 17
            ' gives 7 (July).
            Case 16 To 17
46:             Datums1 = CDate(New System.DateTime(ComboBox1.Text, (ComboBox2.SelectedIndex - 15) * 6 - 5, 1))

            ' An index outside 0 to 17, including -1 when nothing is selected, lands here. Only a
            ' message is shown, and the method carries on to the second Select.
            Case Else
48:             MessageBox.Show("Kļūda case izvēlē !!!!")
        End Select

61:     Select Case ComboBox2.SelectedIndex
            ' The month end is found by moving to the 1st of the next month and stepping back one
            ' day, so leap years need no special case. For example, index 1 in 2024 gives 1 Feb,
            ' then 1 Mar, then 29 Feb.
            Case 0 To 11
62:             Dim dt = New System.DateTime(ComboBox1.Text, ComboBox2.SelectedIndex + 1, 1)
                dt = dt.AddMonths(1)
                Datums2 = dt.AddDays(-1)

            ' Indexes 12 to 15 end on the last day of March, June, September and December. These
            ' pair with the start months 1, 4, 7 and 10 from the first Select.
            Case 12
64:             Datums2 = CDate(New System.DateTime(ComboBox1.Text, 3, 31))

            Case 13
66:             Datums2 = CDate(New System.DateTime(ComboBox1.Text, 6, 30))

            Case 14
68:             Datums2 = CDate(New System.DateTime(ComboBox1.Text, 9, 30))

            Case 15
70:             Datums2 = CDate(New System.DateTime(ComboBox1.Text, 12, 31))

            ' Half-year ends, 30 June and 31 December, pair with the start months 1 and 7.
            Case 16
72:             Datums2 = CDate(New System.DateTime(ComboBox1.Text, 6, 30))

            Case 17
74:             Datums2 = CDate(New System.DateTime(ComboBox1.Text, 12, 31))

            ' Same fallback as in the first Select: a message only, and the grid is still filled
            ' afterwards.
            Case Else
76:             MessageBox.Show("Kļūda case izvēlē !!!!")
        End Select

80:     IGridPVN.Enabled = False

100:    IGridPVN.Cells("41", 2).Value = PVNAtskrindsumma(41, Datums1, Datums2)
101:    IGridPVN.Cells("4101", 2).Value = PVNAtskrindsumma(4101, Datums1, Datums2)
110:    IGridPVN.Cells("42", 2).Value = PVNAtskrindsumma(42, Datums1, Datums2)
111:    IGridPVN.Cells("4201", 2).Value = PVNAtskrindsumma(4201, Datums1, Datums2)
112:    IGridPVN.Cells("43", 2).Value = PVNAtskrindsumma(43, Datums1, Datums2)
130:    IGridPVN.Cells("45", 2).Value = PVNAtskrindsumma(45, Datums1, Datums2)
131:    IGridPVN.Cells("4501", 2).Value = PVNAtskrindsumma(4501, Datums1, Datums2)
140:    IGridPVN.Cells("46", 2).Value = PVNAtskrindsumma(46, Datums1, Datums2)
150:    IGridPVN.Cells("47", 2).Value = PVNAtskrindsumma(47, Datums1, Datums2)
160:    IGridPVN.Cells("48", 2).Value = PVNAtskrindsumma(48, Datums1, Datums2)
161:    IGridPVN.Cells("4801", 2).Value = PVNAtskrindsumma(4801, Datums1, Datums2)
162:    IGridPVN.Cells("4802", 2).Value = PVNAtskrindsumma(4802, Datums1, Datums2) + PVNAtskrindsumma(48020, Datums1, Datums2)
170:    IGridPVN.Cells("49", 2).Value = PVNAtskrindsumma(49, Datums1, Datums2)
180:    IGridPVN.Cells("50", 2).Value = PVNAtskrindsumma(50, Datums1, Datums2)
190:    IGridPVN.Cells("51", 2).Value = PVNAtskrindsumma(51, Datums1, Datums2)
191:    IGridPVN.Cells("5101", 2).Value = PVNAtskrindsumma(5101, Datums1, Datums2)
192:    IGridPVN.Cells("52", 6).Value = PVNAtskrindsumma(52, Datums1, Datums2) + PVNAtskrindsumma(5201, Datums1, Datums2) + PVNAtskrindsumma(5202, Datums1, Datums2) + PVNAtskrindsumma(5203, Datums1, Datums2) + PVNAtskrindsumma(5204, Datums1, Datums2) + PVNAtskrindsumma(5205, Datums1, Datums2) + PVNAtskrindsumma(5206, Datums1, Datums2) + PVNAtskrindsumma(5207, Datums1, Datums2) + PVNAtskrindsumma(5208, Datums1, Datums2) + PVNAtskrindsumma(5209, Datums1, Datums2)
193:    IGridPVN.Cells("53", 6).Value = PVNAtskrindsumma(53, Datums1, Datums2)
194:    IGridPVN.Cells("5301", 6).Value = PVNAtskrindsumma(5301, Datums1, Datums2)
200:    IGridPVN.Cells("54", 6).Value = PVNAtskrindsumma(54, Datums1, Datums2)
201:    IGridPVN.Cells("55", 6).Value = PVNAtskrindsumma(55, Datums1, Datums2)
202:    IGridPVN.Cells("56", 6).Value = PVNAtskrindsumma(56, Datums1, Datums2)
203:    IGridPVN.Cells("5601", 6).Value = PVNAtskrindsumma(5601, Datums1, Datums2)
210:    IGridPVN.Cells("67-57", 6).Value = PVNAtskrindsumma(57, Datums1, Datums2)
230:    IGridPVN.Cells("61", 4).Value = PVNAtskrindsumma(61, Datums1, Datums2)
240:    IGridPVN.Cells("62", 4).Value = PVNAtskrindsumma(62, Datums1, Datums2) + PVNAtskrindsumma(6201, Datums1, Datums2) + PVNAtskrindsumma(6202, Datums1, Datums2) + PVNAtskrindsumma(6203, Datums1, Datums2) + PVNAtskrindsumma(6204, Datums1, Datums2) + PVNAtskrindsumma(6205, Datums1, Datums2) + PVNAtskrindsumma(6206, Datums1, Datums2) + PVNAtskrindsumma(6207, Datums1, Datums2) + PVNAtskrindsumma(6208, Datums1, Datums2) + PVNAtskrindsumma(6209, Datums1, Datums2)
250:    IGridPVN.Cells("63", 4).Value = PVNAtskrindsumma(63, Datums1, Datums2)
260:    IGridPVN.Cells("64", 4).Value = PVNAtskrindsumma(64, Datums1, Datums2)
270:    IGridPVN.Cells("65", 4).Value = PVNAtskrindsumma(65, Datums1, Datums2)
280:    IGridPVN.Cells("66", 4).Value = PVNAtskrindsumma(66, Datums1, Datums2)
290:    IGridPVN.Cells("67-57", 4).Value = PVNAtskrindsumma(67, Datums1, Datums2)
310:    AprekinatPVNkopsummas()
320:    IGridPVN.Enabled = True

9000:   Exit Sub
' Logs the failure with the line label from Erl and clears the error. It re-enables the grid,
' because the disable earlier in the method would otherwise leave it locked.
ErrorHandler:
9030:   kluda("frmpvn09", "AprekinatPVN", Erl.ToString, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9050:   IGridPVN.Enabled = True
    End Sub

    ''' <summary>
    ''' Sums Summa of posted records (Kontets = 1) whose PVNRezims code is mapped from the return
    ''' row. The query always starts on the 1st of Datums1's month and ends at 23:59:59 on the last
    ''' day of Datums2's month, using DateSerial with day 0. If anything fails, the error is logged
    ''' and raised again to the caller.
    ''' </summary>
    Private Function PVNAtskrindsumma(ByVal rinda As Integer, ByVal Datums1 As Date, ByVal Datums2 As Date) As Decimal
        ' PVNRezims code to filter on. A rinda with no matching If stays 0, so the query then sums
        ' records whose code is 0. Rows 5201–5209 and 6201–6209 map to the same codes 481–489. The
        ' same amounts therefore go into both the row 52 total in column 6 and the row 62 total in
        ' column 4.
        Dim rindatekosajaiGramata As Integer

10:     On Error GoTo ErrorHandler

20:     PVNAtskrindsumma = -1

30:     Using cnn = New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using cmd As VistaDBCommand = New VistaDBCommand("", cnn)
33:             cnn.Open()

100:            If rinda = 41 Then rindatekosajaiGramata = 110
101:            If rinda = 4101 Then rindatekosajaiGramata = 111
110:            If rinda = 42 Then rindatekosajaiGramata = 120
111:            If rinda = 4201 Then rindatekosajaiGramata = 121
112:            If rinda = 43 Then rindatekosajaiGramata = 100000000
120:            If rinda = 44 Then rindatekosajaiGramata = 131
130:            If rinda = 45 Then rindatekosajaiGramata = 132
131:            If rinda = 4501 Then rindatekosajaiGramata = 10000000
140:            If rinda = 46 Then rindatekosajaiGramata = 133
150:            If rinda = 47 Then rindatekosajaiGramata = 134
160:            If rinda = 48 Then rindatekosajaiGramata = 135
161:            If rinda = 4801 Then rindatekosajaiGramata = 136
162:            If rinda = 4802 Then rindatekosajaiGramata = 140
163:            If rinda = 48020 Then rindatekosajaiGramata = 142
170:            If rinda = 49 Then rindatekosajaiGramata = 141
180:            If rinda = 50 Then rindatekosajaiGramata = 150
190:            If rinda = 51 Then rindatekosajaiGramata = 160
191:            If rinda = 5101 Then rindatekosajaiGramata = 161
200:            If rinda = 52 Then rindatekosajaiGramata = 210
201:            If rinda = 5201 Then rindatekosajaiGramata = 481
202:            If rinda = 5202 Then rindatekosajaiGramata = 482
203:            If rinda = 5203 Then rindatekosajaiGramata = 483
204:            If rinda = 5204 Then rindatekosajaiGramata = 484
205:            If rinda = 5205 Then rindatekosajaiGramata = 485
206:            If rinda = 5206 Then rindatekosajaiGramata = 486
207:            If rinda = 5207 Then rindatekosajaiGramata = 487
208:            If rinda = 5208 Then rindatekosajaiGramata = 488
209:            If rinda = 5209 Then rindatekosajaiGramata = 489
210:            If rinda = 53 Then rindatekosajaiGramata = 220
211:            If rinda = 5301 Then rindatekosajaiGramata = 221
220:            If rinda = 54 Then rindatekosajaiGramata = 230
230:            If rinda = 55 Then rindatekosajaiGramata = 240
240:            If rinda = 56 Then rindatekosajaiGramata = 250
241:            If rinda = 5601 Then rindatekosajaiGramata = 251
250:            If rinda = 57 Then rindatekosajaiGramata = 260
270:            If rinda = 61 Then rindatekosajaiGramata = 410
280:            If rinda = 62 Then rindatekosajaiGramata = 420
281:            If rinda = 6201 Then rindatekosajaiGramata = 481
282:            If rinda = 6202 Then rindatekosajaiGramata = 482
283:            If rinda = 6203 Then rindatekosajaiGramata = 483
284:            If rinda = 6204 Then rindatekosajaiGramata = 484
285:            If rinda = 6205 Then rindatekosajaiGramata = 485
286:            If rinda = 6206 Then rindatekosajaiGramata = 486
287:            If rinda = 6207 Then rindatekosajaiGramata = 487
288:            If rinda = 6208 Then rindatekosajaiGramata = 488
289:            If rinda = 6209 Then rindatekosajaiGramata = 489
290:            If rinda = 63 Then rindatekosajaiGramata = 430
300:            If rinda = 64 Then rindatekosajaiGramata = 440
310:            If rinda = 65 Then rindatekosajaiGramata = 450
320:            If rinda = 66 Then rindatekosajaiGramata = 460
330:            If rinda = 67 Then rindatekosajaiGramata = 470

1000:           cmd.CommandText = " SELECT SUM(Summa) " & _
                                  " FROM Hrono, HronoGram " & _
                                  " WHERE Hrono.HronoID = HronoGram.HronoID " & _
                                  " AND Kontets = 1" & _
                                  " AND PVNRezims = " & rindatekosajaiGramata & _
                                  " AND DokDatums >= '" & Datums1.Year & "-" & Datums1.Month.ToString("00") & "-01T00:00:00' " & _
                                  " AND DokDatums <= '" & Datums2.Year & "-" & Datums2.Month.ToString("00") & "-" & DateSerial(Datums2.Year, Datums2.Month + 1, 0).Day & "T23:59:59' "

                ' SUM returns a single value. When no record matches, SQL SUM yields NULL rather
                ' than zero, which the next check handles.
                Dim resultObj As Object = cmd.ExecuteScalar()
                If IsDBNull(resultObj) Then
                    ' An empty period gives 0, so the grid shows zero instead of being left blank.
                    PVNAtskrindsumma = 0
                Else
                    PVNAtskrindsumma = Convert.ToDecimal(resultObj)
                End If
            End Using
        End Using

380:    PVNAtskrindsumma = PVNAtskrindsumma

9000:   Exit Function
ErrorHandler:
        ' Err is saved into locals first, so the re-raise carries the original number, source and
        ' description even if the logging call changes Err.
        Dim KludasNr As Integer = Err.Number, KludasAvots As String = Err.Source, KludasApraksts As String = Err.Description
9030:   kluda(Me.Name, "Function PVNAtskrindsumma; rinda;datums1;datums2 - " & rinda & " " & Datums1 & " " & Datums2, Erl.ToString, Err.Number, Err.Source, Err.Description)
9040:   Err.Raise(KludasNr, KludasAvots, KludasApraksts)
    End Function

    ''' <summary>
    ''' Totals are derived only from cells already written by AprekinatPVN. Each input is wrapped in
    ''' IsNumeric/IIf, so an empty or non-numeric cell counts as 0. P-S in column 4 is row 60 minus
    ''' row 66 plus row 67. P-S in column 6 is the sum of rows 52 to 56 plus row 57. Only one of
    ''' rows 70 and 80 gets the positive difference; the other gets 0. For example, P-S values of
    ''' 500 (column 4) and 320 (column 6) give row 70 = 180 and row 80 = 0. Equal values give 0 in
    ''' both.
    ''' </summary>
    Private Sub AprekinatPVNkopsummas()

10:     On Error GoTo ErrorHandler

30:     IGridPVN.Cells("40", 2).Value = CDec(IIf(IsNumeric(IGridPVN.Cells("41", 2).Value), IGridPVN.Cells("41", 2).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("4101", 2).Value), IGridPVN.Cells("4101", 2).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("42", 2).Value), IGridPVN.Cells("42", 2).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("4201", 2).Value), IGridPVN.Cells("4201", 2).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("43", 2).Value), IGridPVN.Cells("43", 2).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("4802", 2).Value), IGridPVN.Cells("4802", 2).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("49", 2).Value), IGridPVN.Cells("49", 2).Value, 0))

80:     IGridPVN.Cells("60", 4).Value = CDec(IIf(IsNumeric(IGridPVN.Cells("61", 4).Value), IGridPVN.Cells("61", 4).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("62", 4).Value), IGridPVN.Cells("62", 4).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("63", 4).Value), IGridPVN.Cells("63", 4).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("64", 4).Value), IGridPVN.Cells("64", 4).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("65", 4).Value), IGridPVN.Cells("65", 4).Value, 0))

90:     IGridPVN.Cells("P-S", 4).Value = CType(IGridPVN.Cells("60", 4).Value, Decimal) - CDec(IIf(IsNumeric(IGridPVN.Cells("66", 4).Value), IGridPVN.Cells("66", 4).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("67-57", 4).Value), IGridPVN.Cells("67-57", 4).Value, 0))

100:    IGridPVN.Cells("P-S", 6).Value = CDec(IIf(IsNumeric(IGridPVN.Cells("52", 6).Value), IGridPVN.Cells("52", 6).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("53", 6).Value), IGridPVN.Cells("53", 6).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("5301", 6).Value), IGridPVN.Cells("5301", 6).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("54", 6).Value), IGridPVN.Cells("54", 6).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("55", 6).Value), IGridPVN.Cells("55", 6).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("56", 6).Value), IGridPVN.Cells("56", 6).Value, 0)) + CDec(IIf(IsNumeric(IGridPVN.Cells("67-57", 6).Value), IGridPVN.Cells("67-57", 6).Value, 0))

110:    IGridPVN.Cells("70", 4).Value = CDec(IIf((CType(IGridPVN.Cells("P-S", 4).Value, Decimal) - CType(IGridPVN.Cells("P-S", 6).Value, Decimal)) >= 0, CType(IGridPVN.Cells("P-S", 4).Value, Decimal) - CType(IGridPVN.Cells("P-S", 6).Value, Decimal), 0))

120:    IGridPVN.Cells("80", 6).Value = CDec(IIf((CType(IGridPVN.Cells("P-S", 6).Value, Decimal) - CType(IGridPVN.Cells("P-S", 4).Value, Decimal)) >= 0, CType(IGridPVN.Cells("P-S", 6).Value, Decimal) - CType(IGridPVN.Cells("P-S", 4).Value, Decimal), 0))

200:    IGridPVN.Cols.AutoWidth()

9000:   Exit Sub
' Logs and clears the error only. The grid is re-enabled by AprekinatPVN after this returns, and
' cells set before the failure keep their new values.
ErrorHandler:
9030:   kluda("frmpvn09", "AprekinatPVNkopsummas", Erl.ToString, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
