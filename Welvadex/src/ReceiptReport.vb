Public Class ReceiptReport
	''' <summary>
	''' Index of the next grid row to emit; starts at zero and FetchData advances it by one per
	''' record.
	''' </summary>
	Dim an As Integer
	''' <summary>
	''' Runs before FetchData: fills header labels from GetAtslega settings and the open form, and
	''' registers the five fields that FetchData fills by name.
	''' </summary>
	Private Sub arienemieraksts_0_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:		On Error GoTo Paraugs
20:		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

30:		Label1.Text = GetAtslega("Company")
40:		Label2.Text = "Nodokļu maks.reģ.nr." & GetAtslega("NMR")
41:		Label3.Text = "Adrese: " & GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")
42:		Label4.Text = ""

50:		Label22.Text = WelvadexVersija()

60:		Label6.Text = frmienemieraksts.ComboBox4.Text
70:		Label8.Text = frmienemieraksts.TextBox1.Text & "  " & frmienemieraksts.TextBox2.Text
80:		Label19.Text = frmienemieraksts.DateTimePicker1.Value.Year & ".gada " & frmienemieraksts.DateTimePicker1.Value.Day & "." & Menesis(frmienemieraksts.DateTimePicker1.Value.Month)
90:		Label20.Text = frmienemieraksts.ComboBox2.Text
100:		Label21.Text = frmienemieraksts.TextBox3.Text


200:		Me.Fields.Add("1")
210:		Me.Fields.Add("2")
220:		Me.Fields.Add("3")
230:		Me.Fields.Add("Valuta")
240:		Me.Fields.Add("SummaLVL")
		Label16.Text = "Summa," & BilancesValuta

8080:		Exit Sub
' Logs the failing line label via Erl, then clears the error; any setup after that line is
' skipped.
Paraugs:
9020:		Kluda(Me.Name, "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9030:		Err.Clear()
	End Sub

	''' <summary>
	''' Returns one record per call; with an empty grid, Count - 1 is -1, so the first call already
	''' sets EOF.
	''' </summary>
	Private Sub arienemieraksts_0_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:		On Error GoTo Paraugs
20:
30:		eArgs.EOF = False
40:		If an > frmienemieraksts.IGrid1.Rows.Count - 1 Then
50:			eArgs.EOF = True
60:			Exit Sub
		End If

100:		Me.Fields("1").Value = frmienemieraksts.IGrid1.Cells(an, "SummaValutaa").Value
101:		Me.Fields("Valuta").Value = frmienemieraksts.Label12.Text
102:		Me.Fields("SummaLVL").Value = frmienemieraksts.IGrid1.Cells(an, "0").Value
110:		Me.Fields("2").Value = frmienemieraksts.IGrid1.Cells(an, "1").Text
120:		Me.Fields("3").Value = frmienemieraksts.IGrid1.Cells(an, "2").Text
220:		an = an + 1
8080:		Exit Sub
Paraugs:
9020:		Kluda(Me.Name, "FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9030:		Err.Clear()
		' Ending the data here stops the report from fetching the same failing row again, since an
		' was not advanced.
		eArgs.EOF = True
	End Sub

End Class
