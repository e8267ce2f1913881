' Builds a report of client events whose type lies between 0 and 10000 and whose date falls within
' the range chosen on frmalguatskaites, one row per event. DataInitialize opens the shared
' connection, registers four fields and runs the query. FetchData then reads one row per call into
' those fields, closing the reader and connection at the end of the rows. Both handlers pass
' errors to Kluda.
Partial Public Class aralgusaraksts21
    Inherits GrapeCity.ActiveReports.SectionReport


    Private Sub aralgusaraksts21_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize

10:     On Error GoTo Errorhandler

30:     PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

31:     Label3.Text = WelvadexVersija()

70:     _connection.Open()

120:    Label20.Text = GetAtslega("Company")
130:    Label21.Text = GetAtslega("NMR")
140:    Label89.Text = GetAtslega("Phone")

150:    Fields.Add("2")
160:    Fields.Add("4")
170:    Fields.Add("5")
180:    Fields.Add("6")

400:    cmd.CommandText = "SELECT KlientaNotikumsID, Nmr AS PK, Vards + ' ' + Uzvards AS VU, KlientaNotikumaDatums AS DMG, KlientaNotikumaTips AS ZK " _
                          & " FROM Klients, KlientaNotikums " _
                          & " WHERE Klients.KlientsID = KlientaNotikums.KlientsID AND " _
                          & " KlientaNotikumaTips < 10000 AND KlientaNotikumaTips > 0 " _
                          & " AND KlientaNotikumaDatums >= @DatumsNo AND " _
                          & " KlientaNotikumaDatums <= @DatumsLidz " _
                          & " Order BY KlientaNotikumaDatums, KlientaNotikumaTips"
        ' Clearing first keeps a repeated run from adding a second pair of parameters to the
        ' shared command.
        cmd.Parameters.Clear()
        ' Date drops the time of day, so the range starts at midnight.
        cmd.Parameters.AddWithValue("@DatumsNo", frmalguatskaites.DateTimePicker1.Value.Date)
        ' A day at 00:00 plus 86399 seconds becomes 23:59:59, so events late on the last day are
        ' still included.
        cmd.Parameters.AddWithValue("@DatumsLidz", frmalguatskaites.DateTimePicker2.Value.Date.AddSeconds(86399))
1101:   dread = cmd.ExecuteReader

9000:   Exit Sub
Errorhandler:
9030:   Kluda(Name, "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
        ' On success the connection stays open, because FetchData reads through it.
        _connection.Close()
    End Sub

    Private Sub aralgusaraksts21_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

10:     On Error GoTo Errorhandler

30:     eArgs.EOF = False

50:     If dread.Read = False Then
60:         eArgs.EOF = True
            ' Read returning False ends the data.
            _connection.Close()
            dread.Close()
            cmd.Dispose()
            _connection.Dispose()
70:         Exit Sub
        End If

110:    Fields("2").Value = dread("PK").ToString()
130:    Fields("4").Value = dread("VU").ToString()
140:    Fields("5").Value = If(IsDBNull(dread("DMG")), Nothing, CObj(CDate(dread("DMG"))))
150:    Fields("6").Value = dread("ZK").ToString()

9000:   Exit Sub
Errorhandler:

9030:   Kluda(Name, "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
        ' Setting EOF stops the report from calling FetchData again after an error.
        eArgs.EOF = True
        If dread IsNot Nothing Then dread.Close()
        _connection.Close()
    End Sub


End Class
