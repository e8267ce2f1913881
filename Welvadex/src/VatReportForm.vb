' Computes a VAT return for a chosen period and shows it in a grid on the form. AprekinatPVN turns
' the year in ComboBox1 and the period in ComboBox2 into a start and end date. It then asks
' PVNAtskrindsumma, once per return row, for the database sum of posted entries in that row's PVN
' mode, and writes each sum into a row-keyed cell. AprekinatPVNkopsummas must run after those
' cells are filled, because it derives the subtotal and balance rows from them. Errors from a row
' query are logged and re-raised into AprekinatPVN's handler, which logs them again and re-enables
' the grid.
Partial Class VatInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Period picker read by index only: 0-11 are months, 12-15 quarters and 16-17 half-years; any
    ''' other index, including -1 when nothing is selected, falls to the Case Else branches.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its Text is the year, converted implicitly when passed to the DateTime constructor; text
    ''' that is not a valid year raises an error that AprekinatPVN's handler logs.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Cells are addressed by a row key string and a column index. Rows 40-51 go to column 2, rows
    ''' 60-67, P-S and 70 to column 4, and rows 52-57, P-S and 80 to column 6; the row keyed "67-57"
    ''' holds row 67 in column 4 and row 57 in column 6.
    ''' </summary>
    Friend WithEvents IGridPVN As TenTec.Windows.iGridLib.iGrid

  ''' <summary>
  ''' Keeps the grid disabled while it fills, and both the normal end and the error handler enable
  ''' it again. Rows 52 and 62 are the sums of their base row plus sub-rows 01-09; because both
  ''' sub-row sets map to modes 481-489, those amounts appear in both cells.
  ''' </summary>
  Private Sub AprekinatPVN()
10: On Error GoTo ErrorExit
39: Dim Datums1 As Date, Datums2 As Date
40:
41: Select Case ComboBox2.SelectedIndex
      ' Monthly: index n starts on day 1 of month n+1, so index 4 gives 1 May.
      Case 0 To 11
42:     Datums1 = New DateTime(ComboBox1.Text, ComboBox2.SelectedIndex + 1, 1)
43:
      ' Quarterly: month = (index-11)*3-2, so 12→1, 13→4, 14→7 and 15→10; index 13 gives 1 April.
      Case 12 To 15
44:     Datums1 = New DateTime(ComboBox1.Text, CInt(ComboBox2.SelectedIndex - 11) * 3 - 2, 1)
45:
      ' Half-yearly: month = (index-15)*6-5, so index 16 gives January and index 17 gives July.
      Case 16 To 17
46:     Datums1 = New DateTime(ComboBox1.Text, CInt(ComboBox2.SelectedIndex - 15) * 6 - 5, 1)
47:
      ' Reached for an index outside 0-17; only a message is shown, and the sub continues.
      Case Else
48:     MessageBox.Show("Kļūda case izvēlē !!!!")
49:
    End Select

60:
61: Select Case ComboBox2.SelectedIndex
      ' Last day of the month, found by stepping to the next month's first day and back one day.
      ' For index 1 in 2024 that is 1 March minus one day, which is 29 February, so leap years
      ' need no special case.
      Case 0 To 11
62:     Datums2 = New DateTime(ComboBox1.Text, ComboBox2.SelectedIndex + 1, 1).AddMonths(1).AddDays(-1)
63:
      ' Quarter ends are fixed dates paired with the starts above: index 12 spans 1 January to 31
      ' March.
      Case 12
64:     Datums2 = New DateTime(ComboBox1.Text, 3, 31)
65:
      Case 13
66:     Datums2 = New DateTime(ComboBox1.Text, 6, 30)
67:
      Case 14
68:     Datums2 = New DateTime(ComboBox1.Text, 9, 30)
69:
      ' Index 15 ends the year, pairing with its 1 October start.
      Case 15
70:     Datums2 = New DateTime(ComboBox1.Text, 12, 31)
71:
      ' Half-year ends: index 16 spans 1 January to 30 June.
      Case 16
72:     Datums2 = New DateTime(ComboBox1.Text, 6, 30)
73:
      ' Index 17 spans 1 July to 31 December.
      Case 17
74:     Datums2 = New DateTime(ComboBox1.Text, 12, 31)
75:
      ' Same out-of-range check as for the start date; only the message is shown.
      Case Else
76:     MessageBox.Show("Kļūda case izvēlē !!!!")
77:
    End Select

80: IGridPVN.Enabled = False

    ' Turpmaak jaaaprekina pvn rinda pa radiijumam
    ' Tie cik vinjam ir pa kolonaam

    ' A 4021
100: IGridPVN.Cells("41", 2).Value = PVNAtskrindsumma(41, Datums1, Datums2)
101: IGridPVN.Cells("4101", 2).Value = PVNAtskrindsumma(4101, Datums1, Datums2)
110: IGridPVN.Cells("42", 2).Value = PVNAtskrindsumma(42, Datums1, Datums2)
111: IGridPVN.Cells("4201", 2).Value = PVNAtskrindsumma(4201, Datums1, Datums2)
112: IGridPVN.Cells("43", 2).Value = PVNAtskrindsumma(43, Datums1, Datums2)


    ' C 4022
130: IGridPVN.Cells("45", 2).Value = PVNAtskrindsumma(45, Datums1, Datums2)
131: IGridPVN.Cells("4501", 2).Value = PVNAtskrindsumma(4501, Datums1, Datums2)
140: IGridPVN.Cells("46", 2).Value = PVNAtskrindsumma(46, Datums1, Datums2)
150: IGridPVN.Cells("47", 2).Value = PVNAtskrindsumma(47, Datums1, Datums2)

    ' 4024
160: IGridPVN.Cells("48", 2).Value = PVNAtskrindsumma(48, Datums1, Datums2)
161: IGridPVN.Cells("4801", 2).Value = PVNAtskrindsumma(4801, Datums1, Datums2)
162: IGridPVN.Cells("4802", 2).Value = PVNAtskrindsumma(4802, Datums1, Datums2)
170: IGridPVN.Cells("49", 2).Value = PVNAtskrindsumma(49, Datums1, Datums2)

    ' E 4026
180: IGridPVN.Cells("50", 2).Value = PVNAtskrindsumma(50, Datums1, Datums2)

    ' F 4027
190: IGridPVN.Cells("51", 2).Value = PVNAtskrindsumma(51, Datums1, Datums2)
191: IGridPVN.Cells("5101", 2).Value = PVNAtskrindsumma(5101, Datums1, Datums2)

    ' G 4028
192: IGridPVN.Cells("52", 6).Value = PVNAtskrindsumma(52, Datums1, Datums2) +
    PVNAtskrindsumma(5201, Datums1, Datums2) +
    PVNAtskrindsumma(5202, Datums1, Datums2) +
    PVNAtskrindsumma(5203, Datums1, Datums2) +
    PVNAtskrindsumma(5204, Datums1, Datums2) +
    PVNAtskrindsumma(5205, Datums1, Datums2) +
    PVNAtskrindsumma(5206, Datums1, Datums2) +
    PVNAtskrindsumma(5207, Datums1, Datums2) +
    PVNAtskrindsumma(5208, Datums1, Datums2) +
    PVNAtskrindsumma(5209, Datums1, Datums2)
193: IGridPVN.Cells("53", 6).Value = PVNAtskrindsumma(53, Datums1, Datums2)
194: IGridPVN.Cells("5301", 6).Value = PVNAtskrindsumma(5301, Datums1, Datums2)


    'Tiek aizpildīta rinda  54
200: IGridPVN.Cells("54", 6).Value = PVNAtskrindsumma(54, Datums1, Datums2)
201: IGridPVN.Cells("55", 6).Value = PVNAtskrindsumma(55, Datums1, Datums2)
202: IGridPVN.Cells("56", 6).Value = PVNAtskrindsumma(56, Datums1, Datums2)
203: IGridPVN.Cells("5601", 6).Value = PVNAtskrindsumma(5601, Datums1, Datums2)
210: IGridPVN.Cells("67-57", 6).Value = PVNAtskrindsumma(57, Datums1, Datums2)

    'Tiek aizpildīta rinda  61
230: IGridPVN.Cells("61", 4).Value = PVNAtskrindsumma(61, Datums1, Datums2)
240: IGridPVN.Cells("62", 4).Value = PVNAtskrindsumma(62, Datums1, Datums2) +
    PVNAtskrindsumma(6201, Datums1, Datums2) +
    PVNAtskrindsumma(6202, Datums1, Datums2) +
    PVNAtskrindsumma(6203, Datums1, Datums2) +
    PVNAtskrindsumma(6204, Datums1, Datums2) +
    PVNAtskrindsumma(6205, Datums1, Datums2) +
    PVNAtskrindsumma(6206, Datums1, Datums2) +
    PVNAtskrindsumma(6207, Datums1, Datums2) +
    PVNAtskrindsumma(6208, Datums1, Datums2) +
    PVNAtskrindsumma(6209, Datums1, Datums2)
250: IGridPVN.Cells("63", 4).Value = PVNAtskrindsumma(63, Datums1, Datums2)
260: IGridPVN.Cells("64", 4).Value = PVNAtskrindsumma(64, Datums1, Datums2)
270: IGridPVN.Cells("65", 4).Value = PVNAtskrindsumma(65, Datums1, Datums2)
280: IGridPVN.Cells("66", 4).Value = PVNAtskrindsumma(66, Datums1, Datums2)
290: IGridPVN.Cells("67-57", 4).Value = PVNAtskrindsumma(67, Datums1, Datums2)

310: AprekinatPVNkopsummas()

320: IGridPVN.Enabled = True
9000: Exit Sub
' Catches any error raised in the sub, including those PVNAtskrindsumma re-raises, so one failed
' row query skips the remaining rows and the totals; Erl gives the numbered line. Enabling the
' grid here keeps it usable after a failure.
ErrorExit:
9030: Kluda("frmpvn08", "AprekinatPVN", Erl, Err.Number, Err.Source, Err.Description)
9040: Err.Clear()
9050: IGridPVN.Enabled = True
  End Sub



  ''' <summary>
  ''' Returns the sum of posted (Kontets = 1) entries whose PVN mode maps from the return row, dated
  ''' within the whole months from Datums1's month to Datums2's month. Any error is logged and
  ''' raised again to the caller. When no entry matches, SUM yields NULL, which counts as 0. Rows
  ''' 5201-5209 and 6201-6209 map to the same modes 481-489. An unlisted row leaves
  ''' the mode at 0. The upper bound is the last day of Datums2's month, from DateSerial(year, month
  ''' + 1, 0); for February 2024 that is day 29.
  ''' </summary>
  Private Function PVNAtskrindsumma(ByVal rinda As Integer, ByVal Datums1 As Date, ByVal Datums2 As Date) As Decimal
10: On Error GoTo ErrorExit
11: Dim Summa_Rez_1 As Decimal
12: Dim PVNRezims As Integer
20: PVNAtskrindsumma = -1

30: Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:   Using cmdb As New VistaDB.Provider.VistaDBCommand("", cnn)

33:     cnn.Open()

100:    If rinda = 41 Then PVNRezims = 110
101:    If rinda = 4101 Then PVNRezims = 111
110:    If rinda = 42 Then PVNRezims = 120
111:    If rinda = 4201 Then PVNRezims = 121
112:    If rinda = 43 Then PVNRezims = 100000000
120:    If rinda = 44 Then PVNRezims = 131
130:    If rinda = 45 Then PVNRezims = 132
131:    If rinda = 4501 Then PVNRezims = 10000000
140:    If rinda = 46 Then PVNRezims = 133
150:    If rinda = 47 Then PVNRezims = 134
160:    If rinda = 48 Then PVNRezims = 135
161:    If rinda = 4801 Then PVNRezims = 136
162:    If rinda = 4802 Then PVNRezims = 140
170:    If rinda = 49 Then PVNRezims = 141
180:    If rinda = 50 Then PVNRezims = 150
190:    If rinda = 51 Then PVNRezims = 160
191:    If rinda = 5101 Then PVNRezims = 161
200:    If rinda = 52 Then PVNRezims = 210
201:    If rinda = 5201 Then PVNRezims = 481
202:    If rinda = 5202 Then PVNRezims = 482
203:    If rinda = 5203 Then PVNRezims = 483
204:    If rinda = 5204 Then PVNRezims = 484
205:    If rinda = 5205 Then PVNRezims = 485
206:    If rinda = 5206 Then PVNRezims = 486
207:    If rinda = 5207 Then PVNRezims = 487

208:    If rinda = 5208 Then PVNRezims = 488
209:    If rinda = 5209 Then PVNRezims = 489
210:    If rinda = 53 Then PVNRezims = 220
211:    If rinda = 5301 Then PVNRezims = 221
220:    If rinda = 54 Then PVNRezims = 230
230:    If rinda = 55 Then PVNRezims = 240
240:    If rinda = 56 Then PVNRezims = 250
241:    If rinda = 5601 Then PVNRezims = 251
250:    If rinda = 57 Then PVNRezims = 260

260:
270:    If rinda = 61 Then PVNRezims = 410
280:    If rinda = 62 Then PVNRezims = 420

281:    If rinda = 6201 Then PVNRezims = 481
282:    If rinda = 6202 Then PVNRezims = 482
283:    If rinda = 6203 Then PVNRezims = 483
284:    If rinda = 6204 Then PVNRezims = 484
285:    If rinda = 6205 Then PVNRezims = 485
286:    If rinda = 6206 Then PVNRezims = 486
287:    If rinda = 6207 Then PVNRezims = 487
288:    If rinda = 6208 Then PVNRezims = 488
289:    If rinda = 6209 Then PVNRezims = 489

290:    If rinda = 63 Then PVNRezims = 430
300:    If rinda = 64 Then PVNRezims = 440
310:    If rinda = 65 Then PVNRezims = 450
320:    If rinda = 66 Then PVNRezims = 460
330:    If rinda = 67 Then PVNRezims = 470
340:
1000:   cmdb.CommandText = " SELECT SUM(Summa) " & _
         " FROM Hrono, HronoGram " & _
         " WHERE Hrono.HronoID = HronoGram.HronoID " & _
         " AND Kontets = 1 AND PVNRezims = " & PVNRezims & _
         " AND DokDatums >= '" & Datums1.Year & "-" & Datums1.Month.ToString("00") & "-01" & "T00:00:00' " & _
          " AND DokDatums <= '" & Datums2.Year & "-" & Datums2.Month.ToString("00") & "-" & DateSerial(Datums2.Year, Datums2.Month + 1, 0).Day & "T23:59:59' "
1010:   Summa_Rez_1 = ConvertToDecimal(cmdb.ExecuteScalar)
350:
      End Using
360:
    End Using
380: PVNAtskrindsumma = Summa_Rez_1

9000: Exit Function
' The logged text carries the row and both dates.
ErrorExit:
      ' The Err values are copied before Kluda is called, so that Err.Raise passes the original
      ' error upward whatever Kluda does to the Err object; the caller's On Error handler then
      ' receives it.
      Dim KludasNr As Integer = Err.Number, KludasAvots As String = Err.Source, KludasApraksts As String = Err.Description
9030: Kluda(Me.Name, "Function PVNAtskrindsumma; rinda;datums1;datums2 - " & rinda & " " & Datums1 & " " & Datums2, Erl, Err.Number, Err.Source, Err.Description)
9040: Err.Raise(KludasNr, KludasAvots, KludasApraksts)
    Exit Function
  End Function

  ''' <summary>
  ''' Derives the subtotal and balance cells from the values AprekinatPVN wrote, so it must run
  ''' after that fill. Each read is wrapped in IsNumeric so an empty cell counts as 0, except the
  ''' "60" and P-S cells, which this method fills earlier in the same pass; statement order
  ''' therefore matters. Column 4 P-S is row 60 minus row 66 plus row 67. Rows 70 and 80 split the
  ''' difference between the two P-S cells: with 500 in column 4 and 320 in column 6, row 70 gets
  ''' 180 and row 80 gets 0. Equal values give 0 in both.
  ''' </summary>
  Private Sub AprekinatPVNkopsummas()
10: On Error GoTo ErrorExit
29:
30: IGridPVN.Cells("40", 2).Value = _
        CDec(IIf(IsNumeric(IGridPVN.Cells("41", 2).Value), IGridPVN.Cells("41", 2).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("4101", 2).Value), IGridPVN.Cells("4101", 2).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("42", 2).Value), IGridPVN.Cells("42", 2).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("4201", 2).Value), IGridPVN.Cells("4201", 2).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("43", 2).Value), IGridPVN.Cells("43", 2).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("4802", 2).Value), IGridPVN.Cells("4802", 2).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("49", 2).Value), IGridPVN.Cells("49", 2).Value, 0))

80: IGridPVN.Cells("60", 4).Value = _
      CDec(IIf(IsNumeric(IGridPVN.Cells("61", 4).Value), IGridPVN.Cells("61", 4).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("62", 4).Value), IGridPVN.Cells("62", 4).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("63", 4).Value), IGridPVN.Cells("63", 4).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("64", 4).Value), IGridPVN.Cells("64", 4).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("65", 4).Value), IGridPVN.Cells("65", 4).Value, 0))

89:
90: IGridPVN.Cells("P-S", 4).Value = CDec(IGridPVN.Cells("60", 4).Value) - _
     CDec(IIf(IsNumeric(IGridPVN.Cells("66", 4).Value), IGridPVN.Cells("66", 4).Value, 0)) + _
     CDec(IIf(IsNumeric(IGridPVN.Cells("67-57", 4).Value), IGridPVN.Cells("67-57", 4).Value, 0))

99:
100: IGridPVN.Cells("P-S", 6).Value = _
      CDec(IIf(IsNumeric(IGridPVN.Cells("52", 6).Value), IGridPVN.Cells("52", 6).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("53", 6).Value), IGridPVN.Cells("53", 6).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("5301", 6).Value), IGridPVN.Cells("5301", 6).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("54", 6).Value), IGridPVN.Cells("54", 6).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("55", 6).Value), IGridPVN.Cells("55", 6).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("56", 6).Value), IGridPVN.Cells("56", 6).Value, 0)) + _
      CDec(IIf(IsNumeric(IGridPVN.Cells("67-57", 6).Value), IGridPVN.Cells("67-57", 6).Value, 0))
109:
110: IGridPVN.Cells("70", 4).Value = CDec(IIf(CDec(IGridPVN.Cells("P-S", 4).Value) - CDec(IGridPVN.Cells("P-S", 6).Value) >= 0, CDec(IGridPVN.Cells("P-S", 4).Value) - CDec(IGridPVN.Cells("P-S", 6).Value), 0))
119:
120: IGridPVN.Cells("80", 6).Value = CDec(IIf(CDec(IGridPVN.Cells("P-S", 6).Value) - CDec(IGridPVN.Cells("P-S", 4).Value) >= 0, CDec(IGridPVN.Cells("P-S", 6).Value) - CDec(IGridPVN.Cells("P-S", 4).Value), 0))

200: IGridPVN.Cols.AutoWidth()


9000: Exit Sub
' Logs and clears the error without re-raising, so AprekinatPVN carries on and re-enables the
' grid; cells after the failing statement keep their earlier values.
ErrorExit:
9030: Kluda("frmpvn08", "AprekinatPVNkopsummas", Erl, Err.Number, Err.Source, Err.Description)
9040: Err.Clear()
  End Sub


End Class
