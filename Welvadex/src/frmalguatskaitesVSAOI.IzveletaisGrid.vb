Partial Friend Class frmalguatskaitesVSAOI

    ''' <summary>The grid of the tab shown: IGrid1 to IGrid8 in the order of TabPage1 to TabPage8.</summary>
    Private Function IzveletaisGrid() As TenTec.Windows.iGridLib.iGrid
        Return {IGrid1, IGrid2, IGrid3, IGrid4, IGrid5, IGrid6, IGrid7, IGrid8}(TabControl1.SelectedIndex)
    End Function

    ''' <summary>
    ''' Adds an empty row to the shown tab's grid, for a person the calculation does not bring in: no
    ''' code or name yet, the sums and hours 0 (IGrid4's row of the "I" kind), no payment date.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command3.Click
10:     On Error GoTo ErrorHandler
20:     With IzveletaisGrid()
30:         .Rows.Add()
40:         .Cells(.Rows.Count - 1, "PK").Value = ""
50:         .Cells(.Rows.Count - 1, "VU").Value = ""
60:         If TabControl1.SelectedIndex = 3 Then .Cells(.Rows.Count - 1, "DarbaVeids").Value = "I"
70:         For i As Integer = 2 To 7
80:             .Cells(.Rows.Count - 1, CStr(i)).Value = 0D
90:         Next
100:        .Cells(.Rows.Count - 1, "OivDatums").Value = ""
110:        .Cells(.Rows.Count - 1, "Stundas").Value = 0D
120:        .CurRow = .Rows(.Rows.Count - 1)
        End With
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda(Me.Name, "Command3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Deletes the current row of the shown tab's grid; with no current row it says so.</summary>
    Private Sub Command4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command4.Click
10:     On Error GoTo ErrorHandler
20:     With IzveletaisGrid()
30:         If IsNothing(.CurRow) Then
40:             MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
50:         Else
60:             .Rows.RemoveAt(.CurRow.Index)
70:         End If
        End With
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda(Me.Name, "Command4_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
End Class
