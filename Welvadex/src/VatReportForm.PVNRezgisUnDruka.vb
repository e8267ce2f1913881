' Handles editing and printing for a grid form. RequestEdit blocks editing of columns 0, 1, 3 and
' 5 and of cells shaded in the horizontal grid line colour. BeforeCommitEdit turns the typed text
' into a number and passes it through Apalot. AfterCommitEdit then calls AprekinatPVNkopsummas
' after each committed edit. The toolbar buttons either close the form or run the report that
' matches the selected tab and show it in a preview form, and every handler with error trapping
' sends run-time errors to Kluda with its own name and the Erl line label.
Imports TenTec.Windows.iGridLib
Imports System.Data.OleDb
Partial Friend Class VatInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndex decides which of the five reports ToolStripButton2 runs.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl


    Private Sub IGridPVN_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGridPVN.AfterCommitEdit

10:     On Error GoTo ERRORS
20:     AprekinatPVNkopsummas()

9000:   Exit Sub
' Erl returns the last numbered label reached, so the numeric labels are what let Kluda locate the
' failing statement, and Err.Clear resets the error before returning.
ERRORS:
9030:   Kluda("frmpvn08", "IGridPVN_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Cells in columns 0, 1, 3 and 5, and cells whose back colour matches the horizontal grid line
    ''' colour, are committed unchanged.
    ''' </summary>
    Private Sub IGrid1_BeforeCommitEdit1(sender As Object, e As iGBeforeCommitEditEventArgs) Handles IGridPVN.BeforeCommitEdit

10:     On Error GoTo errs

20:     If e.ColIndex = 0 Or e.ColIndex = 1 Or e.ColIndex = 3 Or e.ColIndex = 5 Or IGridPVN.Cells(e.RowIndex, e.ColIndex).BackColor.Equals(IGridPVN.GridLines.Horizontal.Color) Then
30:         Exit Sub
        End If
40:     If Not IsNumeric(e.NewText) Then
            ' Text that is not numeric goes through Val, which keeps only a leading number, so
            ' "12abc" gives 12 and "abc" gives 0.
            e.NewValue = Apalot(Val(e.NewText))
        End If
50:     If IsNumeric(e.NewText) Then
            ' Numeric text is converted with CDec, keeping decimal precision before Apalot.
            e.NewValue = Apalot(CDec(e.NewText))
        End If
60:

9000:   Exit Sub
errs:
9030:   Kluda("frmpvn08", "IGrid1_BeforeCommitEdit1", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Setting DoDefault to False refuses the edit using the same cell rule as BeforeCommitEdit, so
    ''' those cells do not open an editor.
    ''' </summary>
    Private Sub IGrid1_RequestEdit(sender As Object, e As iGRequestEditEventArgs) Handles IGridPVN.RequestEdit
10:     On Error GoTo ERRORS

20:     If e.ColIndex = 0 Or e.ColIndex = 1 Or e.ColIndex = 3 Or e.ColIndex = 5 Or IGridPVN.Cells(e.RowIndex, e.ColIndex).BackColor.Equals(IGridPVN.GridLines.Horizontal.Color) Then
30:         e.DoDefault = False
40:         Exit Sub
        End If

9000:   Exit Sub

ERRORS:
9030:   Kluda("frmpvn08", "IGrid1_RequestEdit", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' All five report objects are created, but only the one whose index matches SelectedIndex (0
    ''' to 4) is run, and Run completes before its Document is given to the viewer. Any other index
    ''' exits without showing the preview form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
10:     On Error GoTo ERRORS

100:    Dim frmv As New PrePrintForm
110:    Dim rep08C As New DataSectionReport3
116:    Dim rep08Ci As New DesignedSectionReport
117:    Dim rep08Cii As New ActiveSectionReport
118:    Dim rep08Ciii As New VatDeclarationReport
119:    Dim rep08Cavas As New IntraEuSuppliesReport

150:    If TabControl1.SelectedIndex = 0 Then
160:        rep08C.Run()
170:        frmv.Viewer1.Document = rep08C.Document
180:    ElseIf TabControl1.SelectedIndex = 1 Then
190:        rep08Ci.Run()
191:        frmv.Viewer1.Document = rep08Ci.Document
192:    ElseIf TabControl1.SelectedIndex = 2 Then
193:        rep08Cii.Run()
194:        frmv.Viewer1.Document = rep08Cii.Document
195:    ElseIf TabControl1.SelectedIndex = 3 Then
196:        rep08Ciii.Run()
197:        frmv.Viewer1.Document = rep08Ciii.Document
198:    ElseIf TabControl1.SelectedIndex = 4 Then
199:        rep08Cavas.Run()
200:        frmv.Viewer1.Document = rep08Cavas.Document
290:    Else
300:        Exit Sub
        End If

400:    ParaditF(frmv)

500:
510:
540:
550:
560:
570:
580:
590:
600:
610:
620:

9000:   Exit Sub
' An error raised in Run is trapped here before ParaditF is reached, so no preview is shown.
ERRORS:
9010:   Kluda("frmpvn08", "ToolStripButton2_Click", Erl, Err.Number, Err.Source, Err.Description)
9020:   Err.Clear()
    End Sub


End Class
