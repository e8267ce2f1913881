' Fills a VAT report grid for a chosen year and period, then derives its totals. AprekinatPVN
' turns the year text in ComboBox1 and the period index in ComboBox2 into a start and an end date.
' It then calls PVNAtskrindsumma once per report row and writes each database sum into a fixed row
' key and column of IGridPVN. PVNAtskrindsumma maps the row number to a regime code and sums Summa
' over the whole months the two dates span. AprekinatPVNkopsummas has to run after the row cells
' are filled, because it reads them back to build the subtotals and the final payable or
' refundable amount.
Imports TenTec.Windows.iGridLib

Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the report period as an index: 0–11 are single months, 12–15 are quarters and 16–17
    ''' are half-years; any other index falls into the Case Else branches of AprekinatPVN.
    ''' </summary>
    Friend WithEvents ComboBox2 As ComboBox
    ''' <summary>
    ''' Its Text is passed straight to New Date as the year, so it must convert to a whole number;
    ''' otherwise AprekinatPVN jumps to its error handler.
    ''' </summary>
    Friend WithEvents ComboBox1 As ComboBox
    ''' <summary>
    ''' Cells are addressed by a row key string and a column index, and columns 2, 4 and 6 hold the
    ''' separate report sections; the shared key "67-57" carries row 67 in column 4 and row 57 in
    ''' column 6.
    ''' </summary>
    Friend WithEvents IGridPVN As iGrid

    ''' <summary>
    ''' Disables the grid while filling it and re-enables it on both the normal and the error path.
    ''' PVNAtskrindsumma raises its errors again, so one failed query sends control to Error_Renamed
    ''' and leaves the later cells and the totals unchanged. Rows 52 and 62 each add five sub-rows
    ''' that PVNAtskrindsumma maps to the same regimes 481–485, so both cells include those sums.
    ''' </summary>
    Private Sub AprekinatPVN()
        '
        Dim PVNsakuma As DateTime
        Dim PVNbeigas As DateTime
        '
10:     On Error GoTo Error_Renamed
39:
40:
41:     Select Case ComboBox2.SelectedIndex
            ' Months: index 0 is January, so index 4 starts on the first of May.
            Case 0 To 11
42:             PVNsakuma = New Date(ComboBox1.Text, ComboBox2.SelectedIndex + 1, 1)
43:
            ' Quarters: index 12 gives (1)*3-2 = month 1, 13 gives 4, 14 gives 7 and 15 gives 10.
            Case 12 To 15
44:             PVNsakuma = New Date(ComboBox1.Text, (ComboBox2.SelectedIndex - 11) * 3 - 2, 1)
45:
            ' Half-years: index 16 gives (1)*6-5 = month 1 and index 17 gives (2)*6-5 = month 7.
            Case 16 To 17
46:             PVNsakuma = New Date(ComboBox1.Text, (ComboBox2.SelectedIndex - 15) * 6 - 5, 1)
47:
            ' With an index outside 0–17 only the message is shown, PVNsakuma keeps its default
            ' value, and execution goes on into the queries.
            Case Else
48:             MessageBox.Show("Kļūda case izvēlē !!!!")
49:
        End Select
60:
61:     Select Case ComboBox2.SelectedIndex
            ' The first day of the next month minus one day gives the month's last day, so index 1
            ' ends on February 28 or 29 depending on the year. PVNAtskrindsumma rebuilds the end
            ' day itself with DateSerial(year, month + 1, 0). That is day zero of the next month,
            ' so month 12 rolls into the next year's January and still yields 31.
            Case 0 To 11
62:             PVNbeigas = New Date(ComboBox1.Text, ComboBox2.SelectedIndex + 1, 1).AddMonths(1).AddDays(-1)
63:
            ' Quarter and half-year ends are fixed days that match the start months chosen above,
            ' so index 12 covers months 1 to 3.
            Case 12
64:             PVNbeigas = New Date(ComboBox1.Text, 3, 31)
65:
            Case 13
66:             PVNbeigas = New Date(ComboBox1.Text, 6, 30)
67:
            Case 14
68:             PVNbeigas = New Date(ComboBox1.Text, 9, 30)
69:
            Case 15
70:             PVNbeigas = New Date(ComboBox1.Text, 12, 31)
71:
            ' Half-years end in June or December and reuse the same end days as quarters 13 and
            ' 15.
            Case 16
72:             PVNbeigas = New Date(ComboBox1.Text, 6, 30)
73:
            Case 17
74:             PVNbeigas = New Date(ComboBox1.Text, 12, 31)
75:
            ' This is the same fallback as in the first Select, and PVNbeigas keeps its default
            ' value.
            Case Else
76:             MessageBox.Show("Kļūda case izvēlē !!!!")
77:
        End Select

80:     IGridPVN.Enabled = False

100:    IGridPVN.Cells.Item("41", 2).Value = PVNAtskrindsumma(41, PVNsakuma, PVNbeigas)
101:    IGridPVN.Cells.Item("4101", 2).Value = PVNAtskrindsumma(4101, PVNsakuma, PVNbeigas)
110:    IGridPVN.Cells.Item("42", 2).Value = PVNAtskrindsumma(42, PVNsakuma, PVNbeigas)
120:    IGridPVN.Cells.Item("44", 2).Value = PVNAtskrindsumma(44, PVNsakuma, PVNbeigas)
130:    IGridPVN.Cells.Item("45", 2).Value = PVNAtskrindsumma(45, PVNsakuma, PVNbeigas)
140:    IGridPVN.Cells.Item("46", 2).Value = PVNAtskrindsumma(46, PVNsakuma, PVNbeigas)
150:    IGridPVN.Cells.Item("47", 2).Value = PVNAtskrindsumma(47, PVNsakuma, PVNbeigas)
160:    IGridPVN.Cells.Item("48", 2).Value = PVNAtskrindsumma(48, PVNsakuma, PVNbeigas)
161:    IGridPVN.Cells.Item("4801", 2).Value = PVNAtskrindsumma(4801, PVNsakuma, PVNbeigas)
162:    IGridPVN.Cells.Item("4802", 2).Value = PVNAtskrindsumma(4802, PVNsakuma, PVNbeigas)
170:    IGridPVN.Cells.Item("49", 2).Value = PVNAtskrindsumma(49, PVNsakuma, PVNbeigas)
180:    IGridPVN.Cells.Item("50", 2).Value = PVNAtskrindsumma(50, PVNsakuma, PVNbeigas)
190:    IGridPVN.Cells.Item("51", 2).Value = PVNAtskrindsumma(51, PVNsakuma, PVNbeigas)
191:    IGridPVN.Cells.Item("52", 6).Value = PVNAtskrindsumma(52, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(5201, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(5202, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(5203, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(5204, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(5205, PVNsakuma, PVNbeigas)
192:    IGridPVN.Cells.Item("53", 6).Value = PVNAtskrindsumma(53, PVNsakuma, PVNbeigas)
200:    IGridPVN.Cells.Item("54", 6).Value = PVNAtskrindsumma(54, PVNsakuma, PVNbeigas)
201:    IGridPVN.Cells.Item("55", 6).Value = PVNAtskrindsumma(55, PVNsakuma, PVNbeigas)
202:    IGridPVN.Cells.Item("56", 6).Value = PVNAtskrindsumma(56, PVNsakuma, PVNbeigas)
210:    IGridPVN.Cells.Item("67-57", 6).Value = PVNAtskrindsumma(57, PVNsakuma, PVNbeigas)
230:    IGridPVN.Cells.Item("61", 4).Value = PVNAtskrindsumma(61, PVNsakuma, PVNbeigas)
240:    IGridPVN.Cells.Item("62", 4).Value = PVNAtskrindsumma(62, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(6201, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(6202, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(6203, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(6204, PVNsakuma, PVNbeigas) + PVNAtskrindsumma(6205, PVNsakuma, PVNbeigas)
250:    IGridPVN.Cells.Item("63", 4).Value = PVNAtskrindsumma(63, PVNsakuma, PVNbeigas)
260:    IGridPVN.Cells.Item("64", 4).Value = PVNAtskrindsumma(64, PVNsakuma, PVNbeigas)
270:    IGridPVN.Cells.Item("65", 4).Value = PVNAtskrindsumma(65, PVNsakuma, PVNbeigas)
280:    IGridPVN.Cells.Item("66", 4).Value = PVNAtskrindsumma(66, PVNsakuma, PVNbeigas)
290:    IGridPVN.Cells.Item("67-57", 4).Value = PVNAtskrindsumma(67, PVNsakuma, PVNbeigas)

310:    AprekinatPVNkopsummas()

320:    IGridPVN.Enabled = True
9000:   Exit Sub

' Logs the failure with the last line label reached (Erl), then clears the error and turns the
' grid back on so the form stays usable.
Error_Renamed:
9030:   Kluda(Me.Name, "AprekinatPVN", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Clear()
9050:   IGridPVN.Enabled = True
    End Sub

    ''' <summary>
    ''' Sums Summa for the regime mapped to row rinda. Only the year and month of each date are
    ''' used; the day parts are ignored. Any error is logged and raised again to the caller.
    ''' </summary>
    Private Function PVNAtskrindsumma(ByVal rinda As Integer, ByVal Datums1 As Date, ByVal Datums2 As Date) As Decimal
        '
        Dim PVNRezims As Integer
        ' The result is assigned only after the query succeeds.
        Dim sumDecimal As Decimal

        '
10:     On Error GoTo Error_Renamed
11:
12:
20:     PVNAtskrindsumma = -1

30:     Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:         Using writer As New VistaDB.Provider.VistaDBCommand("", cnn)
33:             cnn.Open()

100:            If rinda = 41 Then PVNRezims = 110
101:            If rinda = 4101 Then PVNRezims = 111
110:            If rinda = 42 Then PVNRezims = 120
120:            If rinda = 44 Then PVNRezims = 131
130:            If rinda = 45 Then PVNRezims = 132
140:            If rinda = 46 Then PVNRezims = 133
150:            If rinda = 47 Then PVNRezims = 134
160:            If rinda = 48 Then PVNRezims = 135
161:            If rinda = 4801 Then PVNRezims = 136
162:            If rinda = 4802 Then PVNRezims = 140
170:            If rinda = 49 Then PVNRezims = 141
180:            If rinda = 50 Then PVNRezims = 150
190:            If rinda = 51 Then PVNRezims = 160
200:            If rinda = 52 Then PVNRezims = 210
201:            If rinda = 5201 Then PVNRezims = 481
202:            If rinda = 5202 Then PVNRezims = 482
203:            If rinda = 5203 Then PVNRezims = 483
204:            If rinda = 5204 Then PVNRezims = 484
205:            If rinda = 5205 Then PVNRezims = 485
210:            If rinda = 53 Then PVNRezims = 220
220:            If rinda = 54 Then PVNRezims = 230
230:            If rinda = 55 Then PVNRezims = 240
240:            If rinda = 56 Then PVNRezims = 250
250:            If rinda = 57 Then PVNRezims = 260
260:
270:            If rinda = 61 Then PVNRezims = 410
280:            If rinda = 62 Then PVNRezims = 420
281:            If rinda = 6201 Then PVNRezims = 481
282:            If rinda = 6202 Then PVNRezims = 482
283:            If rinda = 6203 Then PVNRezims = 483
284:            If rinda = 6204 Then PVNRezims = 484
285:            If rinda = 6205 Then PVNRezims = 485
290:            If rinda = 63 Then PVNRezims = 430
300:            If rinda = 64 Then PVNRezims = 440
310:            If rinda = 65 Then PVNRezims = 450
320:            If rinda = 66 Then PVNRezims = 460
330:            If rinda = 67 Then PVNRezims = 470
340:
1000:           writer.CommandText = " SELECT SUM(Summa) " & _
                                     " FROM Hrono, HronoGram " & _
                                     " WHERE Hrono.HronoID = HronoGram.HronoID " & _
                                     " AND Kontets = 1" & _
                                     " AND PVNRezims = " & PVNRezims & _
                                     " AND DokDatums >= '" & Datums1.Year & "-" & Datums1.Month.ToString("00") & "-01T00:00:00' " & _
                                     " AND DokDatums <= '" & Datums2.Year & "-" & Datums2.Month.ToString("00") & "-" & DateSerial(Datums2.Year, Datums2.Month + 1, 0).Day & "T23:59:59' "
1010:           sumDecimal = ConvertToDecimal(writer.ExecuteScalar())
350:
            End Using
360:
        End Using
380:    PVNAtskrindsumma = sumDecimal
9000:   Exit Function
' Errors from the connection, the query or the conversion land here, and the caller's own handler
' receives them after logging.
Error_Renamed:
        ' The error details are copied first so that Err.Raise re-raises the original number,
        ' source and description even if the call to Kluda changes the Err object.
        Dim KludasNr As Integer = Err.Number, KludasAvots As String = Err.Source, KludasApraksts As String = Err.Description
9030:   Kluda(Me.Name, "Function PVNAtskrindsumma; rinda;datums1;datums2 - " & rinda & " " & Datums1 & " " & Datums2, CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Raise(KludasNr, KludasAvots, KludasApraksts)

    End Function

    ''' <summary>
    ''' Reads the filled cells back and derives the totals. A non-numeric or empty cell counts as 0
    ''' through IsNumeric, so a cell that was never written adds nothing, such as row 43, which
    ''' AprekinatPVN does not set. Row 40 in column 2 sums rows 41, 4101, 42, 43, 4802 and 49. Row
    ''' 60 in column 4 sums rows 61–65. P-S in column 4 is row 60 minus row 66 plus row 67, and P-S
    ''' in column 6 sums rows 52–57. Rows 70 and 80 split the difference so that at most one is
    ''' positive. For example, with 500 and 320 row 70 gets 180 and row 80 gets 0.
    ''' </summary>
    Private Sub AprekinatPVNkopsummas()
        '
10:     On Error GoTo Error_Renamed
        ' Summas pvn rezīmā
29:
30:     IGridPVN.Cells.Item("40", 2).Value = CDec(IIf(IsNumeric(IGridPVN.Cells.Item("41", 2).Value), IGridPVN.Cells.Item("41", 2).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("4101", 2).Value), IGridPVN.Cells.Item("4101", 2).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("42", 2).Value), IGridPVN.Cells.Item("42", 2).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("43", 2).Value), IGridPVN.Cells.Item("43", 2).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("4802", 2).Value), IGridPVN.Cells.Item("4802", 2).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("49", 2).Value), IGridPVN.Cells.Item("49", 2).Value, 0))

80:     IGridPVN.Cells.Item("60", 4).Value = CDec(IIf(IsNumeric(IGridPVN.Cells.Item("61", 4).Value), IGridPVN.Cells.Item("61", 4).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("62", 4).Value), IGridPVN.Cells.Item("62", 4).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("63", 4).Value), IGridPVN.Cells.Item("63", 4).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("64", 4).Value), IGridPVN.Cells.Item("64", 4).Value, 0)) + _
                                             CDec(IIf(IsNumeric(IGridPVN.Cells.Item("65", 4).Value), IGridPVN.Cells.Item("65", 4).Value, 0))
89:
90:     IGridPVN.Cells.Item("P-S", 4).Value = CDec(IGridPVN.Cells.Item("60", 4).Value) - _
                  CDec(IIf(IsNumeric(IGridPVN.Cells.Item("66", 4).Value), IGridPVN.Cells.Item("66", 4).Value, 0)) + _
                  CDec(IIf(IsNumeric(IGridPVN.Cells.Item("67-57", 4).Value), IGridPVN.Cells.Item("67-57", 4).Value, 0))
99:
100:    IGridPVN.Cells.Item("P-S", 6).Value = CDec(IIf(IsNumeric(IGridPVN.Cells.Item("52", 6).Value), IGridPVN.Cells.Item("52", 6).Value, 0)) + _
                                              CDec(IIf(IsNumeric(IGridPVN.Cells.Item("53", 6).Value), IGridPVN.Cells.Item("53", 6).Value, 0)) + _
                                              CDec(IIf(IsNumeric(IGridPVN.Cells.Item("54", 6).Value), IGridPVN.Cells.Item("54", 6).Value, 0)) + _
                                              CDec(IIf(IsNumeric(IGridPVN.Cells.Item("55", 6).Value), IGridPVN.Cells.Item("55", 6).Value, 0)) + _
                                              CDec(IIf(IsNumeric(IGridPVN.Cells.Item("56", 6).Value), IGridPVN.Cells.Item("56", 6).Value, 0)) + _
                                              CDec(IIf(IsNumeric(IGridPVN.Cells.Item("67-57", 6).Value), IGridPVN.Cells.Item("67-57", 6).Value, 0))
109:
110:    IGridPVN.Cells.Item("70", 4).Value = CDec(IIf(CDec(IGridPVN.Cells.Item("P-S", 4).Value) - CDec(IGridPVN.Cells.Item("P-S", 6).Value) >= 0, CDec(IGridPVN.Cells.Item("P-S", 4).Value) - CDec(IGridPVN.Cells.Item("P-S", 6).Value), 0))
119:
120:    IGridPVN.Cells.Item("80", 6).Value = CDec(IIf(CDec(IGridPVN.Cells.Item("P-S", 6).Value) - CDec(IGridPVN.Cells.Item("P-S", 4).Value) >= 0, CDec(IGridPVN.Cells.Item("P-S", 6).Value) - CDec(IGridPVN.Cells.Item("P-S", 4).Value), 0))
        '
200:    IGridPVN.Cols.AutoWidth()
210:    IGridPVN.Rows.AutoHeight()

9000:   Exit Sub

' Errors are logged and cleared without being raised, so AprekinatPVN carries on and re-enables
' the grid, but the auto-sizing is skipped.
Error_Renamed:
9030:   Kluda(Me.Name, "AprekinatPVNkopsummas", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
