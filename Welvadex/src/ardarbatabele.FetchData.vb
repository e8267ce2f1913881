' Turns each record of a shared database reader into one row of an ActiveReports section report.
' The report raises FetchData for each row. Each call reads one record, copies the employee and
' the 31 day columns into report fields, and adds a total and a count of days worked. The reader,
' command and connection are class fields that must be open and executed before the first call.
' This handler only reads from them, and it closes and disposes them when the data runs out.
Imports GrapeCity.ActiveReports
Imports VistaDB.Provider

Partial Public Class ardarbatabele
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' EOF is reset to False first, so a row is printed unless the reader has no more records or an
    ''' error sends control to Kluda. In both of those cases EOF is set to True. A day whose text is
    ''' exactly "0" is shown blank, and every other value is copied as text.
    ''' </summary>
    Private Sub aralgasar1_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo Kluda
20:
30:     eArgs.EOF = False

50:     If dread.Read = False Then
51:         dread.Close()
52:         _connection.Close()
53:         cmd.Dispose()
54:         _connection.Dispose()
60:         eArgs.EOF = True
70:         Exit Sub
        End If

110:    Fields("Darbinieks").Value = CStr(dread("Darbinieks"))

120:    Fields("D1").Value = IIf(CStr(dread("D1")) = "0", "", CStr(dread("D1")))
130:    Fields("D2").Value = IIf(CStr(dread("D2")) = "0", "", CStr(dread("D2")))
140:    Fields("D3").Value = IIf(CStr(dread("D3")) = "0", "", CStr(dread("D3")))
150:    Fields("D4").Value = IIf(CStr(dread("D4")) = "0", "", CStr(dread("D4")))
160:    Fields("D5").Value = IIf(CStr(dread("D5")) = "0", "", CStr(dread("D5")))
170:    Fields("D6").Value = IIf(CStr(dread("D6")) = "0", "", CStr(dread("D6")))
180:    Fields("D7").Value = IIf(CStr(dread("D7")) = "0", "", CStr(dread("D7")))
190:    Fields("D8").Value = IIf(CStr(dread("D8")) = "0", "", CStr(dread("D8")))
200:    Fields("D9").Value = IIf(CStr(dread("D9")) = "0", "", CStr(dread("D9")))
210:    Fields("D10").Value = IIf(CStr(dread("D10")) = "0", "", CStr(dread("D10")))
220:    Fields("D11").Value = IIf(CStr(dread("D11")) = "0", "", CStr(dread("D11")))
230:    Fields("D12").Value = IIf(CStr(dread("D12")) = "0", "", CStr(dread("D12")))
231:    Fields("D13").Value = IIf(CStr(dread("D13")) = "0", "", CStr(dread("D13")))
232:    Fields("D14").Value = IIf(CStr(dread("D14")) = "0", "", CStr(dread("D14")))
240:    Fields("D15").Value = IIf(CStr(dread("D15")) = "0", "", CStr(dread("D15")))
250:    Fields("D16").Value = IIf(CStr(dread("D16")) = "0", "", CStr(dread("D16")))
260:    Fields("D17").Value = IIf(CStr(dread("D17")) = "0", "", CStr(dread("D17")))
270:    Fields("D18").Value = IIf(CStr(dread("D18")) = "0", "", CStr(dread("D18")))
280:    Fields("D19").Value = IIf(CStr(dread("D19")) = "0", "", CStr(dread("D19")))
290:    Fields("D20").Value = IIf(CStr(dread("D20")) = "0", "", CStr(dread("D20")))
300:    Fields("D21").Value = IIf(CStr(dread("D21")) = "0", "", CStr(dread("D21")))
310:    Fields("D22").Value = IIf(CStr(dread("D22")) = "0", "", CStr(dread("D22")))
320:    Fields("D23").Value = IIf(CStr(dread("D23")) = "0", "", CStr(dread("D23")))
330:    Fields("D24").Value = IIf(CStr(dread("D24")) = "0", "", CStr(dread("D24")))
340:    Fields("D25").Value = IIf(CStr(dread("D25")) = "0", "", CStr(dread("D25")))
350:    Fields("D26").Value = IIf(CStr(dread("D26")) = "0", "", CStr(dread("D26")))
360:    Fields("D27").Value = IIf(CStr(dread("D27")) = "0", "", CStr(dread("D27")))
370:    Fields("D28").Value = IIf(CStr(dread("D28")) = "0", "", CStr(dread("D28")))
380:    Fields("D29").Value = IIf(CStr(dread("D29")) = "0", "", CStr(dread("D29")))
390:    Fields("D30").Value = IIf(CStr(dread("D30")) = "0", "", CStr(dread("D30")))
400:    Fields("D31").Value = IIf(CStr(dread("D31")) = "0", "", CStr(dread("D31")))

        ' kopa adds the numeric value of every day column. Val reads only the leading number, so
        ' text that is not a number counts as 0. kopadiena counts only the days above zero, so a
        ' negative entry lowers ST but is not counted in DI. Example: D1=8, D3=4 and all other
        ' days 0 gives ST=12 and DI=2.
        Dim kopa, kopadiena As Decimal
420:    For i As Integer = 1 To 31
430:        kopa += CDec(Val(dread("D" & i)))
440:        kopadiena += CInt(IIf(Val(dread("D" & i)) > 0, 1, 0))
450:    Next

500:    Fields("ST").Value = kopa
510:    Fields("DI").Value = kopadiena
9000:   Exit Sub

' Erl reports the numbered line that failed, so the line numbers must stay. EOF is set True
' here, so after logging, the report ends instead of printing a partly filled row.
Kluda:
9030:   Kluda(Me.Name, NameOf(aralgasar1_FetchData), Erl(), CStr(Err.Number), Err.Source, Err.Description)
9035:   eArgs.EOF = True
9040:   Err.Clear()
    End Sub

End Class
