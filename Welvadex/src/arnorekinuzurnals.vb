' Builds a landscape report of cash-account transactions from the open frmnorekinuzurnals form.
' DataInitialize fills the header labels from settings and from the form's date range, account and
' text boxes, and registers seven fields. The report engine then calls FetchData repeatedly: each
' call copies one row of IGrid1 into those fields and advances the row cursor df. Fields must be
' registered before FetchData assigns them.
Imports GrapeCity.ActiveReports.Document.Section

Public Class arnorekinuzurnals

  ''' <summary>
  ''' Index of the next IGrid1 row to copy. It starts at 0 and only ever increases.
  ''' </summary>
  Private df As Integer

  ''' <summary>
  ''' If a step fails, the handler logs it with Erl and returns, so any fields after the failing
  ''' step are never registered.
  ''' </summary>
  Private Sub arnorekinuzurnals_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize
10: On Error GoTo Error_
20: Me.PageSettings.Orientation = PageOrientation.Landscape
30: Label20.Text = GetAtslega("Company")
40: Label21.Text = GetAtslega("NMR")

50: Label3.Text = WelvadexVersija()
60: Label24.Text = "Atlase: laika periodā no " & frmnorekinuzurnals.DateTimePicker1.Value.ToString("dd.MM.yyyy") & _
                    " līdz " & frmnorekinuzurnals.DateTimePicker2.Value.ToString("dd.MM.yyyy") & _
                    "; norēķinu konts: " & frmnorekinuzurnals.ComboBox1.Text

    ' Virsrakstos tiek bilances valūta
90: Label9.Text = "Ieņēmums, " & BilancesValuta
91: Label10.Text = "Izdevums, " & BilancesValuta

100: Me.Fields.Add("HronoID")
110: Me.Fields.Add("Datums")
120: Me.Fields.Add("Klients")
130: Me.Fields.Add("Numurs")
140: Me.Fields.Add("Pamatojums")
150: Me.Fields.Add("Ienemums")
160: Me.Fields.Add("Izdevums")

200: Label5.Text = frmnorekinuzurnals.TextBox1.Text
210: Label12.Text = frmnorekinuzurnals.TextBox2.Text

8080: Exit Sub

Error_:
9020: Kluda("arnorekinuzurnals", "arnorekinuzurnals_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9030: Err.Clear()
  End Sub

  ''' <summary>
  ''' Example: for a grid with 3 rows, calls with df 0, 1 and 2 fill the fields. On the fourth call
  ''' df is 3, which is greater than 2, so EOF ends the report. An empty grid ends it on the first
  ''' call.
  ''' </summary>
  Private Sub ar_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10: On Error GoTo Error_Handler
20:
30: eArgs.EOF = False
40: If df > frmnorekinuzurnals.IGrid1.Rows.Count - 1 Then
50:   eArgs.EOF = True
60:   Exit Sub
    End If

100: Me.Fields("HronoID").Value = frmnorekinuzurnals.IGrid1.Cells(df, "HronoID").Value
110: Me.Fields("Datums").Value = frmnorekinuzurnals.IGrid1.Cells(df, "Datums").Value
120: Me.Fields("Klients").Value = frmnorekinuzurnals.IGrid1.Cells(df, "Klients").Value
140: Me.Fields("Numurs").Value = frmnorekinuzurnals.IGrid1.Cells(df, "Numurs").Value
150: Me.Fields("Pamatojums").Value = frmnorekinuzurnals.IGrid1.Cells(df, "Pamatojums").Value
160: Me.Fields("Ienemums").Value = frmnorekinuzurnals.IGrid1.Cells(df, "Ienemums").Value
170: Me.Fields("Izdevums").Value = frmnorekinuzurnals.IGrid1.Cells(df, "Izdevums").Value

220: df += 1

8080: Exit Sub

' Setting EOF here stops the report after logging, so the remaining rows are not printed.
Error_Handler:
9020: Kluda("arnorekinuzurnals", "ar_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9030: Err.Clear()
9040: eArgs.EOF = True
  End Sub
End Class
