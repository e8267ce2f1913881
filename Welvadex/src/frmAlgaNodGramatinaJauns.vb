''' <summary>
''' A tax-book submission period (AlgaGramatina) of the employee shown on Frmdarbinieks: a new one while
''' its IGridAlgaNodGramatina.Tag is -1, else the period whose id the Tag holds. An end date left
''' unchecked keeps the period open (year 9999), as the card's grid reads it.
''' </summary>
Partial Class frmAlgaNodGramatinaJauns
    Private AlgaGramatinaID As Integer

    Private Sub frmAlgaNodGramatinaJauns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
20:     AlgaGramatinaID = CInt(Frmdarbinieks.IGridAlgaNodGramatina.Tag)
30:     RāditPeriodu(Me, Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM AlgaGramatina WHERE AlgaGramatinaID = @ID", {"@ID"}, {AlgaGramatinaID}), DateTimePickerNo, DateTimePickerLidz)
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "frmAlgaNodGramatinaJauns_Load", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
10:     On Error GoTo ErrorHandler
20:     If Not PeriodsDerigs(DateTimePickerNo, DateTimePickerLidz, AlgaGramatinaID = -1) Then Exit Sub
30:     Zalktis_DAL.DAL.CRUD(Name, If(AlgaGramatinaID = -1, "INSERT INTO AlgaGramatina (KlientsID, DatumsNo, DatumsLidz) VALUES (@KlientsID, @DatumsNo, @DatumsLidz)",
                                      "UPDATE AlgaGramatina SET DatumsNo = @DatumsNo, DatumsLidz = @DatumsLidz WHERE AlgaGramatinaID = @ID"),
                             {"@ID", "@KlientsID", "@DatumsNo", "@DatumsLidz"}, {AlgaGramatinaID, Frmdarbinieks.KlientsID, DateTimePickerNo.Value.Date, PeriodaBeigas(DateTimePickerLidz)})
40:     Frmdarbinieks.paradit()
50:     Me.Close()
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripMenuItem1_Click", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub

    ''' <summary>
    ''' Shows a period row (DatumsNo, DatumsLidz) in the pickers, or today for a new one, and names the
    ''' dialog after the employee selected on the card.
    ''' </summary>
    Friend Shared Sub RāditPeriodu(ByVal frm As Form, ByVal Periods As DataTable, ByVal No As DateTimePicker, ByVal Lidz As DateTimePicker)
        No.Value = Today
        Lidz.Value = Today
        frm.Text = If(Periods.Rows.Count = 0, "Jauns: ", "Labot: ") & frm.Text & ", " & Frmdarbinieks.List1.SelectedItem.ToString
        If Periods.Rows.Count = 0 Then Exit Sub
        No.Value = CDate(Periods.Rows(0)("DatumsNo")).Date
        Lidz.Checked = CDate(Periods.Rows(0)("DatumsLidz")).Year <> 9999
        If Lidz.Checked Then Lidz.Value = CDate(Periods.Rows(0)("DatumsLidz")).Date
    End Sub

    ''' <summary>The end that a period is saved with: its last second, or the open end 1/1/9999 while unchecked.</summary>
    Friend Shared Function PeriodaBeigas(ByVal Lidz As DateTimePicker) As Date
        Return If(Lidz.Checked, Lidz.Value.Date.AddDays(1).AddSeconds(-1), #1/1/9999#)
    End Function

    ''' <summary>
    ''' The rules of frmAlgaVSAOIStatussJauns for a period: the start not after the end, and neither
    ''' date in the locked period; a broken rule is told and refuses the save.
    ''' </summary>
    Friend Shared Function PeriodsDerigs(ByVal No As DateTimePicker, ByVal Lidz As DateTimePicker, ByVal Jauns As Boolean) As Boolean
        Dim Teksts As String = ""
        If No.Value.Date > Lidz.Value.Date And Lidz.Checked Then
            Teksts = "Datums 'No' nevar būt lielāks par datumu 'līdz'" & Environment.NewLine & "Mēginiet vēlreiz pareizi ievadīt šos datumus!"
        ElseIf IrBloketsDatums(No.Value) Or (IrBloketsDatums(Lidz.Value) And Lidz.Checked) Then
            Teksts = "Datums '" & If(IrBloketsDatums(No.Value), "No", "līdz") & "' iekļaujas bloķētā laika periodā un nevar saglabāt kā " & If(Jauns, "jaunu", "labotu") & " ierakstu datubāzē!" & Environment.NewLine & "Mēginiet vēlreiz pareizi ievadīt šos datumus vai mainīt bloķēšanas periodu!"
        End If
        If Teksts <> "" Then MessageBox.Show(Teksts, WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Return Teksts = ""
    End Function
End Class
