' Produces a portrait report listing client events of types above 0 and below 10000 whose dates
' fall between the two dates chosen on frmalguatskaites. DataInitialize fills the header labels,
' opens _dbConnection, registers four unbound fields and opens the reader dread over the query
' result. FetchData is then called once per row and copies the current record into those fields.
' When the rows run out, it closes the connection and reader and disposes the command and
' connection. The two handlers share _dbConnection, cmd and dread, so DataInitialize must run
' first. Both handlers send errors to Kluda instead of raising them.
Partial Public Class aralgusaraksts22
    Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Designer-created report controls; WithEvents lets handlers in this class subscribe to their
	''' events.
	''' </summary>
	Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
	Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label86 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label87 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label91 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label94 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label101 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label102 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label103 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label104 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label105 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label106 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label107 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label108 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label109 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label110 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label111 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label112 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label113 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label114 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label115 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label116 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Registers fields "2", "4", "5" and "6", whose keys must match those FetchData assigns. The
    ''' query joins each client to its events. The start picker's day is formatted as yyyy-MM-dd and
    ''' given T00:00:00, and the end day is given T23:59:59, so both whole days are included. A
    ''' one-day range therefore gives the same date with 00:00:00 and 23:59:59. Rows come ordered by
    ''' event date, then by event type.
    ''' </summary>
    Private Sub aralgusaraksts22_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
10:     On Error GoTo err_
30:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
31:     Label3.Text = WelvadexVersija()
70:     _dbConnection.Open()
120:    Label20.Text = GetAtslega("Company")
130:    Label21.Text = GetAtslega("NMR")
140:    Label89.Text = GetAtslega("Phone")
150:    Me.Fields.Add("2")
160:    Me.Fields.Add("4")
170:    Me.Fields.Add("5")
180:    Me.Fields.Add("6")

400:    cmd.CommandText = "SELECT KlientaNotikumsID, Nmr AS PK, Vards + ' ' + Uzvards AS VU, KlientaNotikumaDatums AS DMG, KlientaNotikumaTips AS ZK " & _
                           " FROM Klients, KlientaNotikums " & _
                           " WHERE Klients.KlientsID = KlientaNotikums.KlientsID AND " & _
                           " KlientaNotikumaTips < 10000 AND KlientaNotikumaTips > 0 " & _
                           " AND KlientaNotikumaDatums >= '" & frmalguatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") & "T00:00:00' AND " & _
                           " KlientaNotikumaDatums <= '" & frmalguatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") & "T23:59:59' " & _
                           " Order BY KlientaNotikumaDatums, KlientaNotikumaTips"
1101:   dread = cmd.ExecuteReader
9000:   Exit Sub
' Any failure is passed to Kluda with the handler name, error line and error details, then
' cleared. The sub still returns normally, so the report continues. If the failure came before
' ExecuteReader, FetchData may find no reader.
err_:
9030:   Call Kluda(Me.Name, "ActiveReport_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Each call advances dread by one record. Setting EOF to True tells the report engine that no
    ''' rows remain.
    ''' </summary>
    Private Sub aralgusaraksts21_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo err_
30:     eArgs.EOF = False
        ' With no reader, the report ends with no detail rows instead of throwing on dread.Read.
        If dread Is Nothing Then
            eArgs.EOF = True
            Exit Sub
        End If
50:     If dread.Read = False Then
60:         eArgs.EOF = True
            ' Cleanup happens only on the call that finds no further record, so the connection
            ' stays open while rows are being read. Errors raised here go to the handler below.
            _dbConnection.Close()
            dread.Close()
            cmd.Dispose()
            _dbConnection.Dispose()
70:         Exit Sub
        End If

110:    Me.Fields("2").Value = Convert.ToString(dread.Item("PK"))
130:    Me.Fields("4").Value = Convert.ToString(dread.Item("VU"))
140:    Me.Fields("5").Value = CType(dread.Item("DMG"), Date)
150:    Me.Fields("6").Value = Convert.ToString(dread.Item("ZK"))
9000:   Exit Sub
' EOF was already set to False, so after a failed conversion the current row is still treated as
' fetched. The fields not yet assigned keep whatever they held before, and fetching continues with
' the next call.
err_:
9030:   Call Kluda(Me.Name, "aralgusaraksts21_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
