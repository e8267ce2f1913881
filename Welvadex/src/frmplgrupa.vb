' Lists, adds, edits, deletes and prints the rows of the PLgrupa table, each holding an ID, a code
' and a name, in a read-only grid sorted by code. Load sets up three grid columns: the ID in a
' hidden column 0, the code in column 1 and the name in column 2. TabulasAizpilde fills those
' columns, and every handler reads them back by index, so the three must stay in step. Add and
' edit take both values from input boxes and pass them to AddPLgrupa, then refill the grid. Delete
' first counts rows in PLsaraksts that point at the group. Errors go to Kluda together with Erl,
' the numeric label of the failing line.
Imports TenTec.Windows.iGridLib
Imports VistaDB
Imports VistaDB.Provider
Imports VB = Microsoft.VisualBasic

Public Class frmplgrupa

    ''' <summary>
    ''' Asks for the code and then the name. An empty answer, which is also what InputBox returns on
    ''' Cancel, stops the handler with a message before AddPLgrupa is reached.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
10:     On Error GoTo ErrorHandler

20:     Dim tKods, tTeksts As String

100:    tKods = InputBox("Ievadiet jaunu pamatlīdzekļu grupas kodu !")
110:    If tKods = "" Then
120:        MessageBox.Show("Nav ievadīts kods!" & vbNewLine & "Mēginiet vēlreiz!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
130:        Exit Sub
        End If

150:    tTeksts = InputBox("Ievadiet jaunu pamatlīdzekļu grupas nosaukumu !")
160:    If tTeksts = "" Then
170:        MessageBox.Show("Nav ievadīts nosaukums!" & vbNewLine & "Mēginiet vēlreiz!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
180:        Exit Sub
        End If

        Dim ID As Integer
300:    ID = -1
        ' Passes ID -1 because no existing row is involved, whereas the edit handler passes the
        ' selected row's ID. The grid is then refilled so the new group appears in code order.
        AddPLgrupa(ID, tKods, tTeksts)

560:    TabulasAizpilde()

9999:   Exit Sub
' Erl gives the label of the failing line, for example 150 if the second prompt fails.
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripButton1_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Edits the selected row and does nothing when no row is current. The prompts are prefilled
    ''' with the current code from column 1 and name from column 2, so pressing Enter keeps the old
    ''' value.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
10:     On Error GoTo ErrorHandler

20:     Dim tKods, tTeksts As String

30:     If IsNothing(IGrid1.CurRow) Then Exit Sub

100:    tKods = InputBox("Ievadiet jaunu grupas kodu vecās vietā!", My.Application.Info.AssemblyName, CStr(IGrid1.Cells(IGrid1.CurRow.Index, 1).Value))
110:    If tKods = "" Then
120:        MessageBox.Show("Kods nav ievadīts !" & vbNewLine & "Mēģiniet atkārtot!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
130:        Exit Sub
        End If
150:    tTeksts = InputBox("Ievadiet jaunu grupas nosaukumu vecās vietā!", My.Application.Info.AssemblyName, CStr(IGrid1.Cells(IGrid1.CurRow.Index, 2).Value))
160:    If tTeksts = "" Then
170:        MessageBox.Show("Nosaukums nav ievadīts !" & vbNewLine & "Mēģiniet atkārtot no sākuma!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
180:        Exit Sub
        End If

        Dim ID As Integer
200:    ID = CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value)
        ' The hidden column 0 supplies the ID, which is what tells AddPLgrupa which group is being
        ' edited.
        AddPLgrupa(ID, tKods, tTeksts)

220:    TabulasAizpilde()

9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripButton2_Click", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Deletes the selected group only if no PLsaraksts row refers to its ID. If 3 rows refer to
    ''' it, the user sees a warning with the count 3 and the group stays.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
10:     On Error GoTo ErrorHandler

30:     Dim cnnWelvadex As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:     Dim comWelvadex As New VistaDBCommand("", cnnWelvadex)
        Dim i As Integer
33:     cnnWelvadex.Open()

120:    If IsNothing(IGrid1.CurRow) Then
            ' The connection is opened before the row check, so it has to be released here on the
            ' early exit.
            comWelvadex.Dispose()
            cnnWelvadex.Close()
            cnnWelvadex.Dispose()
            Exit Sub
        End If

140:    If MessageBox.Show("Vai izdzēst grupu ar kodu '" & CStr(IGrid1.Cells(IGrid1.CurRow.Index, 1).Value) & "' no saraksta",
                           My.Application.Info.AssemblyName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

180:        comWelvadex.CommandText = "SELECT COUNT(*) FROM PLsaraksts WHERE PLgrupaID = " & CStr(CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value))
190:        i = CType(comWelvadex.ExecuteScalar(), Integer)
200:        If i > 0 Then
230:            MessageBox.Show("Šo pamatlīdzekļu grupu nevar izdzēst, jo ar to ir saistīti " & CStr(i) & " pamatlīdzekļi!",
                                My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
240:
            Else
260:            DELrindaIDtabulaa(CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value), "PLgrupa")
280:            TabulasAizpilde()
390:
            End If
300:
        End If

310:    comWelvadex.Dispose()
320:    cnnWelvadex.Close()
330:    cnnWelvadex.Dispose()

9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripButton3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Refills the grid each time the form gains focus, so changes made in other windows show up,
    ''' and then reselects the row that was current before.
    ''' </summary>
    Private Sub frmplgrupa_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim ID As Integer = -1
        If Not IsNothing(IGrid1.CurRow) Then ID = CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value)
        TabulasAizpilde()
        ' -1 means no row was selected, so there is nothing to restore.
        If ID = -1 Then Exit Sub
        ' Searches by ID rather than by position, because the refill may have moved the row. If
        ' the group no longer exists, no row matches and the default selection stays.
        For r As Integer = 0 To IGrid1.Rows.Count - 1
            If CInt(IGrid1.Cells(r, 0).Value) = ID Then
                IGrid1.CurRow = IGrid1.Rows(r)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the grid columns before any data is loaded, and hides column 0 so the ID is kept but
    ''' not shown.
    ''' </summary>
    Private Sub frmplgrupa_Load(sender As Object, e As EventArgs) Handles Me.Load
10:     On Error GoTo ErrorHandler

20:     If WindowState = FormWindowState.Normal Then
            ' Moves the window to the top-left corner only when it is neither maximized nor
            ' minimized.
            Top = 0
            Left = 0
        End If

30:     IGrid1.Cols.Clear()
40:     IGrid1.ReadOnly = True
41:     IGrid1.RowMode = True
60:     IGrid1.RowMode = True

70:     IGrid1.Cols.Add("0", "PreceID")
80:     IGrid1.Cols.Add("1", "Kods")
90:     IGrid1.Cols.Add("2", "Grupas nosaukums")
100:    IGrid1.Cols(0).Visible = False

9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "frmplgrupa_Load", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Clears and refills the grid from PLgrupa ordered by code, with grid drawing suspended
    ''' between BeginUpdate and EndUpdate, then fits the row height and both visible column widths
    ''' to the content.
    ''' </summary>
    Private Function TabulasAizpilde() As Boolean
10:     On Error GoTo ErrorHandler

30:     Dim cnnWelvadex As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:     Dim comWelvadex As New VistaDBCommand("", cnnWelvadex)
32:     Dim drWelvadex As VistaDBDataReader

33:     cnnWelvadex.Open()

35:     comWelvadex.CommandText = "SELECT * FROM PLgrupa ORDER BY PLgrupakods"
40:     drWelvadex = comWelvadex.ExecuteReader

50:     IGrid1.Rows.Clear()
60:     IGrid1.BeginUpdate()

200:    Do While drWelvadex.Read
210:        IGrid1.Rows.Add()
220:        IGrid1.Cells(IGrid1.Rows.Count - 1, 0).Value = CInt(drWelvadex("PLgrupaID"))
230:        IGrid1.Cells(IGrid1.Rows.Count - 1, 1).Value = CStr(drWelvadex("PLgrupakods"))
240:        IGrid1.Cells(IGrid1.Rows.Count - 1, 2).Value = CStr(drWelvadex("PLgrupanosaukums"))
370:
        Loop

380:    drWelvadex.Close()
385:    comWelvadex.Dispose()
386:    cnnWelvadex.Close()
387:    cnnWelvadex.Dispose()

390:    IGrid1.EndUpdate()
501:    IGrid1.DefaultRow.Height = IGrid1.GetPreferredRowHeight(True, False)
520:    IGrid1.Cols(1).AutoWidth()
530:    IGrid1.Cols(2).AutoWidth()

9999:   Exit Function
ErrorHandler:
        ' Calls EndUpdate only for errors that happen after BeginUpdate (label 60) and before
        ' EndUpdate (label 390). An error at 220 unfreezes the grid, while an error at 40 skips
        ' this.
        If Erl > 60 And Erl < 390 Then IGrid1.EndUpdate()
10020:  Kluda(Me.Name, "Function TabulasAizpilde", Erl, Err.Number, Err.Source, Err.Description)
        ' The reader is still Nothing if the failure happened before ExecuteReader returned.
        If drWelvadex IsNot Nothing Then drWelvadex.Close()
        comWelvadex.Dispose()
        cnnWelvadex.Close()
        cnnWelvadex.Dispose()
    End Function

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs the arplgrupa report, puts its document into the PrePrintForm viewer and shows that
    ''' form through ParaditF, with a wait cursor shown while the report runs.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
10:     On Error GoTo ErrorHandler

20:     Cursor.Current = Cursors.WaitCursor

100:    Dim frm As New PrePrintForm
110:    Dim rpt As New arplgrupa
120:    rpt.Run()
140:    frm.Viewer1.Document = rpt.Document
150:    Cursor.Current = Cursors.Default
170:    ParaditF(frm)

9000:   Exit Sub
' Resets the cursor so it does not stay as the wait cursor after a failure.
ErrorHandler:
9020:   Cursor.Current = Cursors.Default
9030:   Kluda(Me.Name, "ToolStripButton5_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
