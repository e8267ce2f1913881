' Event handlers for a VAT input form that let the user edit four iGrid tables by hand:
' IGridPVN1I, VatGrid, PvnSummaryGrid and IGridPVN2. Add buttons append a row and fill its cells
' with default values. Delete buttons remove the current row, or show a message when no row is
' current. BeforeCommitEdit handlers turn typed text into rounded amounts or dates before the grid
' stores it, and AfterCommitEdit handlers resize the edited column. Most handlers use On Error
' with numbered lines, so the error block can pass Erl() and the handler name to Module1.Kluda.
Imports TenTec.Windows.iGridLib
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Partial Class VatInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are declared WithEvents so that Handles clauses can attach to them.
    ''' CheckBox2_CheckedChanged shows or hides TextBox1, TextBox2 and Label4 together with Label3.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

#Region "pasakumi pie 1.1; 1.2; un 1.3 PVN tabulām"
    ''' <summary>
    ''' Appends a row to IGridPVN1I. After Rows.Add, Rows.Count - 1 is the index of the new row, so
    ''' every cell below is looked up by column key on that row. Summa and PVN get Decimal zeros
    ''' (0D), the same type the BeforeCommitEdit handler stores after rounding. Column "8" gets the
    ''' current date and time.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
10:     On Error GoTo ErrorHandler
20:     Me.IGridPVN1I.Rows.Add()
21:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "1").Value = ""
22:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "2").Value = ""
25:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "DarVeids").Value = "A"

30:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "Summa").Value = 0D
40:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "PVN").Value = 0D

45:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "6").Value = 1 ' diphugošais koeficients ir 1
46:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "7").Value = ""
50:     Me.IGridPVN1I.Cells(Me.IGridPVN1I.Rows.Count - 1, "8").Value = Now
9560:   Exit Sub
' Erl() returns the last numbered line reached before the error, which is why each statement
' carries a label. The handler resets the cursor, reports the error and leaves the Sub without
' resuming.
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "Command2_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Runs only when the checked state changes, so the starting visibility of the four controls
    ''' comes from their initial settings. Unchecked hides all four, checked shows all four.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
10:     On Error GoTo ErrorHandler

100:    If Me.CheckBox2.Checked = False Then
110:        Me.Label4.Visible = False
120:        Me.TextBox2.Visible = False
130:        Me.Label3.Visible = False
140:        Me.TextBox1.Visible = False
150:    Else
160:        Me.Label4.Visible = True
170:        Me.TextBox2.Visible = True
180:        Me.Label3.Visible = True
190:        Me.TextBox1.Visible = True
200:    End If
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "CheckBox2_CheckedChanged", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' CurRow is Nothing when IGridPVN1I has no current row. In that case only the message is
    ''' shown; otherwise the current row is removed by its index.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
10:     On Error GoTo ErrorHandler
20:     If IsNothing(Me.IGridPVN1I.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
50:         Me.IGridPVN1I.Rows.RemoveAt(Me.IGridPVN1I.CurRow.Index)
60:     End If
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "Command3_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Every edited column except the one keyed "1" is resized to fit its content; that column
    ''' keeps its width.
    ''' </summary>
    Private Sub IGridPVN1I_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridPVN1I.AfterCommitEdit
10:     On Error GoTo ErrorHandler

100:    If Me.IGridPVN1I.Cols(e.ColIndex).Key <> "1" Then
            Me.IGridPVN1I.Cols(e.ColIndex).AutoWidth()
        End If
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "IGridPVN1I_AfterCommitEdit", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Columns are chosen by index here, not by key. Setting e.NewValue replaces the value the grid
    ''' stores. For indexes 3 and 4, numeric text goes through CDec. Other text goes through Val,
    ''' which reads only the leading number: "12abc" gives 12 and "abc" gives 0. Either result is
    ''' then passed to Apalot. Numeric text too large for Decimal makes CDec raise an error and
    ''' jumps to ErrorHandler. For index 7, text that is not a date is replaced by the current date
    ''' and time.
    ''' </summary>
    Private Sub IGridPVN1I_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles IGridPVN1I.BeforeCommitEdit
10:     On Error GoTo ErrorHandler
100:    If e.ColIndex = 3 Or e.ColIndex = 4 Then
110:        If IsNumeric(e.NewText) = True Then
120:            e.NewValue = Apalot(CDec(e.NewText))
130:        Else
140:            e.NewValue = Apalot(Val(e.NewText))
150:        End If
160:    End If

200:    If e.ColIndex = 7 Then
210:        If IsDate(e.NewText) = True Then
220:            e.NewValue = CDate(e.NewText)
230:        Else
240:            e.NewValue = DateTime.Now
250:        End If
260:    End If

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "IGridPVN1I_BeforeCommitEdit", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Shows a fixed help message. Chr(13) &amp; Chr(10) splits it into three lines.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
10:     On Error GoTo ErrorHandler
100:    MessageBox.Show("Aprēķināt komanda aprēķina visu informāciju uzreiz visos pielikumos." & Chr(13) & Chr(10) & "Tad varat pārbaudīt visus pielikumus un ja nepieciešams, pielabot." & Chr(13) & Chr(10) & "Tikai tad var izdrukāt katru no pielikumiem vai sagatavot visu uzreiz uz 1 VID EDS failu.", "Īsā informācija", MessageBoxButtons.OK, MessageBoxIcon.Information)
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "LinkLabel1_LinkClicked", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Adds a row to VatGrid using the same last-row pattern as Command2_Click. Here column "3" is
    ''' blank instead of a DarVeids code, column "6" is an empty string, and PersonalID is seeded
    ''' with -1. AutoHeight runs after the cells are filled so the new row is sized to its content.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
10:     On Error GoTo ErrorHandler
20:     Me.VatGrid.Rows.Add()
21:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "1").Value = ""
22:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "2").Value = ""
25:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "3").Value = ""

30:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "Summa").Value = 0D
40:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "PVN").Value = 0D
45:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "6").Value = ""
46:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "7").Value = ""
50:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "8").Value = DateTime.Now
60:     Me.VatGrid.Cells(Me.VatGrid.Rows.Count - 1, "PersonalID").Value = -1
80:     Me.VatGrid.Rows.AutoHeight()
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "Button2_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Same delete rule as Command3_Click, applied to VatGrid.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
10:     On Error GoTo ErrorHandler
20:     If IsNothing(Me.VatGrid.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
50:         Me.VatGrid.Rows.RemoveAt(Me.VatGrid.CurRow.Index)
60:     End If
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "Button1_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Unlike IGridPVN1I, every edited column of VatGrid is resized, with no column exempt.
    ''' </summary>
    Private Sub IGridPVN1III_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles VatGrid.AfterCommitEdit
10:     On Error GoTo ErrorHandler
100:    Me.VatGrid.Cols(e.ColIndex).AutoWidth()
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "IGridPVN1III_AfterCommitEdit", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Same conversions as the IGridPVN1I handler: indexes 3 and 4 are rounded amounts and index 7
    ''' is a date. The index sets do not overlap, so the order of the two checks makes no
    ''' difference. This handler has no On Error block, so errors here are not reported through
    ''' Kluda.
    ''' </summary>
    Private Sub IGridPVN1III_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles VatGrid.BeforeCommitEdit
        If e.ColIndex = 7 Then
            If IsDate(e.NewText) = True Then
                e.NewValue = CDate(e.NewText)
            Else
                e.NewValue = DateTime.Now
            End If
        End If
        If e.ColIndex = 3 Or e.ColIndex = 4 Then
            If IsNumeric(e.NewText) = True Then
                e.NewValue = Apalot(CDec(e.NewText))
            Else
                e.NewValue = Apalot(Val(e.NewText))
            End If
        End If

    End Sub


    ''' <summary>
    ''' Resizes every edited PvnSummaryGrid column except the one keyed "3". It has no error block.
    ''' </summary>
    Private Sub IGridPVN1II_AfterCommitEdit1(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles PvnSummaryGrid.AfterCommitEdit
        If Me.PvnSummaryGrid.Cols(e.ColIndex).Key <> "3" Then Me.PvnSummaryGrid.Cols(e.ColIndex).AutoWidth()
    End Sub
    ''' <summary>
    ''' Rounds amounts in indexes 3 and 4 as the other grids do, but the date column is index 8
    ''' instead of 7. Non-date text there becomes the current date and time.
    ''' </summary>
    Private Sub IGridPVN1II_BeforeCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles PvnSummaryGrid.BeforeCommitEdit
10:     On Error GoTo ErrorHandler
100:    If e.ColIndex = 3 Or e.ColIndex = 4 Then
110:        If IsNumeric(e.NewText) = True Then
120:            e.NewValue = Apalot(CDec(e.NewText))
130:        Else
140:            e.NewValue = Apalot(Val(e.NewText))
150:        End If
160:    End If

200:    If e.ColIndex = 8 Then
210:        If IsDate(e.NewText) = True Then
220:            e.NewValue = CDate(e.NewText)
230:        Else
240:            e.NewValue = DateTime.Now
250:        End If
260:    End If
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "IGridPVN1II_BeforeCommitEdit", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Resizes whichever IGridPVN2 column was just edited.
    ''' </summary>
    Private Sub IGridPVN2_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridPVN2.AfterCommitEdit
10:     On Error GoTo ErrorHandler
100:    Me.IGridPVN2.Cols(e.ColIndex).AutoWidth()
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "IGridPVN2_AfterCommitEdit", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Fills only the cells keyed "4", "5", "6" and "9"; the other cells of the new PvnSummaryGrid
    ''' row keep whatever the grid gives new rows. Cells are addressed by key here, while
    ''' BeforeCommitEdit checks column indexes.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
10:     On Error GoTo ErrorHandler
20:     Me.PvnSummaryGrid.Rows.Add()
30:     Me.PvnSummaryGrid.Cells(Me.PvnSummaryGrid.Rows.Count - 1, "4").Value = 0D
40:     Me.PvnSummaryGrid.Cells(Me.PvnSummaryGrid.Rows.Count - 1, "5").Value = 0D
50:     Me.PvnSummaryGrid.Cells(Me.PvnSummaryGrid.Rows.Count - 1, "6").Value = 0D
60:     Me.PvnSummaryGrid.Cells(Me.PvnSummaryGrid.Rows.Count - 1, "9").Value = Now
70:     Me.PvnSummaryGrid.Rows.AutoHeight()
9200:   Exit Sub
ErrorHandler:
9220:   Me.Cursor = Cursors.Default
9230:   Call Module1.Kluda("frmpvn08", "Button4_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Same delete rule, applied to PvnSummaryGrid.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
10:     On Error GoTo ErrorHandler
20:     If IsNothing(Me.PvnSummaryGrid.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
50:         Me.PvnSummaryGrid.Rows.RemoveAt(Me.PvnSummaryGrid.CurRow.Index)
60:     End If
9200:   Exit Sub
ErrorHandler:
9220:   Me.Cursor = Cursors.Default
9230:   Call Module1.Kluda("frmpvn08", "Button3_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

#End Region
#Region "pasakumi pie PVN2 tabulas"
    ''' <summary>
    ''' Hands the work to PVN2_rindinas_pievienosana. That helper catches and reports its own
    ''' errors, so none of them reach this handler's error block.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
10:     On Error GoTo ErrorHandler
100:    PVN2_rindinas_pievienosana()
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "Button6_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Appends a row to IGridPVN2. ValstsKods is set to "??" and K to "?", PVNNr is left empty and
    ''' Summa is a Decimal zero.
    ''' </summary>
    Private Sub PVN2_rindinas_pievienosana()
        On Error GoTo ErrorHandler

20:     Me.IGridPVN2.Rows.Add()
21:     Me.IGridPVN2.Cells(Me.IGridPVN2.Rows.Count - 1, "ValstsKods").Value = "??"
22:     Me.IGridPVN2.Cells(Me.IGridPVN2.Rows.Count - 1, "PVNNr").Value = ""
25:     Me.IGridPVN2.Cells(Me.IGridPVN2.Rows.Count - 1, "Summa").Value = 0D
30:     Me.IGridPVN2.Cells(Me.IGridPVN2.Rows.Count - 1, "K").Value = "?"

9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "PVN2_rindinas_pievienosana", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Same delete rule, applied to IGridPVN2.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
10:     On Error GoTo ErrorHandler
20:     If IsNothing(Me.IGridPVN2.CurRow) Then
30:         MessageBox.Show("Nav izvēlēta rinda nodzēšanai !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
50:         Me.IGridPVN2.Rows.RemoveAt(Me.IGridPVN2.CurRow.Index)
60:     End If
9560:   Exit Sub
ErrorHandler:
9580:   Me.Cursor = Cursors.Default
9590:   Call Module1.Kluda("frmpvn08", "Button5_Click", CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
    End Sub


#End Region

End Class
