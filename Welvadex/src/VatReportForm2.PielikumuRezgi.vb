' Event handlers for a form that edits four iGrid tables: IGridPVN1I, PersonalGrid, SummaryGrid
' and IGridPVN2. Each grid has an add button and a delete button. The add button appends one row
' and fills its cells by column key with blanks, decimal zeros and the current time. The delete
' button removes the current row, or warns when no row is current. BeforeCommitEdit handlers turn
' typed text in fixed column positions into decimals passed through Apalot, or into dates, before
' the grid stores it, and AfterCommitEdit handlers then fit the edited column's width. Most
' handlers use numbered labels with On Error GoTo, so Kluda receives the form name, the handler
' name, Erl and the error details after the cursor is reset.
#Region "Imports"
Imports System
Imports VstGlobals
Imports TenTec.Windows.iGridLib
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

#End Region

Partial Friend Class Frmpvn09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown and hidden together with Label4, TextBox2 and Label3 by CheckBox2_CheckedChanged.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' New rows get PersonalID -1 from Button2_Click, and edits are handled by the IGridPVN1III
    ''' handlers.
    ''' </summary>
    Friend WithEvents PersonalGrid As TenTec.Windows.iGridLib.iGrid

    ''' <summary>
    ''' Each cell is addressed as Rows.Count - 1 after Rows.Add, so the defaults go into the row
    ''' just appended even when the grid already has rows. For example, with 3 rows, Add makes 4 and
    ''' the cells of index 3 are filled.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command2.Click
        'pievienošanas poga

10:     On Error GoTo ErrorHandler

        With IGridPVN1I
20:         .Rows.Add()
21:         .Cells(.Rows.Count - 1, "1").Value = ""
22:         .Cells(.Rows.Count - 1, "2").Value = ""
25:         .Cells(.Rows.Count - 1, "DarVeids").Value = "A"
30:         .Cells(.Rows.Count - 1, "Summa").Value = 0D
40:         .Cells(.Rows.Count - 1, "PVN").Value = 0D
45:         .Cells(.Rows.Count - 1, "6").Value = 1
46:         .Cells(.Rows.Count - 1, "7").Value = ""
50:         .Cells(.Rows.Count - 1, "8").Value = Now
        End With


9560:   Exit Sub

' Erl gives the last numbered label reached, so a value of 20 means Rows.Add itself failed, while
' 50 means every default before the date cell was already written.
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "Command2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub



    ''' <summary>
    ''' The two label and textbox pairs are visible only while CheckBox2 is checked, and unchecking
    ''' hides all four again.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

10:     On Error GoTo ErrorHandler

100:    If CheckBox2.Checked = False Then
110:        Label4.Visible = False
120:        TextBox2.Visible = False
130:        Label3.Visible = False
140:        TextBox1.Visible = False
150:    Else
160:        Label4.Visible = True
170:        TextBox2.Visible = True
180:        Label3.Visible = True
190:        TextBox1.Visible = True
200:    End If


9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "CheckBox2_CheckedChanged", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' CurRow is Nothing when the grid has no current row, so the warning is shown and nothing is
    ''' removed. Otherwise exactly one row, the current one, is deleted.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command3.Click
        'dzēšanas poga

10:     On Error GoTo ErrorHandler

        With IGridPVN1I
20:         If IsNothing(.CurRow) Then
30:             MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:         Else
50:             .Rows.RemoveAt(.CurRow.Index)
60:         End If
        End With

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "Command3_Click", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Runs after the new value is stored, so AutoWidth measures the edited content. The column
    ''' keyed "1" keeps the width it had.
    ''' </summary>
    Private Sub IGridPVN1I_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles IGridPVN1I.AfterCommitEdit

10:     On Error GoTo ErrorHandler

100:    If IGridPVN1I.Cols(e.ColIndex).Key <> "1" Then
            'ja tā ir firmas reģistrācijas numurs tad nė uzmanās stringa lielums var būt lielaks, un nekas nav jāpārveido


            IGridPVN1I.Cols(e.ColIndex).AutoWidth()


        End If


9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "IGridPVN1I_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Overrides e.NewValue before the grid stores it. For positions 3 and 4, numeric text is
    ''' converted directly. Other text goes through Val, which reads only a leading number, so
    ''' "12.5kg" becomes 12.5 and empty text becomes 0 before Apalot. Position 7 keeps a parsable
    ''' date, and anything else is replaced by the current time.
    ''' </summary>
    Private Sub IGridPVN1I_BeforeCommitEdit(ByVal sender As Object, ByVal e As iGBeforeCommitEditEventArgs) Handles IGridPVN1I.BeforeCommitEdit

10:     On Error GoTo ErrorHandler

100:    If e.ColIndex = 3 Or e.ColIndex = 4 Then
110:        If IsNumeric(e.NewText) Then
120:            e.NewValue = Apalot(CDec(e.NewText))
130:        Else
140:            e.NewValue = Apalot(CDec(Val(e.NewText)))
150:        End If
160:    End If


200:    If e.ColIndex = 7 Then
210:        If IsDate(e.NewText) Then
220:            e.NewValue = CDate(e.NewText)
230:        Else
240:            e.NewValue = Now
250:        End If
260:    End If


9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "IGridPVN1I_BeforeCommitEdit", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Shows a usage note: the calculate command fills every attachment at once, the attachments
    ''' can then be checked and corrected, and only after that printed one by one or exported
    ''' together as a single file.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'Īsa informācija

10:     On Error GoTo ErrorHandler

100:    MessageBox.Show("Aprēķināt komanda aprēķina visu informāciju uzreiz visos pielikumos." & Microsoft.VisualBasic.vbNewLine _
        & "Tad varat pārbaudīt visus pielikumus un ja nepieciešams, pielabot." & Microsoft.VisualBasic.vbNewLine _
        & "Tikai tad var izdrukāt katru no pielikumiem vai sagatavot visu uzreiz uz 1 VID EDS failu.", "Īsā informācija", MessageBoxButtons.OK, MessageBoxIcon.Information)


9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "LinkLabel1_LinkClicked", Erl, Err.Number, Err.Source, Err.Description)


    End Sub

    ''' <summary>
    ''' Same pattern as Command2_Click for PersonalGrid, but keys "3" and "6" start blank and
    ''' PersonalID starts as -1.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button2.Click
        'pievienošanas poga

10:     On Error GoTo ErrorHandler

        ' Defaults are written before AutoHeight so the new row's height is computed from its
        ' filled cells.
        With PersonalGrid
20:         .Rows.Add()
21:         .Cells(.Rows.Count - 1, "1").Value = ""
22:         .Cells(.Rows.Count - 1, "2").Value = ""
25:         .Cells(.Rows.Count - 1, "3").Value = ""
30:         .Cells(.Rows.Count - 1, "Summa").Value = 0D
40:         .Cells(.Rows.Count - 1, "PVN").Value = 0D
45:         .Cells(.Rows.Count - 1, "6").Value = ""
46:         .Cells(.Rows.Count - 1, "7").Value = ""
50:         .Cells(.Rows.Count - 1, "8").Value = Now
60:         .Cells(.Rows.Count - 1, "PersonalID").Value = -1
        End With


        'šis ir personālajam rindai kura ir augstāka par 1 rindu , tāēc jāveic atļauja rindai prasīt pielāgot augstumu
80:     PersonalGrid.Rows.AutoHeight()

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "Button2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Removes the current PersonalGrid row, or warns when CurRow is Nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button1.Click
        'dzēšanas poga

10:     On Error GoTo ErrorHandler


        With PersonalGrid
20:         If IsNothing(.CurRow) Then
30:             MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:         Else
50:             .Rows.RemoveAt(.CurRow.Index)
60:         End If
        End With

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "Button1_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Unlike IGridPVN1I, every edited PersonalGrid column is resized, with no key excluded.
    ''' </summary>
    Private Sub IGridPVN1III_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles PersonalGrid.AfterCommitEdit

10:     On Error GoTo ErrorHandler

100:    PersonalGrid.Cols(e.ColIndex).AutoWidth()

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "IGridPVN1III_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' There is no On Error here, so an exception from CDec or Apalot is not passed to Kluda and
    ''' propagates out of the handler.
    ''' </summary>
    Private Sub IGridPVN1III_BeforeCommitEdit(ByVal sender As Object, ByVal e As iGBeforeCommitEditEventArgs) Handles PersonalGrid.BeforeCommitEdit

        ' The two checks look at different positions, so their order does not change the result.
        If e.ColIndex = 7 Then
            If IsDate(e.NewText) Then
                e.NewValue = CDate(e.NewText)
            Else
                e.NewValue = Now
            End If
        End If


        ' Text such as "abc" is not numeric, and Val returns 0 for it, so the stored value is
        ' Apalot of 0.
        If e.ColIndex = 3 Or e.ColIndex = 4 Then
            If IsNumeric(e.NewText) Then
                e.NewValue = Apalot(CDec(e.NewText))
            Else
                e.NewValue = Apalot(CDec(Val(e.NewText)))
            End If
        End If

    End Sub


    ''' <summary>
    ''' There is no error handler. The column keyed "3" keeps its width, and every other edited
    ''' column is fitted.
    ''' </summary>
    Private Sub IGridPVN1II_AfterCommitEdit1(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles SummaryGrid.AfterCommitEdit


        If SummaryGrid.Cols(e.ColIndex).Key <> "3" Then
            'ja tā ir firmas reģistrācijas numurs tad nė uzmanās stringa lielums var būt lielaks, un nekas nav jāpārveido

            SummaryGrid.Cols(e.ColIndex).AutoWidth()

        End If


    End Sub

    ''' <summary>
    ''' Same coercion as IGridPVN1I, except the date column here is at position 8 instead of 7.
    ''' </summary>
    Private Sub IGridPVN1II_BeforeCommitEdit(ByVal sender As Object, ByVal e As iGBeforeCommitEditEventArgs) Handles SummaryGrid.BeforeCommitEdit


10:     On Error GoTo ErrorHandler

100:    If e.ColIndex = 3 Or e.ColIndex = 4 Then
110:        If IsNumeric(e.NewText) Then
120:            e.NewValue = Apalot(CDec(e.NewText))
130:        Else
140:            e.NewValue = Apalot(CDec(Val(e.NewText)))
150:        End If
160:    End If

200:    If e.ColIndex = 8 Then
210:        If IsDate(e.NewText) Then
220:            e.NewValue = CDate(e.NewText)
230:        Else
240:            e.NewValue = Now
250:        End If
260:    End If


9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "IGridPVN1II_BeforeCommitEdit", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Every edited IGridPVN2 column is refitted to its content.
    ''' </summary>
    Private Sub IGridPVN2_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles IGridPVN2.AfterCommitEdit


10:     On Error GoTo ErrorHandler

100:    IGridPVN2.Cols(e.ColIndex).AutoWidth()

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "IGridPVN2_AfterCommitEdit", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Only keys "4", "5" and "6" get decimal zero and key "9" gets the current time. Other cells
    ''' keep whatever the grid gives a new row. The labels here run in the 9200 range, so Erl values
    ''' from this handler differ from those of the other handlers.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        'pievienošanas poga

10:     On Error GoTo ErrorHandler

        ' Rows.Count - 1 is the index of the row that Rows.Add just appended.
        With SummaryGrid
20:         .Rows.Add()
30:         .Cells(.Rows.Count - 1, "4").Value = 0D
40:         .Cells(.Rows.Count - 1, "5").Value = 0D
50:         .Cells(.Rows.Count - 1, "6").Value = 0D
60:         .Cells(.Rows.Count - 1, "9").Value = Now
        End With
        'šis ir personālajam rindai kura ir augstāka par 1 rindu , tāēc jāveic atļauja rindai prasīt pielāgot augstumu
70:     SummaryGrid.Rows.AutoHeight()

9200:   Exit Sub

ErrorHandler:
9220:   Me.Cursor = Cursors.Default
9230:   Call Kluda("frmpvn09", "Button4_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Removes the current SummaryGrid row, or warns when none is current.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        'dzēšanas poga

10:     On Error GoTo ErrorHandler

        With SummaryGrid
20:         If IsNothing(.CurRow) Then
30:             MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:         Else
50:             .Rows.RemoveAt(.CurRow.Index)
60:         End If
        End With

9200:   Exit Sub

ErrorHandler:
9220:   Me.Cursor = Cursors.Default
9230:   Call Kluda("frmpvn09", "Button3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Delegates to PVN2_rindinas_pievienosana so the row setup for IGridPVN2 is kept in one
    ''' routine.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click


        'šis ir kad tiek uzspiesta poga Pievienot rindu


10:     On Error GoTo ErrorHandler

100:    Call PVN2_rindinas_pievienosana()

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "Button6_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' Appends an IGridPVN2 row. ValstsKods is set to "??", K to "?", PVNNr to blank and Summa to
    ''' decimal zero.
    ''' </summary>
    Private Sub PVN2_rindinas_pievienosana()

        ' This statement has no number, so Erl reports the last numbered statement reached before
        ' the failure.
        On Error GoTo ErrorHandler

        'šis ir kad tiek pievienota tukša rindiņa
20:     IGridPVN2.Rows.Add()
21:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "ValstsKods").Value = "??"
22:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "PVNNr").Value = ""

25:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "Summa").Value = 0D
30:     IGridPVN2.Cells(IGridPVN2.Rows.Count - 1, "K").Value = "?"


9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "PVN2_rindinas_pievienosana", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Removes the current IGridPVN2 row, or warns when CurRow is Nothing.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        'šīs poga ir paredzēta datu dzēšanai no grida

10:     On Error GoTo ErrorHandler

        ' Only the single current row is removed, so the other rows are kept.
        With IGridPVN2
20:         If IsNothing(.CurRow) Then
30:             MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:         Else
50:             .Rows.RemoveAt(.CurRow.Index)
60:         End If
        End With

9560:   Exit Sub

ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Kluda("frmpvn09", "Button5_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
