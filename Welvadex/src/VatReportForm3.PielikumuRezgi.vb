' Partial form that manages several editable iGrid tables and one optional pair of input fields.
' Add-row buttons append a row and fill its cells with default values by column key, and delete
' buttons remove the selected row. BeforeCommitEdit handlers clean up typed text before it is
' stored: amount cells become rounded Decimals through Apalot, and date cells become a Date, with
' the current time used when the text is not a date. AfterCommitEdit handlers then resize columns
' to fit. Most handlers trap errors with numbered lines, reset the cursor and pass the failing
' line from Erl to Kluda.
Partial Friend Class VatEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its CheckedChanged handler shows or hides Label3, Label4, TextBox1 and TextBox2 as one
    ''' group.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Command2 adds rows to this grid and Command3 deletes them. Column indexes 3 and 4 are
    ''' cleaned as amounts and index 7 as a date when an edit is committed.
    ''' </summary>
    Friend WithEvents IGridPVN1I As TenTec.Windows.iGridLib.iGrid
    ''' <summary>
    ''' In this grid, only the column keyed "Summa" is cleaned on commit, and it is found by key
    ''' rather than by position.
    ''' </summary>
    Friend WithEvents IGridPVN5 As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' Rows.Add must run first, because every later line addresses Rows.Count - 1, the row it just
    ''' created. The amounts use 0D so the new cells already hold Decimals, the same type that
    ''' BeforeCommitEdit stores. Key "6" gets the integer 1 and key "8" gets the current date and
    ''' time.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        'pievienot rindu
10:     On Error GoTo ErrorHandler

20:     IGridPVN1I.Rows.Add()


21:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "1").Value = "" 'VID nodokņa maksāt reģ.Nr.
22:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "2").Value = "" 'Pakalpojuma sniedzēja nosaukums

25:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "DarVeids").Value = "A" 'Darījumu veids


30:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "Summa").Value = 0D ' Summa,  bez PVN

40:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "PVN").Value = 0D ' PVN summa

45:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "6").Value = 1 ' valūtas kods

46:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "7").Value = "" 'Rēķina nummurs

50:     IGridPVN1I.Cells(IGridPVN1I.Rows.Count - 1, "8").Value = Now 'Rēķina datums

9560:   Exit Sub
' The error path restores the default cursor and reports the form, the procedure, Erl and the
' error fields to Kluda. For example, if setting "Summa" fails, Erl is 30. The procedure then ends
' without raising the error again.
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "Command2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' Both branches set the same four controls to one Boolean value, so they are visible exactly
    ''' when the box is checked.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        'parādam šo simbola rekviztu
10:     On Error GoTo ErrorHandler
        '
100:    If CheckBox2.Checked = False Then
110:        Label4.Visible = False
120:        TextBox2.Visible = False
            '
130:        Label3.Visible = False
140:        TextBox1.Visible = False
150:
        Else
160:        Label4.Visible = True
170:        TextBox2.Visible = True
            '
180:        Label3.Visible = True
190:        TextBox1.Visible = True
200:
        End If
        '
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "CheckBox2_CheckedChanged", Erl, Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' CurRow is Nothing when no row is selected. Without this check, CurRow.Index would raise an
    ''' error and go to Kluda instead of showing the message. Only the current row is removed, and
    ''' the rows below it move up one index.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        'rindu nodzēst
10:     On Error GoTo ErrorHandler

20:     If IsNothing(IGridPVN1I.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
40:         Exit Sub
        End If
50:     IGridPVN1I.Rows.RemoveAt(IGridPVN1I.CurRow.Index)
60:
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "Command3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' The column keyed "1" is left out of auto-sizing so it keeps its set width. Every other
    ''' column is fitted to its content after each committed edit.
    ''' </summary>
    Private Sub IGridPVN1I_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridPVN1I.AfterCommitEdit
10:     On Error GoTo ErrorHandler

100:    If IGridPVN1I.Cols(e.ColIndex).Key <> "1" Then
            IGridPVN1I.Cols(e.ColIndex).AutoWidth()
        End If

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN1I_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Columns are matched by position, so moving grid columns changes which cells are treated as
    ''' amounts or dates. Text that IsNumeric accepts is converted directly. Other text goes through
    ''' Val, which reads only a leading number, so "12abc" becomes 12 and "abc" becomes 0 before
    ''' Apalot. Text that is not a date is replaced with Now rather than rejected.
    ''' </summary>
    Private Sub IGridPVN1I_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles IGridPVN1I.BeforeCommitEdit
10:     On Error GoTo ErrorHandler

100:    If e.ColIndex = 3 Or e.ColIndex = 4 Then
110:        If IsNumeric(e.NewText) Then
120:            e.NewValue = Apalot(CDec(e.NewText))
130:
            Else
140:            e.NewValue = Apalot(CDec(Val(e.NewText)))
150:
            End If
160:
        End If

200:    If e.ColIndex = 7 Then
210:        If IsDate(e.NewText) Then
220:            e.NewValue = CDate(e.NewText)
230:
            Else
240:            e.NewValue = Now
250:
            End If
260:
        End If

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN1I_BeforeCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' Shows a fixed information message only; no grid state is read or changed.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
10:     On Error GoTo ErrorHandler

100:    MessageBox.Show("Aprēķināt komanda aprēķina visu informāciju uzreiz visos pielikumos." & vbNewLine & "Tad varat pārbaudīt visus pielikumus un ja nepieciešams, pielabot." & vbNewLine & "Tikai tad var izdrukāt katru no pielikumiem vai sagatavot visu uzreiz uz 1 VID EDS failu.", "Īsā informācija", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "LinkLabel1_LinkClicked", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Same pattern as Command2 but for PersonalLinesGrid, using different defaults. Key "6" starts
    ''' as an empty string, and "PersonalID" starts at -1. AutoHeight runs after the cells are
    ''' filled so row heights match their content.
    ''' </summary>
    Private Sub Button2_Click(eventSender As Object, eventArgs As EventArgs) Handles Button2.Click
        'pievienot rindu
10:     On Error GoTo ErrorHandler


20:     PersonalLinesGrid.Rows.Add()

21:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "1").Value = "" 'VID nodokņa maksāt reģ.Nr.
22:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "2").Value = "" 'Pakalpojuma sniedzēja nosaukums

25:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "3").Value = "" 'Piegādes līguma nr


30:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "Summa").Value = 0D ' Summa,  bez PVN

40:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PVN").Value = 0D ' PVN summa

45:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "6").Value = "" 'Dokumenta datums

46:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "7").Value = "" 'Rēķina numurs

50:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "8").Value = Now ' Rēķina izrakstīšanas datums


60:     PersonalLinesGrid.Cells(PersonalLinesGrid.Rows.Count - 1, "PersonalID").Value = -1



80:     PersonalLinesGrid.Rows.AutoHeight()

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "Button2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Same guard and removal as Command3, applied to PersonalLinesGrid.
    ''' </summary>
    Private Sub Button1_Click(eventSender As Object, eventArgs As EventArgs) Handles Button1.Click
        'rindu nodzēst
10:     On Error GoTo ErrorHandler

20:     If IsNothing(PersonalLinesGrid.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
40:         Exit Sub
        End If
50:     PersonalLinesGrid.Rows.RemoveAt(PersonalLinesGrid.CurRow.Index)
60:
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "Button1_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Every edited column is auto-sized here; no key is excluded, unlike the IGridPVN1I handler.
    ''' </summary>
    Private Sub IGridPVN1III_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles PersonalLinesGrid.AfterCommitEdit
10:     On Error GoTo ErrorHandler


100:    PersonalLinesGrid.Cols(e.ColIndex).AutoWidth()

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN1III_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Uses the same index rules as IGridPVN1I: 3 and 4 are amounts and 7 is a date.
    ''' </summary>
    Private Sub IGridPVN1III_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles PersonalLinesGrid.BeforeCommitEdit
10:     On Error GoTo ErrorHandler


        ' Each event has a single ColIndex, so the date block and the amount block never both run.
        ' Their order does not matter.
        If e.ColIndex = 7 Then
            If IsDate(e.NewText) Then
                e.NewValue = CDate(e.NewText)
            Else
                ' Text that is not a valid date is silently replaced with the current date and
                ' time.
                e.NewValue = Now
            End If
        End If

        If e.ColIndex = 3 Or e.ColIndex = 4 Then
            If IsNumeric(e.NewText) Then
                e.NewValue = Apalot(CDec(e.NewText))
            Else
                ' Val turns unreadable text into 0, so a committed amount is always a number.
                e.NewValue = Apalot(CDec(Val(e.NewText)))
            End If
        End If

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN1III_BeforeCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub



    ''' <summary>
    ''' This handler has no error trap, so an error here is not reported through Kluda. The column
    ''' keyed "3" keeps its width, and other columns are auto-sized.
    ''' </summary>
    Private Sub IGridPVN1II_AfterCommitEdit1(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles ServicesGrid.AfterCommitEdit


        If ServicesGrid.Cols(e.ColIndex).Key <> "3" Then
            ServicesGrid.Cols(e.ColIndex).AutoWidth()
        End If

    End Sub

    ''' <summary>
    ''' Amounts sit at indexes 3 and 4 as in the other grids, but the date column here is index 8,
    ''' not 7.
    ''' </summary>
    Private Sub IGridPVN1II_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles ServicesGrid.BeforeCommitEdit
10:     On Error GoTo ErrorHandler

100:    If e.ColIndex = 3 Or e.ColIndex = 4 Then
110:        If IsNumeric(e.NewText) Then
120:            e.NewValue = Apalot(CDec(e.NewText))
130:
            Else
140:            e.NewValue = Apalot(CDec(Val(e.NewText)))
150:
            End If
160:
        End If

200:    If e.ColIndex = 8 Then
210:        If IsDate(e.NewText) Then
220:            e.NewValue = CDate(e.NewText)
230:
            Else
240:            e.NewValue = Now
250:
            End If
260:
        End If

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN1II_BeforeCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Auto-sizes only the column that was just edited.
    ''' </summary>
    Private Sub IGridPVN2_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridPVN2.AfterCommitEdit
10:     On Error GoTo ErrorHandler


100:    IGridPVN2.Cols(e.ColIndex).AutoWidth()

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN2_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    Private Sub IGridPVN5_AfterCommitEdit(ByVal sender As Object, ByVal e As EventArgs) Handles IGridPVN5.AfterCommitEdit
        On Error GoTo ErrorHandler


        ' Resizes all columns of the grid, not only the edited one.
        IGridPVN5.Cols.AutoWidth()

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN5_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    Private Sub IGridPVN5_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles IGridPVN5.BeforeCommitEdit
        On Error GoTo ErrorHandler

        ' Matching by key means this rule follows the "Summa" column even if its position changes.
        If IGridPVN5.Cols(e.ColIndex).Key = "Summa" Then
            If IsNumeric(e.NewText) Then
                e.NewValue = Apalot(CDec(e.NewText))
            Else
                ' Non-numeric text falls back to Val, so for example "5,5" yields 5 before
                ' rounding.
                e.NewValue = Apalot(CDec(Val(e.NewText)))
            End If
        End If

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "IGridPVN5_BeforeCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' The amount keys "4", "5" and "6" get Decimal zero, and "9" gets the current time. Keys 1 to
    ''' 3, 7 and 8 are left unset for the user to fill.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        '2015_04_03
        'jauna rinda 2. pielok II un 3 pielok
10:     On Error GoTo ErrorHandler
20:     ServicesGrid.Rows.Add()

30:     ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "4").Value = 0D
40:     ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "5").Value = 0D
50:     ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "6").Value = 0D

60:     ServicesGrid.Cells(ServicesGrid.Rows.Count - 1, "9").Value = Now

70:     ServicesGrid.Rows.AutoHeight()

9200:   Exit Sub
        '
ErrorHandler:
9220:   Me.Cursor = System.Windows.Forms.Cursors.Default
9230:   Call Kluda(Me.Name, "Button4_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' CurRow is checked first so that an empty selection gives a message instead of an error.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'rindu nodzēst
10:     On Error GoTo ErrorHandler

20:     If IsNothing(ServicesGrid.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
40:         Exit Sub
        End If
50:     ServicesGrid.Rows.RemoveAt(ServicesGrid.CurRow.Index)
60:
9200:   Exit Sub
ErrorHandler:
9220:   Me.Cursor = System.Windows.Forms.Cursors.Default
9230:   Call Kluda(Me.Name, "Button3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' The work happens in PVN2_rindinas_pievienosana, which traps its own errors. This handler
    ''' only sees errors raised by the call itself.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        '
10:     On Error GoTo ErrorHandler
100:    PVN2_rindinas_pievienosana()
        '
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "Button6_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' The placeholders "??" in "ValstsKods" and "?" in "K" are visible markers for the user to
    ''' replace. "Summa" starts as Decimal zero, matching the other grids.
    ''' </summary>
    Private Sub PVN2_rindinas_pievienosana()
        'rindas pievienošana 2016_03_17
        On Error GoTo ErrorHandler
        '
20:     IGridPVN2.Rows.Add()
21:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "ValstsKods").Value = "??"
22:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "PVNNr").Value = ""

25:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Summa").Value = 0D
30:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "K").Value = "?"
        '
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = System.Windows.Forms.Cursors.Default
9590:   Call Kluda(Me.Name, "PVN2_rindinas_pievienosana", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
