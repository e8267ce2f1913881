''' <summary>
''' Builds a printable section report from an open document-entry form and its grid. DataInitialize
''' runs first: it fills header labels from stored settings and from that form, and it registers
''' five unbound fields. FetchData then fills those fields from one grid row per call. It advances
''' index until it passes the last row, and then it signals the end of data. Both handlers log
''' errors through Kluda.
''' </summary>
Public Class PublicationReport
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Grid row that FetchData reads next. It is only ever increased, so it starts at zero on each
    ''' new instance.
    ''' </summary>
    Dim index As Integer

    ''' <summary>
    ''' The names passed to Fields.Add must match the names FetchData writes to.
    ''' </summary>
    Private Sub PublicationReport_DataInitialize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
10:       On Error GoTo Xatom
          ' iestata portreta orientaciju
20:       PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

30:       Me.Label1.Text = GetAtslega("Company") ' uznemuma nosaukums
40:       Me.Label2.Text = "Nodokļu maks.reģ.nr." & GetAtslega("NMR") ' nodokļu maksātaja reģistra numurs
41:       Me.Label3.Text = "Adrese: " & GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")  ' adrese
42:       Me.Label4.Text = ""
50:       Me.Label22.Text = WelvadexVersija()
60:       Me.Label6.Text = frmizdevieraksts.ComboBox4.Text  'dokumenta tips
70:       Me.Label8.Text = frmizdevieraksts.TextBox1.Text & "  " & frmizdevieraksts.TextBox2.Text ' dok nr. un dok sērija
80:       Me.Label19.Text = frmizdevieraksts.DateTimePicker1.Value.Year & ".gada " & frmizdevieraksts.DateTimePicker1.Value.Day & "." & Menesis(frmizdevieraksts.DateTimePicker1.Value.Month)
90:       Me.Label20.Text = frmizdevieraksts.ComboBox2.Text ' klients
100:      Me.Label21.Text = frmizdevieraksts.TextBox3.Text ' pamatojums

       ' Aizpilda datus
200:      Fields.Add("1")
210:      Fields.Add("2")
220:      Fields.Add("3")
230:      Fields.Add("Valutaskods")
240:      Fields.Add("SummaValutaa")

300:      Me.Label16.Text = frmizdevieraksts.Label12.Text

8080:     Exit Sub
' If a step fails, the later labels and field registrations are skipped.
Xatom:
9020:     Kluda(Me.Name, "DataInitialize", Erl(), CStr(Err.Number), Err.Source, Err.Description)
9030:     Err.Clear()

    End Sub

    ''' <summary>
    ''' With three rows, the calls at index 0, 1 and 2 supply rows, and the fourth call ends the
    ''' data. An empty grid ends on the first call. A non-numeric value in a CDec cell jumps to
    ''' Xatom.
    ''' </summary>
    Private Sub PublicationReport_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:       On Error GoTo Xatom
20:
30:       eArgs.EOF = False


40:        If index > frmizdevieraksts.IGrid1.Rows.Count - 1 Then
50:            eArgs.EOF = True
60:            Exit Sub
70:        End If

100:       Fields("1").Value = CDec(frmizdevieraksts.IGrid1.Cells(index, "0").Value)
110:       Fields("2").Value = frmizdevieraksts.IGrid1.Cells(index, "1").Text
120:       Fields("3").Value = frmizdevieraksts.IGrid1.Cells(index, "2").Text
130:       Fields("Valutaskods").Value = frmizdevieraksts.Label12.Text
140:       Fields("SummaValutaa").Value = CDec(frmizdevieraksts.IGrid1.Cells(index, "SummaValutaa").Value)
220:       index = index + 1

8080:     Exit Sub
' Ends the data because index was not advanced, so asking again would retry the same failing row.
Xatom:
9020:     Kluda(Me.Name, "FetchData", Erl(), CStr(Err.Number), Err.Source, Err.Description)
9030:     Err.Clear()
9040:     eArgs.EOF = True


    End Sub

End Class
