''' <summary>
''' A vacation (event code 10050) of the employee shown on Frmdarbinieks: a new one while its
''' IGrid2.Tag is -1, else the vacation whose id the Tag holds. The period follows the rules of the
''' card's other periods; AddKlientaNotikumsUniKlientsIDunKlientaNotikumsID saves it.
''' </summary>
Partial Class FrmAlgaAtvalinajumsJauns
    ''' <summary>
    ''' Holds the vacation's id, taken from Frmdarbinieks.IGrid2.Tag at load. A value of -1 marks a
    ''' new vacation, both for the period check and for the save call.
    ''' </summary>
    Private KlientaNotikumsID As Integer

    ''' <summary>
    ''' No matching row (the -1 case) leaves both pickers on today and titles the form "Jauns". Tag
    ''' 57 with a row gives "Labot", fills the fields and shows the sum as "0.00".
    ''' </summary>
    Private Sub FrmAlgaAtvalinajumsJauns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
20:     KlientaNotikumsID = CInt(Frmdarbinieks.IGrid2.Tag)
30:     Dim Atvalinajums As DataTable = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM KlientaNotikums WHERE KlientaNotikumsID = @ID", {"@ID"}, {KlientaNotikumsID})
40:     Me.Text = If(Atvalinajums.Rows.Count = 0, "Jauns", "Labot") & " atvaļinājums: " & Frmdarbinieks.List1.SelectedItem.ToString
50:     DateTimePickerNo.Value = Today
60:     DateTimePickerLidz.Value = Today
70:     If Atvalinajums.Rows.Count = 0 Then Exit Sub
80:     With Atvalinajums.Rows(0)
90:         DateTimePickerNo.Value = CDate(.Item("KlientaNotikumaDatums")).Date
100:        DateTimePickerLidz.Value = CDate(.Item("KlientaNotikumaDatumsBeigas")).Date
110:        TextBox1.Text = Convert.ToString(.Item("KlientaNotikumaDokuments"))
120:        TextBox2.Text = Convert.ToString(.Item("KlientaNotikumaDokumentsNr"))
130:        TextBox3.Text = ConvertToDecimal(.Item("KlientaNotikumaSumma")).ToString("0.00")
140:        TextBox4.Text = Convert.ToString(.Item("KlientaNotikumaTeksts"))
        End With
9999:   Exit Sub
' Kluda logs any failed step with its Erl number, and the form stays open.
ErrorHandler:
10020:  Kluda(Me.Name, "FrmAlgaAtvalinajumsJauns_Load", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub

    ''' <summary>
    ''' The period is checked before saving. A -1 result from the save skips the refresh and close.
    ''' Val turns non-numeric sum text into 0.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
10:     On Error GoTo ErrorHandler
20:     If Not frmAlgaNodGramatinaJauns.PeriodsDerigs(DateTimePickerNo, DateTimePickerLidz, KlientaNotikumsID = -1) Then Exit Sub
30:     If AddKlientaNotikumsUniKlientsIDunKlientaNotikumsID(Name, KlientaNotikumsID, Frmdarbinieks.KlientsID, DateTimePickerNo.Value, 10050, TextBox4.Text,
                                                             DateTimePickerLidz.Value, CDec(Val(TextBox3.Text)), TextBox1.Text, TextBox2.Text) = -1 Then Exit Sub
40:     Frmdarbinieks.paradit()
50:     Me.Close()
9999:   Exit Sub
' On an error the card is not refreshed and the form stays open.
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripMenuItem1_Click", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub
End Class
