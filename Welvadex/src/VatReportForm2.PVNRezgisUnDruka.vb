' Lets the user edit figures in the IGridPVN grid and preview a printed report for the open tab.
' Each committed cell edit triggers AprekinatPVNkopsummas. The print button runs the report
' matching TabControl1's selected index, assigns its document to a PrePrintForm viewer and shows
' that form through ParaditF. Both handlers pass failures to Kluda with the form name, routine
' name, Erl and error details.
Partial Friend Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndex picks the report: indexes 0 to 4 map to the five reports, and any other
    ''' value shows nothing.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    ''' <summary>
    ''' Runs after each committed edit, so totals include the new value; any error is logged and
    ''' cleared rather than raised to the grid.
    ''' </summary>
    Private Sub IGridPVN_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridPVN.AfterCommitEdit
10:         On Error GoTo ErrorHandler

20:         AprekinatPVNkopsummas()

9000:       Exit Sub
' Erl gives the numbered label of the failing line, for example 20 if the recalculation fails.
ErrorHandler:
9030:       Kluda("frmpvn09", "IGridPVN_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
9040:       Err.Clear()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    ''' <summary>
    ''' Builds all five reports, then runs only the one for the current tab; for example, index 3
    ''' runs VatDeclarationReport2.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click

10:     On Error GoTo ErrorHandler

100:    Dim aizd As New PrePrintForm
110:    Dim viena As New LabelReport2
116:    Dim vienai As New DesignedSectionReport2
117:    Dim vienaii As New ActiveListingReport
118:    Dim vienaiii As New VatDeclarationReport2

119:    Dim vienapapildus As New Pvn2Report


150:    If TabControl1.SelectedIndex = 0 Then
160:        viena.Run()
170:        aizd.Viewer1.Document = viena.Document
180:    ElseIf TabControl1.SelectedIndex = 1 Then
190:        vienai.Run()
191:        aizd.Viewer1.Document = vienai.Document
192:    ElseIf TabControl1.SelectedIndex = 2 Then
193:        vienaii.Run()
194:        aizd.Viewer1.Document = vienaii.Document
195:    ElseIf TabControl1.SelectedIndex = 3 Then
196:        vienaiii.Run()
197:        aizd.Viewer1.Document = vienaiii.Document
198:    ElseIf TabControl1.SelectedIndex = 4 Then
199:        vienapapildus.Run()
200:        aizd.Viewer1.Document = vienapapildus.Document
290:    Else
300:        Exit Sub
        End If



400:    ParaditF(aizd)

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

620:    Exit Sub

9000:   Exit Sub

' If a report run fails, the preview is never shown.
ErrorHandler:
9010:   Kluda("frmpvn09", "ToolStripButton2_Click", Erl, Err.Number, Err.Source, Err.Description)

9020:   Err.Clear()

    End Sub
End Class
