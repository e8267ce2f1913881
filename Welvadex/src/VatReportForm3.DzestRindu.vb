' Deletes the currently selected IGridPVN2 row when Button5 is clicked, or shows an error box if
' no row is selected.
Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
10:       On Error GoTo ers
20:       If IsNothing(IGridPVN2.CurRow) Then
30:           MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:       Else
50:           IGridPVN2.Rows.RemoveAt(IGridPVN2.CurRow.Index)
60:       End If
9560:     Exit Sub
' On any runtime error, the cursor is reset and Kluda receives the form and method names, the
' numbered line from Erl, and the error details.
ers:
9580:     Me.Cursor = Cursors.Default
9590:     Kluda(Me.Name, "Button5_Click", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub
End Class
