''' <summary>
''' Builds a report that lists, for each item text, the total quantity, the average price and the
''' total amount from documents of type 7, filtered by the client and date range chosen on
''' frmreksaraksti. DataInitialize fills the header labels, registers four unbound fields, opens the
''' connection and starts a single data reader. FetchData then copies one reader row into the fields
''' per call until the rows run out. ReportEnd releases the command and the connection. The
''' connection, command and reader are class fields, so the reader stays open between FetchData
''' calls. Each handler passes its errors to Kluda together with the numeric line label from Erl.
''' </summary>
Public Class arrekstatistika
    '-------------------------------------------------------------------------------
    '27.09.09.
    '-------------------------------------------------------------------------------
    Dim cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' The command is bound to cnn now, but its text is set only in DataInitialize.
    ''' </summary>
    Dim cmd As New VistaDB.Provider.VistaDBCommand("", cnn)
    Dim dread As VistaDB.Provider.VistaDBDataReader
    '-------------------------------------------------------------------------------

    Private Sub arrekstatistika_DataInitialize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:
        On Error GoTo ErrorHandler
        '-------------------------------------------------------------------------------
        '28.09.09.
        '-------------------------------------------------------------------------------
        Dim strSQL As String
        '-------------------------------------------------------------------------------
30:
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
50:
        Label20.Text = GetAtslega("Company")
60:
        Label21.Text = GetAtslega("NMR")
70:
        Label3.Text = WelvadexVersija()
90:
        ' Echoes the chosen filter in the header so the printed page shows which client and dates
        ' produced it.
        Label24.Text = "Atlase: " & _
                       "KLIENTS:" & frmreksaraksti.ComboBox1.Text & "; " & _
                       "Laika periodā no " & _
                       frmreksaraksti.DateTimePicker1.Value.ToString("dd.MM.yyyy.") & " " & _
                       "līdz " & _
                       frmreksaraksti.DateTimePicker2.Value.ToString("dd.MM.yyyy.")
        '-------------------------------------------------------------------------------
100:
        ' The field names "1" to "4" are the keys that FetchData writes to, in the order item,
        ' quantity, average, amount.
        Me.Fields.Add("1")
110:
        Me.Fields.Add("2")
120:
        Me.Fields.Add("3")
130:
        Me.Fields.Add("4")
        '-------------------------------------------------------------------------------
200:
        ' The connection stays open until ReportEnd, because the reader depends on it for every
        ' FetchData call.
        cnn.Open()
        '-------------------------------------------------------------------------------
210:
        ' The inner query groups by item text and sums quantity and amount. When the combo yields
        ' -1, the client condition is left out and all clients are included. The lower bound is
        ' the first picked day at 14:00 and the upper bound is the second picked day at 16:00, so
        ' rows outside those times on those days are excluded.
        strSQL = "SELECT Teksts AS Prece, SUM(Daudzums) AS D,  SUM(Summa) AS  S " & _
                 " FROM Hrono, HronoGram, Klients " & _
                 " WHERE DokKlientsID = Klients.KlientsID AND Hrono.HronoID = HronoGram.HronoID AND DokTips = 7 AND " & _
                 CStr(IIf(ComboIeraksts.IegūtComboIerakstsID(frmreksaraksti.ComboBox1) = -1, "", _
                 " DokKlientsID=" & _
                         ComboIeraksts.IegūtComboIerakstsID(frmreksaraksti.ComboBox1) & _
                                          " AND ")) & _
                         " DokDatums >= '" & _
                         frmreksaraksti.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") & _
                         "T14:00:00'" & _
                         " AND " & _
                         " DokDatums <= '" & _
                         frmreksaraksti.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") & "T16:00:00' " & _
                         " GROUP BY Teksts "
        '-------------------------------------------------------------------------------
220:
        ' Adds the average price as amount divided by quantity, for example S=10 and D=4 give
        ' C=2.5. When D=0 the average is 0, which avoids dividing by zero.
        cmd.CommandText = "SELECT Prece, D, IIf(D=0,0, S/D) AS C, S " & _
                          "FROM (" & strSQL & ") " & _
                          "ORDER BY Prece"
        '-------------------------------------------------------------------------------
230:
        dread = cmd.ExecuteReader()
        '-------------------------------------------------------------------------------
9000:
        Exit Sub
ErrorHandler:
9030:
        ' The error is logged and cleared, and the handler returns without rethrowing.
        Kluda("arrekstatistika", "ActiveReport_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:
        Err.Clear()
    End Sub

    Private Sub arrekstatistika_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:
        On Error GoTo ErrorHandler
        Static dd As Integer
        '-------------------------------------------------------------------------------
20:
        '-------------------------------------------------------------------------------
30:
        ' Clears EOF on every call so the report asks for another row.
        eArgs.EOF = False
        '-------------------------------------------------------------------------------
50:
        ' When Read returns False, every grouped row has been delivered, so EOF ends the detail
        ' section and the reader is closed.
        If dread.Read = False Then
60:
            eArgs.EOF = True
61:
            dread.Close()
70:
            Exit Sub
        End If
        '-------------------------------------------------------------------------------
110:
        ' The columns are read by their aliases from the outer query.
        Me.Fields.Item("1").Value = CStr(dread.Item("Prece"))
120:
        Me.Fields.Item("2").Value = CDec(dread.Item("D"))
130:
        Me.Fields.Item("3").Value = CDec(dread.Item("C"))
140:
        Me.Fields.Item("4").Value = CDec(dread.Item("S"))
        '-------------------------------------------------------------------------------
190:
        dd += 1
        '-------------------------------------------------------------------------------
9000:
        Exit Sub
ErrorHandler:
9030:
        Kluda("arrekstatistika", "ActiveReport_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:
        Err.Clear()
9060:
        ' Setting EOF stops further fetches after a failed row, so the report does not loop on the
        ' same error.
        eArgs.EOF = True
    End Sub

    Private Sub arrekstatistika_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:
        On Error GoTo ErrorHandler

100:
        '-------------------------------------------------------------------------------
        arSetPortrets(Me)
        '-------------------------------------------------------------------------------
9000:
        Exit Sub
ErrorHandler:
9030:
        Kluda("arrekstatistika", "RepoertStart", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

    Private Sub arrekstatistika_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        '-------------------------------------------------------------------------------
        cmd.Dispose()
        ' Runs after the last fetch, once the reader has already been closed in FetchData.
        cnn.Close()
        cnn.Dispose()
        '-------------------------------------------------------------------------------
    End Sub

End Class
