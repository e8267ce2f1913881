''' <summary>
''' Keeps seven categories of reusable text templates, chosen in a combo box, with twenty template
''' lines per category in a single-column grid. Changing the category loads its twenty lines with
''' Nolasit, and committing a cell edit writes all twenty lines back with saglabat. Both methods
''' build each storage key from a category prefix plus the row index 0–19, so their Select Case
''' blocks must map each combo index to the same prefix. Errors go to Kluda together with Erl, the
''' numbered label of the failing line.
''' </summary>
Friend Class frmtekstusagatves
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs both when the user picks a category and when Form_Load sets the first one, so the grid
    ''' always shows the current category's stored lines.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
10:     On Error GoTo ErrHandler
        '
30:     Call Nolasit()
        '
9000:   Exit Sub
ErrHandler:
9030:   Call Kluda(Me.Name, "Combo1_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Call Err.Clear()

    End Sub


    ''' <summary>
    ''' The grid column and its twenty rows are created before SelectedIndex is set, because setting
    ''' it raises SelectedIndexChanged, which fills those rows at once.
    ''' </summary>
    Private Sub frmtekstusagatves_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrHandler
        '
20:     If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            ' Only a normal-state window is moved to the top-left corner and given a fixed 610 by
            ' 465 size, so a minimized or maximized start keeps its state.
            Call Me.SetBounds(0, 0, 610, 465)
        End If
        '
100:    Call IGrid1.Rows.Clear()
110:    Call IGrid1.Cols.Add("1", "Tekstu sagatves", 1000)
120:    IGrid1.Rows.Count = 20
        '
200:    Call Combo1.Items.Clear()
209:    Call Combo1.Items.Insert(0, "Ieņēmumu ierakstam - ""Dok. nosaukums""")
210:    Call Combo1.Items.Insert(1, "Ieņēmumu ierakstam - ""Pamatojums""")
219:    Call Combo1.Items.Insert(2, "Izdevumu ierakstam - ""Dok. nosaukums""")
220:    Call Combo1.Items.Insert(3, "Izdevumu ierakstam - ""Pamatojums""")
230:    Call Combo1.Items.Insert(4, "Rēķinam - ""Apmaksas noteikumi""")
250:    Call Combo1.Items.Insert(5, "A/m ceļazīmei - maršruti")
260:    Call Combo1.Items.Insert(6, "A/m ceļazīmei - pamatojums")
300:    Combo1.SelectedIndex = 0

9000:   Exit Sub
ErrHandler:
9030:   Call Kluda(Me.Name, "Form_Load", Erl, Err.Number, Err.Source, Err.Description)
9040:   Call Err.Clear()
    End Sub

    ''' <summary>
    ''' Writes every row, not only the edited one, so an emptied cell overwrites its stored line
    ''' with an empty string.
    ''' </summary>
    Private Sub saglabat()
10:     On Error GoTo ErrHandler
        '
20:     Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
30:     '
        Dim sMainV As String
40:     Select Case Combo1.SelectedIndex
            Case 0
50:             sMainV = "txt-ienemier-doknos"
51:
            Case 1
60:             sMainV = "txt-ienemier-pamat"
70:
            Case 2
71:             sMainV = "txt-izdevier-doknos"
72:
            Case 3
80:             sMainV = "txt-izdevier-pamat"
90:
            Case 4
100:            sMainV = "txt-rekins-apmaksasnot"
110:
            Case 5
120:            sMainV = "txt-celazime-marsruti"
130:
            Case 6
140:            sMainV = "txt-celazime-pamatojums"
210:
            ' An index of -1 (no selection) lands here, so the cursor is reset first because Exit
            ' Sub skips the reset after the loop.
            Case Else
220:            Me.Cursor = System.Windows.Forms.Cursors.Default
230:            MessageBox.Show("Nepareizs programmkods (frmtekstusagatves> sub saglabāt> case else> case:" & Val(Combo1.Tag), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
240:            Exit Sub
        End Select
        Dim sI As Int32
300:    For sI = 0 To 19
310:        Dim sNos As String, sVert As String
            ' For example, row 3 of index 1 gives "txt-ienemier-pamat3"; Str puts a leading space
            ' before non-negative numbers, and Trim strips it.
            sNos = sMainV & Trim(Str(sI))
            sVert = Trim(IGrid1.Cells(sI, 0).Value)
            Call SetAtslega(sNos, sVert)
320:    Next
        '
330:    Me.Cursor = System.Windows.Forms.Cursors.Default
9000:   Exit Sub
' Resets the wait cursor so it stays normal after a failure.
ErrHandler:
9020:   Me.Cursor = System.Windows.Forms.Cursors.Default
9030:   Call Kluda(Me.Name, "Sub Saglabat", Erl, Err.Number, Err.Source, Err.Description)
9040:   Call Err.Clear()
        '
    End Sub
    ''' <summary>
    ''' Reads keys built the same way as in saglabat into rows 0–19 of the grid, trimming each
    ''' value.
    ''' </summary>
    Private Sub Nolasit()
10:     On Error GoTo ErrHandler
        '
20:     Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
30:     '
31:     Dim sMainV As String
40:     Select Case Combo1.SelectedIndex
            Case 0
50:             sMainV = "txt-ienemier-doknos"
51:
            Case 1
60:             sMainV = "txt-ienemier-pamat"
70:
            Case 2
71:             sMainV = "txt-izdevier-doknos"
73:
            Case 3
80:             sMainV = "txt-izdevier-pamat"
90:
            Case 4
100:            sMainV = "txt-rekins-apmaksasnot"
110:
            Case 5
120:            sMainV = "txt-celazime-marsruti"
130:
            Case 6
140:            sMainV = "txt-celazime-pamatojums"
210:
            Case Else
220:            MessageBox.Show("Nepareizs programmkods (frmtekstusagatves> sub saglabāt> case else> case:" & Val(Combo1.Tag), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
230:            Exit Sub
        End Select

        Dim sI As Int32
300:    For sI = 0 To 19
310:        IGrid1.Cells(sI, 0).Value = Trim(GetAtslega(sMainV & Trim(Str(sI))))
320:    Next
410:    Me.Cursor = System.Windows.Forms.Cursors.Default
9000:   Exit Sub
ErrHandler:
9020:   Me.Cursor = System.Windows.Forms.Cursors.Default
9030:   Call Kluda(Me.Name, "Sub Nolasit", Erl, Err.Number, Err.Source, Err.Description)
9040:   Call Err.Clear()
        '
    End Sub


    ''' <summary>
    ''' Saving on every committed edit means the lines are stored before any change of category
    ''' reloads the grid.
    ''' </summary>
    Private Sub IGrid1_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid1.AfterCommitEdit
        Call saglabat()
    End Sub
End Class
