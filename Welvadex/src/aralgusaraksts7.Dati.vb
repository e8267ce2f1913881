' Builds a one-page yearly payroll summary for one client, with all of its data filled in before
' any rows are fetched. DataInitialize reads the client ID from the current row of IGrid4 and the
' year from the current row of IGrid5 on frmalguatskaites. It then runs several queries over one
' shared connection and command, closing each reader before the next query, and writes the results
' into labels. Company details come from GetAtslega. FetchData ends the data stream at once, so
' the report shows only what DataInitialize set.
Imports VB = Microsoft.VisualBasic

Imports VistaDB
Imports VistaDB.Provider

Imports System.ComponentModel


Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class aralgusaraksts7

    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Label and line controls for the report layout; among these, Label79–Label81, Label84,
    ''' Label87, Label90, Label94, Label96 and Label98 receive values in DataInitialize, and the
    ''' rest keep their designer text.
    ''' </summary>
    Friend WithEvents Label76 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label77 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label78 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label79 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label80 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label81 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label82 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label83 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label84 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label85 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label86 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label87 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label88 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label89 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label90 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label91 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label92 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label93 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label94 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line68 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label95 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label96 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label97 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line69 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label98 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line70 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Runs once before any data is fetched and fills every data label. Each statement carries a
    ''' numeric label so that Erl() can report where an error occurred. The yearly totals query
    ''' wraps an aggregate subquery so that PirmsIINod clamps negative pre-tax income to zero: a
    ''' PirmsIIN of -12.50 is shown as 0.00, while 340.00 stays 340.00. Label87 and Label90 both
    ''' show the same IIN sum.
    ''' </summary>
    Private Sub aralgusaraksts7_DataInitialize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

10:     On Error GoTo ErrorHandler

30:     Me.PageSettings.Orientation = PageOrientation.Portrait


31:     Label3.Text = WelvadexVersija()


        ' A single connection opened with the shared multi-user read-write string; it is closed
        ' and disposed after the last query, or in the error handler.
        Dim cnnUzskaite As VistaDBConnection
        ' A single command whose CommandText is replaced for each query.
        Dim cmd1 As VistaDBCommand


        ' Reassigned by each ExecuteReader call; each reader is closed before the command runs its
        ' next query.
        Dim rdr1 As VistaDBDataReader
        ' Every query is built by concatenating the client ID and the year, each converted with
        ' CInt, so a non-numeric grid cell raises an error and sends control to ErrorHandler.
        Dim strSQL As String
        ' Built in two steps. The start is the date of the latest event of type 11, 12 or 13 in
        ' the chosen year, because rows are ordered DESC and only the first is read; without such
        ' an event it is 1 January. The end is the latest event of types 21–25, or 31 December
        ' otherwise. For the year 2014 with neither kind of event, the result is "No 01.01.2014.
        ' līdz 31.12.2014.".
        Dim strPeriods As String

40:     cnnUzskaite = New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
50:     cmd1 = New VistaDBCommand("", cnnUzskaite)

70:     cnnUzskaite.Open()

100:    Label15.Text = GetAtslega("vid")
101:    Label7.Text = frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value

110:    strSQL = "SELECT * FROM Klients WHERE KlientsID =" & _
                CInt(frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)

120:    cmd1.CommandText = strSQL

130:    rdr1 = cmd1.ExecuteReader()

140:    If rdr1.Read() Then
150:        Label16.Text = rdr1("Vards") & " " & rdr1("Uzvards")
160:        Label4.Text = rdr1("Iela") & ", " & rdr1("Pilseta") & ", " & rdr1("Pastsid")
170:        Label23.Text = rdr1("Nmr")
        End If

210:    rdr1.Close()


300:    strSQL = "SELECT * FROM KlientaNotikums  WHERE KlientsID = " & _
                CInt(frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value) & " ORDER BY KlientaNotikumaTips"

310:    cmd1.CommandText = strSQL

320:    rdr1 = cmd1.ExecuteReader()

330:    Do While rdr1.Read()
340:        If CInt(rdr1("KlientaNotikumaTips")) = 10024 Then
                ' Events are read in type order, and every matching row overwrites the label, so
                ' if a client has several events of type 10024, the last one read is shown.
                Label5.Text = rdr1("KlientaNotikumateksts")
            End If

350:        If CInt(rdr1("KlientaNotikumaTips")) = 10021 Then
                ' The same overwrite rule applies here to type 10021: the last matching row wins.
                Label2.Text = rdr1("KlientaNotikumateksts")
            End If

360:        If CInt(rdr1("KlientaNotikumaTips")) = 10022 Then
                ' Type 10022 also follows the last-row-wins rule.
                Label21.Text = rdr1("KlientaNotikumateksts")
            End If

370:        Label19.Text = ""
        Loop

390:    rdr1.Close()

400:    Label25.Text = ""
410:    Label31.Text = ""
420:    Label27.Text = ""

430:    Label35.Text = GetAtslega("Company")
440:    Label36.Text = GetAtslega("Nmr")
450:    Label39.Text = GetAtslega("Iela") & ", " & GetAtslega("Pilseta") & ", " & GetAtslega("Pastsid")
460:    Label40.Text = GetAtslega("Teritorijaskods")

490:    Label46.Text = "Darba alga"

500:    strSQL = "SELECT * FROM KlientaNotikums  WHERE KlientsID = " & _
                CInt(frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value) & _
                " AND KlientaNotikumaTips  > 10 AND KlientaNotikumaTips < 14 " & _
                " AND YEAR(KlientaNotikumaDatums) = " & _
                CInt(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value) & _
                " ORDER BY KlientaNotikumaDatums DESC"

510:    cmd1.CommandText = strSQL

520:    rdr1 = cmd1.ExecuteReader()

530:    If rdr1.HasRows Then

540:        rdr1.Read()

550:        strPeriods = "No " & String.Format("{0:dd.MM.yyyy.}", rdr1("KlientaNotikumaDatums"))

        Else
570:        strPeriods = "No 01.01." & frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value & "."

        End If


590:    rdr1.Close()

600:    strSQL = "SELECT * FROM KlientaNotikums  WHERE KlientsID = " & _
            CInt(frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value) & _
                " AND KlientaNotikumaTips  > 20 AND KlientaNotikumaTips < 26 " & _
            " AND YEAR(KlientaNotikumaDatums) = " & _
                CInt(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value) & _
                " ORDER BY KlientaNotikumaDatums DESC"

610:    cmd1.CommandText = strSQL
620:    rdr1 = cmd1.ExecuteReader()


630:    If rdr1.HasRows Then

640:        rdr1.Read()

650:        strPeriods = strPeriods & " līdz " & String.Format("{0:dd.MM.yyyy.}", rdr1("KlientaNotikumaDatums"))

        Else
670:        strPeriods = strPeriods & " līdz 31.12." & frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value & "."
        End If

690:    rdr1.Close()

700:    Label47.Text = strPeriods
710:    Label48.Text = ""

980:    strSQL = "SELECT SUM(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + " & _
            "Slimiba + Iempensijuf + Citiienakumi + NeapliekIen)  AS Bruto, "

990:    strSQL = strSQL & " SUM(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + " & _
            "Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - " & _
            "Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev) AS PirmsIIN, "

1000:   strSQL = strSQL & " SUM(Neapliekmin) AS Neapliekmin, "
1010:   strSQL = strSQL & " SUM(Neapliekinval) AS Neapliekinval, "
1015:   strSQL = strSQL & " SUM(IIN) AS IIN, "
1016:   strSQL = strSQL & " SUM(Socnem) AS Socnem, "
1020:   strSQL = strSQL & " SUM(Neapliekapg) AS Neapliekapg, "
1025:   strSQL = strSQL & " SUM(NeapliekIen) AS NeapliekIen, "
1026:   strSQL = strSQL & " SUM(Neapliekpolrep) AS Neapliekpolrep, "
1027:   strSQL = strSQL & " SUM(Neaplieknacpretkd) AS Neaplieknacpretkd, "
1028:   strSQL = strSQL & " SUM(Neapliekiempensijuf) AS Neapliekiempensijuf, "
1029:   strSQL = strSQL & " SUM(Attaisnotieizdev) AS Attaisnotieizdev "

1030:   strSQL = strSQL & " FROM Alga, Algassaraksts "

1040:   strSQL = strSQL & " WHERE Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID "

1050:   strSQL = strSQL & " AND YEAR(AprMenesis) = '" & CInt(VB.Trim(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value)) & "'"
1060:   strSQL = strSQL & " AND KlientsID = " & _
            CInt(frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)

1070:   strSQL = "SELECT *, IIF(PirmsIIN > 0, PirmsIIN ,0) AS PirmsIINod FROM (" & strSQL & ")"

1080:   cmd1.CommandText = strSQL
1090:   rdr1 = cmd1.ExecuteReader()

1100:   If rdr1.HasRows Then
1110:       rdr1.Read()

1120:       Label52.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Bruto")))
1130:       Label55.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("NeapliekIen")))
1140:       Label58.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Neapliekmin")))
1150:       Label61.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Neapliekapg")))
1160:       Label69.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Neapliekinval")))
1170:       Label70.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Neapliekpolrep")))
1180:       Label71.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Neaplieknacpretkd")))
1190:       Label79.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Socnem")))
1200:       Label80.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Neapliekiempensijuf")))
1210:       Label81.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("Attaisnotieizdev")))

1220:       Label84.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("PirmsIINod")))
1230:       Label87.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("IIN")))
1240:       Label90.Text = String.Format("{0:0.00}", ConvertToDecimal(rdr1("IIN")))


        End If

2000:   rdr1.Close()

2010:   cnnUzskaite.Close()

2020:   cmd1.Dispose()
2030:   cnnUzskaite.Dispose()

3000:   Label94.Text = GetAtslega("Direktors")
3010:   Label96.Text = GetAtslega("Gramatvedis")
3020:   Label98.Text = GetAtslega("Phone")

3030:   If BilancesValuta = "LVL" Then
            ' Only the exact value "LVL" selects the lats wording.
            Label49.Text = "lati,santīmi"
        Else
            ' Any other value of BilancesValuta, including an empty one, selects the euro wording.
            Label49.Text = "euro,centi"
        End If

9000:   Exit Sub

' Logs the form name, method name, line label, error number, source and description through Kluda,
' and then clears the error. The Sub then ends without rethrowing, so the report still renders
' with whatever labels were set before the failure.
ErrorHandler:
9030:   Kluda(Me.Name, "aralgusaraksts7_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

        ' rdr1 is still Nothing if the error occurred before the first ExecuteReader, which is why
        ' each object is checked before it is released.
        If Not rdr1 Is Nothing Then rdr1.Close()
        ' cmd1 is still Nothing if the failure happened before its creation at label 50.
        If Not cmd1 Is Nothing Then cmd1.Dispose()
        ' Disposing the connection here also covers a failure that happens while the connection is
        ' open, since the normal Close at label 2010 is then skipped.
        If Not cnnUzskaite Is Nothing Then cnnUzskaite.Dispose()

    End Sub

    ''' <summary>
    ''' Setting EOF to True on the first call tells the report that there are no data records. The
    ''' detail section therefore never binds to rows, and the output consists only of the labels
    ''' filled in DataInitialize.
    ''' </summary>
    Private Sub aralgusaraksts7_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

10:     On Error GoTo ErrorHandler

30:     eArgs.EOF = True


9000:   Exit Sub

' Uses the same logging pattern as DataInitialize; an error here is recorded and then cleared.
ErrorHandler:
9030:   Kluda(Me.Name, "aralgusaraksts7_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub

End Class
