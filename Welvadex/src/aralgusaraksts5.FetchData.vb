' Fills one report row from the shared reader dread on each FetchData call, with cmd and
' _connection as its command and connection, which must be open before the report runs. Each call
' advances the reader once, maps its columns to numbered fields and leaves EOF False so the engine
' asks again. When rows run out or any step fails, the reader, command and connection are released
' and EOF is set, ending the report.
Partial Public Class aralgusaraksts5
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The report engine raises this once per detail row; fields keep the values set here until the
    ''' next call.
    ''' </summary>
    Private Sub aralgusaraksts5_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

10:     On Error GoTo Kluda

30:     eArgs.EOF = False
50:     If dread.Read = False Then
51:         dread.Close()
52:         cmd.Dispose()
53:         _connection.Close()
54:         _connection.Dispose()

60:         eArgs.EOF = True

70:         Return 'pazīmē, ka nākamais ieraksts nav, un atgriežas
        End If

110:    Fields("2").Value = Menesis(CDate(dread("AprMenesis")).Month)
130:    Fields("4").Value = CDec(dread("Faktdiena"))
140:    Fields("5").Value = CDec(dread("Plandiena"))
150:    Fields("6").Value = CDec(dread("Faktstunda"))
160:    Fields("7").Value = CDec(dread("Faktalgasdiena"))
170:    Fields("8").Value = CDec(dread("Faktalgasstunda"))
180:    Fields("9").Value = CDec(dread("Piemaksa"))
190:    Fields("10").Value = CDec(dread("Slimiba"))
200:    Fields("11").Value = CDec(dread("Atvalin"))
210:    Fields("12").Value = CDec(dread("PiemaksaVirsSt"))
220:    Fields("13").Value = CDec(dread("PiemaksaNakts"))
230:    Fields("14").Value = CDec(dread("Iempensijuf"))
240:    Fields("15").Value = CDec(dread("Citiienakumi"))
250:    Fields("16").Value = CDec(dread("Neapliekien"))
260:    Fields("17").Value = CDec(dread("Bruto"))
270:    Fields("18").Value = CDec(dread("Socnem"))
280:    Fields("19").Value = CDec(dread("Socdev"))
290:    Fields("20").Value = CDec(dread("Neapliekmin"))
300:    Fields("21").Value = CDec(dread("Neapliekapg"))
310:    Fields("22").Value = CDec(dread("Neapliekpolrep"))
320:    Fields("23").Value = CDec(dread("Neaplieknacpretkd"))
330:    Fields("24").Value = CDec(dread("Neapliekinval"))
340:    Fields("25").Value = CDec(dread("Attaisnotieizdev"))
350:    Fields("26").Value = CDec(dread("Neapliekiempensijuf"))
360:    Fields("27").Value = CDec(dread("PirmsIIN"))
370:    Fields("28").Value = CDec(dread("IIN"))
380:    Fields("29").Value = CDec(dread("Iempensijuf"))
390:    Fields("30").Value = CDec(dread("Atvilkumi"))
400:    Fields("31").Value = CDec(dread("Avanss"))
410:    Fields("32").Value = CDec(dread("Ietur"))
420:    Fields("33").Value = CDec(dread("Izmaksa"))

9000:   Exit Sub
' Erl gives the numeric label of the failing statement, which is why every statement carries one.
' After the error is cleared, the reader, command and connection are closed and EOF is set, so the report ends.
Kluda:
9030:   Kluda(Name, "aralgusaraksts5_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9050:   If dread IsNot Nothing Then dread.Close()
9060:   If cmd IsNot Nothing Then cmd.Dispose()
9070:   If _connection IsNot Nothing Then
9080:       _connection.Close()
9090:       _connection.Dispose()
        End If
9100:   eArgs.EOF = True
    End Sub
End Class
