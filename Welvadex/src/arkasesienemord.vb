' Builds a portrait cash receipt order report from the open frmienemieraksts form. DataInitialize
' fills header labels from GetAtslega keys, the form's controls and the selected client's Klients
' row, and registers the report fields. FetchData then runs once per detail row, copying grid row
' ap into those fields and advancing ap. Both handlers pass errors to Kluda with the numeric label
' from Erl.
Imports VistaDB.Provider
Imports System.ComponentModel

Public Class arkasesienemord
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Next grid row for FetchData; it starts at 0 and is never reset here, so one report instance
    ''' walks the grid once.
    ''' </summary>
    Dim ap As Integer 'ap - ieraksts

    Private Sub arienemieraksts_0_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize
10:
        ' The numeric labels exist so Erl can tell Kluda which step failed.
        On Error GoTo GalVeja
20:
        Dim savienojums5 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:
        Dim komanda5 As New VistaDBCommand("", savienojums5)
40:

120:
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
130:
        Label23.Text = GetAtslega("Company")
140:
        Label2.Text = GetAtslega("NMR")
141:
        Label3.Text = GetAtslega("Iela") + ", " + GetAtslega("pilseta") + ", " + GetAtslega("pastsid")
142:
        Label26.Text = GetAtslega("PVN")
150:
        Label22.Text = WelvadexVersija()

160:
        Label19.Text = frmienemieraksts.ComboBox2.Text
170:
        Label6.Text = "Kases ieņēmumu orderis Nr." & frmienemieraksts.TextBox1.Text & "  " & frmienemieraksts.TextBox2.Text
180:
        Label28.Text = frmienemieraksts.DateTimePicker1.Value.Year & ".gada " & frmienemieraksts.DateTimePicker1.Value.Day & "." & Menesis(frmienemieraksts.DateTimePicker1.Value.Month)
190:
        Label20.Text = frmienemieraksts.TextBox3.Text
200:
        Label21.Text = frmienemieraksts.TextBox5.Text
210:
        ' For a Tag of 12.34 with LVL this gives "(12.34 LVL) ", the LsTx text, then " LVL 34
        ' santīmi", since 12.34 minus Int 12 is 0.34, times 100; other currencies end in "centi".
        Label8.Text = "(" & CType(frmienemieraksts.Label8.Tag, Decimal).ToString("0.00") & " " & BilancesValuta & ") " & LsTx(CType(frmienemieraksts.Label8.Tag, Decimal)) & " " & BilancesValuta & " " & ((CType(frmienemieraksts.Label8.Tag, Decimal) - Int(CType(frmienemieraksts.Label8.Tag, Decimal))) * 100).ToString("0") & " " & IIf(BilancesValuta = "LVL", "santīmi", "centi")


        'DATI kas brauc atskaitē TIEK PIEVIENOTI 
300:
        ' FetchData assigns values by these same names, so they are added before any row is
        ' fetched.
        Fields.Add("1")
310:
        Fields.Add("2")
320:
        Fields.Add("3")
330:
        Fields.Add("Valutaskods")
340:
        Fields.Add("SummaValutaa")

400:
        savienojums5.Open()
410:
        komanda5.CommandText = "SELECT * FROM Klients WHERE KlientsID = @KlientsID"
        ' The client ID is the item data stored on the selected ComboBox2 entry, not the list
        ' index.
        komanda5.Parameters.AddWithValue("@KlientsID", Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(frmienemieraksts.ComboBox2, frmienemieraksts.ComboBox2.SelectedIndex))
420:
        Dim lasitajs5 As VistaDBDataReader = komanda5.ExecuteReader()
430:
        ' If no client matches, Label30 and Label31 keep their designer text.
        If lasitajs5.HasRows = True Then
440:
            lasitajs5.Read()
450:
            Label30.Text = lasitajs5("Nmr").ToString()
460:
            Label31.Text = lasitajs5("PVN").ToString()
470:
        End If
480:
        lasitajs5.Close()
490:
        komanda5.Dispose()
500:
        savienojums5.Close()
510:
        savienojums5.Dispose()
520:
        Label33.Text = frmienemieraksts.Label12.Text
        Label34.Text = "Summa," & BilancesValuta

8080:
        Exit Sub
GalVeja:
9020:
        Kluda(Name, "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
        ' Each object is checked because the error may come before it was created.
        If lasitajs5 IsNot Nothing Then lasitajs5.Close()
        If komanda5 IsNot Nothing Then komanda5.Dispose()
        If savienojums5 IsNot Nothing Then
            savienojums5.Close()
            savienojums5.Dispose()
        End If
9030:
        Err.Clear()
    End Sub

    Private Sub arienemieraksts_0_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:
        On Error GoTo GalVeja
20:

30:
        eArgs.EOF = False
40:
        ' With 3 grid rows, calls with ap 0, 1 and 2 emit rows and ap 3 ends the data; an empty
        ' grid ends at once.
        If ap > frmienemieraksts.IGrid1.Rows.Count - 1 Then
50:
            eArgs.EOF = True '(Nav nekādu ierakstu)
60:
            Exit Sub
        End If
100:
        Fields("SummaValutaa").Value = frmienemieraksts.IGrid1.Cells(ap, "SummaValutaa").Value
110:
        Fields("1").Value = frmienemieraksts.IGrid1.Cells(ap, "1").Text
120:
        Fields("2").Value = frmienemieraksts.IGrid1.Cells(ap, "2").Text
130:
        Fields("Valutaskods").Value = frmienemieraksts.Label12.Text
140:
        Fields("3").Value = frmienemieraksts.IGrid1.Cells(ap, "0").Text

220:
        ap = ap + 1

8080:
        Exit Sub
GalVeja:
9020:
        Kluda(Name, "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9030:
        Err.Clear()
9040:
        ' Ending the data here stops the report instead of fetching the same row again, since ap
        ' was not advanced.
        eArgs.EOF = True
    End Sub


End Class
