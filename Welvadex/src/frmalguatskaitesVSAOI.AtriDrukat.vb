' Holds two handlers of this form: one cleans up values typed into the IGrid8 grid before they are
' committed, and one prints a report chosen by year. DateTimePicker1 is used by both, as the
' fallback date for grid edits and as the year that picks the report. Both handlers reset the
' cursor and pass the failing line label from Erl to Kluda.
Imports System
Imports VistaDB
Imports VistaDB.Provider
Imports Welvadex.Module1
Imports TenTec.Windows.iGridLib
Partial Friend Class frmalguatskaitesVSAOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The column key picks the rule. PK and VU are trimmed, and a blank becomes "?". Keys "2" to
    ''' "7" go through Apalot, and Val first turns non-numeric text into its leading number, so
    ''' "12abc" gives 12 and "abc" gives 0. OivDatums falls back to the picker's date when the text
    ''' is not a date.
    ''' </summary>
    Private Sub IGrid8_BeforeCommitEdit1(sender As Object, e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles IGrid8.BeforeCommitEdit
10:     On Error GoTo ErrorHandler
100:    If IGrid8.Cols(e.ColIndex).Key = "PK" Or IGrid8.Cols(e.ColIndex).Key = "VU" Then
110:        If Len(Trim(e.NewText)) = 0 Then
120:            e.NewValue = "?"
130:        Else
140:            e.NewValue = Trim(e.NewText)
150:        End If
160:    End If
200:    If IGrid8.Cols(e.ColIndex).Key = "2" Or
            IGrid8.Cols(e.ColIndex).Key = "3" Or
            IGrid8.Cols(e.ColIndex).Key = "4" Or
            IGrid8.Cols(e.ColIndex).Key = "5" Or
            IGrid8.Cols(e.ColIndex).Key = "6" Or
            IGrid8.Cols(e.ColIndex).Key = "7" Then
210:        If IsNumeric(e.NewText) Then
220:            e.NewValue = Apalot(e.NewText)
230:        Else
240:            e.NewValue = Apalot(Val(e.NewText))
250:        End If
260:    End If

300:    If IGrid8.Cols(e.ColIndex).Key = "OivDatums" Then
310:        If IsDate(e.NewText) Then
320:            e.NewValue = CDate(e.NewText)
330:        Else
340:            e.NewValue = DateTimePicker1.Value
350:        End If
360:    End If

9000:   Exit Sub
' Err.Clear lets the grid event return normally once the error is reported.
ErrorHandler:
9020:    Cursor.Current = Cursors.Default
9030:    Kluda(Me.Name, "iGrid8_BeforeCommitEdit", Erl(), Err.Number, Err.Source, Err.Description)
9040:    Err.Clear()
    End Sub
    ''' <summary>
    ''' The three year ranges cover every year, so exactly one report runs. For example, 2010
    ''' selects r1. All three are still constructed, and all three are disposed afterwards.
    ''' </summary>
    Private Sub AtriDrukatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ĀtriDrukātToolStripMenuItem.Click
10:     On Error GoTo ErrorHandler
110:    Dim r As New aralguatskaitesVSAOI
111:    Dim r1 As New aralguatskaitesVSAOI1
112:    Dim r2 As New aralguatskaitesVSAOI2
115:    If DateTimePicker1.Value.Year < 2009 Then
120:        r.Run()
130:        GrapeCity.ActiveReports.PrintExtension.Print(r.Document, False, True, False)
140:    ElseIf DateTimePicker1.Value.Year >= 2009 And DateTimePicker1.Value.Year <= 2010 Then
141:        r1.Run()
142:        GrapeCity.ActiveReports.PrintExtension.Print(r1.Document, False, True, False)
143:    ElseIf DateTimePicker1.Value.Year >= 2011 Then
144:        r2.Run()
145:        GrapeCity.ActiveReports.PrintExtension.Print(r2.Document, False, True, False)
146:    End If
200:    r.Document.Dispose()
210:    r.Dispose()
211:    r1.Document.Dispose()
212:    r1.Dispose()
213:    r2.Document.Dispose()
214:    r2.Dispose()
9000:   Exit Sub
' Disposes each report object that was constructed before the error.
ErrorHandler:
9020:    Cursor.Current = Cursors.Default
9030:    Kluda(Me.Name, "AtriDrukatToolStripMenuitem_Click", Erl(), Err.Number, Err.Source, Err.Description)
9040:    If r IsNot Nothing Then r.Document.Dispose() : r.Dispose()
9041:    If r1 IsNot Nothing Then r1.Document.Dispose() : r1.Dispose()
9042:    If r2 IsNot Nothing Then r2.Document.Dispose() : r2.Dispose()
    End Sub
End Class
