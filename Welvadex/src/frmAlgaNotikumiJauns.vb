Imports TenTec.Windows.iGridLib
''' <summary>
''' An event of the employee shown on Frmdarbinieks (hire, leave, status change: the codes of the
''' card's event grid): a new one while its IGrid1.Tag is -1, else the event whose id the Tag holds.
''' AddKlientaNotikums saves it and refuses a date in the locked period.
''' </summary>
Partial Class frmAlgaNotikumiJauns
    Private KlientaNotikumsID As Integer

    Private Sub frmAlgaNotikumiJauns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
20:     KlientaNotikumsID = CInt(Frmdarbinieks.IGrid1.Tag)
        ' The codes are the rows of the drop-down list of the grid's code column: code, then text.
30:     Dim Kodi As iGrid = Frmdarbinieks.IGrid1.Cols("4").CellStyle.DropDownControl.GetDropDownControl(Frmdarbinieks.IGrid1, Font, Nothing)
40:     For Each Rinda As iGRow In Kodi.Rows
50:         ComboBox1.Items.Add(New ComboIeraksts(0, CStr(Rinda.Cells(1).Value), CStr(Rinda.Cells(0).Value)))
        Next
60:     Dim Notikums As DataTable = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM KlientaNotikums WHERE KlientaNotikumsID = @ID", {"@ID"}, {KlientaNotikumsID})
70:     Me.Text = If(Notikums.Rows.Count = 0, "Jauns", "Labot") & " notikums: " & Frmdarbinieks.List1.SelectedItem.ToString
80:     DateTimePicker1.Value = Today
90:     ComboBox1.SelectedIndex = 0
100:    If Notikums.Rows.Count = 0 Then Exit Sub
110:    With Notikums.Rows(0)
120:        DateTimePicker1.Value = CDate(.Item("KlientaNotikumaDatums")).Date
130:        ComboIeraksts.SetComboAlternatīvsID(ComboBox1, Convert.ToString(.Item("KlientaNotikumaTips")))
140:        TextBox1.Text = Convert.ToString(.Item("KlientaNotikumaDokuments"))
150:        TextBox2.Text = Convert.ToString(.Item("KlientaNotikumaDokumentsNr"))
160:        TextBox3.Text = Convert.ToString(.Item("KlientaNotikumaTeksts"))
170:        TextBox4.Text = Convert.ToString(.Item("ValstsKods"))
180:        TextBox5.Text = Convert.ToString(.Item("ProfKods"))
        End With
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "frmAlgaNotikumiJauns_Load", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
10:     On Error GoTo ErrorHandler
20:     If AddKlientaNotikums(KlientaNotikumsID, Frmdarbinieks.KlientsID, DateTimePicker1.Value, DateTimePicker1.Value, TextBox3.Text, 0, TextBox1.Text, TextBox2.Text,
                              ComboIeraksts.IegūtComboAlternatīvsID(ComboBox1), TextBox4.Text, TextBox5.Text) = -1 Then Exit Sub
30:     Frmdarbinieks.paradit()
40:     Me.Close()
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripMenuItem1_Click", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub
End Class
