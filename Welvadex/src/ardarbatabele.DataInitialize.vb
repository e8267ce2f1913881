' Prepares a landscape work-timesheet report when its data is initialised. It fills header labels
' from stored settings and the timesheet editor form, then queries the selected timesheet's rows
' joined with their list and client records. It marks weekend and holiday day headers in red and
' registers the report's field names.
Partial Public Class ardarbatabele

    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub aralgasar1_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.PageSettings.Orientation =
       GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

        Dim m As String
        Dim i As Integer
        Dim d As Date

        ' The company, director and registration labels take their values from GetAtslega,
        ' prefixed or wrapped with fixed text.
        Label181.Text = "Uzņēmums:" & GetAtslega("Company")
        Label28.Text = "/" & GetAtslega("Direktors") & "/"
        Label3.Text = WelvadexVersija()
        Label191.Text = "Reģ.nr." & GetAtslega("NMR")

        ' The connection opens before the Try. On failure, the Catch closes the reader and the
        ' connection and rethrows. On success, both stay open after this handler.
        _connection.Open()
        Try


        ' Darbinieks joins first and last name with a space. Rows come only from the editor's
        ' TabulaID and are ordered by DarbatabeleID.
        m = "SELECT *, Vards + ' ' + Uzvards AS Darbinieks  FROM Darbatabele, Darbatabelessaraksts, Klients " &
         " WHERE Darbatabele.DarbatabelessarakstsID = Darbatabelessaraksts.DarbatabelessarakstsID " &
         " AND Klients.KlientsID = Darbatabele.KlientsID " &
         " AND Darbatabele.DarbatabelessarakstsID = @TabulaID ORDER BY DarbatabeleID"

        cmd.CommandText = m
        ' Clearing drops parameters left on cmd by earlier use, so only @TabulaID is bound.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@TabulaID", frmalgastabelej1.TabulaID)
        dread = cmd.ExecuteReader
        dread.Read()

        Label26.Text = frmalgastabelej1.Text1.Text
        ' The escaped pattern gives, for a March 2024 date, 2024.gada followed by two spaces and
        ' the month's full name in the current culture.
        Label24.Text = frmalgastabelej1.DateTimePicker1.Value.ToString("yyyy\.\g\a\d\a  MMMM")
        dread.Close()

        ' The query runs a second time, and this reader is left open on success.
        dread = cmd.ExecuteReader
        For i = 1 To 31
            ' DateSerial rolls an out-of-range day into the next month. In a 28-day month, i = 30
            ' gives day 2 of the following month, so the i = d.Day check skips days the month
            ' lacks.
            ' The month is the editor's: the reader here has no row read yet.
            d = DateSerial(frmalgastabelej1.DateTimePicker1.Value.Year, frmalgastabelej1.DateTimePicker1.Value.Month, i)
            If i = d.Day Then
                If AlguLikmes.Svetkudienas(d) Or d.DayOfWeek = DayOfWeek.Sunday Or d.DayOfWeek = DayOfWeek.Saturday Then
                    ' DienuUzraksti is zero-based, so day 1 colours index 0. Days that are not
                    ' holidays or weekends keep their existing colour.
                    DienuUzraksti(i - 1).ForeColor = Color.Red
                Else
                End If
            End If
        Next i
        Catch
            If dread IsNot Nothing Then dread.Close()
            _connection.Close()
            Throw
        End Try
        ' Add fields to the report.
        Fields.Add("Darbinieks")
        Fields.Add("D1")
        Fields.Add("D2")
        Fields.Add("D3")
        Fields.Add("D4")
        Fields.Add("D5")
        Fields.Add("D6")
        Fields.Add("D7")
        Fields.Add("D8")
        Fields.Add("D9")
        Fields.Add("D10")
        Fields.Add("D11")
        Fields.Add("D12")
        Fields.Add("D13")
        Fields.Add("D14")
        Fields.Add("D15")
        Fields.Add("D16")
        Fields.Add("D17")
        Fields.Add("D18")
        Fields.Add("D19")
        Fields.Add("D20")
        Fields.Add("D21")
        Fields.Add("D22")
        Fields.Add("D23")
        Fields.Add("D24")
        Fields.Add("D25")
        Fields.Add("D26")
        Fields.Add("D27")
        Fields.Add("D28")
        Fields.Add("D29")
        Fields.Add("D30")
        Fields.Add("D31")
        Fields.Add("ST")
        Fields.Add("DI")


    End Sub

End Class
