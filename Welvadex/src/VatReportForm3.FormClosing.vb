' When the form closes, trimmed text box values are passed to SetAtslega under fixed key names;
' any runtime error goes to the handler below.
Imports VB = Microsoft.VisualBasic
Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox

    Private Sub frmpvn07_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
10:     On Error GoTo Error_Renamed

100:    SetAtslega("frmpvn031-konts", TextBox2.Text.Trim)
120:    SetAtslega("PVN-prieksn-norma", Trim(Text1.Text))
130:    SetAtslega("PVN-prieksn-norma", TextBox4.Text.Trim)

9560:   Exit Sub
' Restores the default cursor, then passes the form name, event name and error details to Kluda.
Error_Renamed:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "FormClosing", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

End Class
