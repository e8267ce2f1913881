''' <summary>
''' Lists the asset cards stored in table PLsaraksts in the grid IGrid1 and lets the user add, open,
''' print and delete them from the toolbar. TabuluAizpilde reloads the grid each time the form is
''' activated, and again after an add or a delete. The grid's hidden first column holds
''' PLsarakstsID, which the open and delete actions read from the current row. Each handler uses
''' numbered lines with On Error GoTo, so Module1.Kluda receives the last numbered line reached
''' through Erl.
''' </summary>
Public Class frmplsaraksts

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

10:     On Error GoTo Kluda

20:     Dim cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:     Dim cmd As New VistaDB.Provider.VistaDBCommand("", cn)
31:     cn.Open()


40:     'vai ir ievadītas PL grupas
        ' ExecuteScalar returns the first column of the first row, so this holds the PLgrupaID of
        ' whichever group row comes first, not a count. With no rows it ends up 0, and the check
        ' below stops. The value is then passed as the new card's group, and "?" placeholders fill
        ' the text fields.
        Dim GrupasSk As Integer
100:    cmd.CommandText = "SELECT PLgrupaID FROM PLgrupa"
101:    GrupasSk = cmd.ExecuteScalar
102:    cmd.Dispose()

103:    cn.Close()
104:    cn.Dispose()

110:    If GrupasSk <= 0 Then
140:        Call MessageBox.Show("Pamatlīdzekļu grupu sarakstā nav nevienas grupas. Lūdzu ievadiet kaut 1 grupu, tad var veidot jaunu pamatlīdekļu kartīti !", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
150:        Exit Sub
        End If


200:    Call ModuleDB.AddPLsaraksts(-1, _       'Dim PLsarakstsIDnew As Integer, _      'autonumuram, vērtību peŗam funkcija
                                    GrupasSk, _      'Dim PLgrupaID, _             
                                    ModuleDB.PasuPersonasKlientsID(), _               'Dim PvnID As Integer, _               
                                    0, _             'Dim Klients1ID As Integer, _
                                    "?", _           'Dim PLinvnr As String, _
                                    "?", _           'Dim PLkartnr As String, _
                                    "?", _           'Dim PLnosaukums As String, _
                                    Now, _           'Dim PLiegadeDatums As Date, _
                                    " ", _           'Dim PLpiezimes As String, _
                                    0, _             'Dim PLvert1 As Decimal, _
                                    0)               'Dim PLvert2 As Decimal)
370:    Call TabuluAizpilde()
9999:   Exit Sub

' Erl here is the last numbered line executed before the error, which is why the body carries line
' labels.
Kluda:
10020:  Call Module1.Kluda(Me.Name, "ToolStripButton1_Click_Click", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Reloading on every activation makes the list show changes saved in other forms, such as the
    ''' card form, once the user returns to this one.
    ''' </summary>
    Private Sub frmplsaraksts_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
10:     On Error GoTo Kluda

        'aizpilda tabulu
11:     Call TabuluAizpilde()

9999:   Exit Sub
Kluda:
10020:  Call Module1.Kluda(Me.Name, "frmplsaraksts_Activated", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' The form is moved to the top-left corner only when it is neither minimized nor maximized.
    ''' The grid is set to read-only row selection, so double-clicking a row opens its card instead
    ''' of editing a cell.
    ''' </summary>
    Private Sub frmplsaraksts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'iestata sākumstāvokli
10:     On Error GoTo Kluda

20:     If Me.WindowState = FormWindowState.Normal Then
            Me.Top = 0
            Me.Left = 0
        End If

40:     IGrid1.ReadOnly = True
60:     IGrid1.RowMode = True

9999:   Exit Sub
Kluda:
10020:  Call Module1.Kluda(Me.Name, "Form_Load", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Fills the grid with ID, inventory number, card number and name, sorted by inventory number.
    ''' It always runs on its own new connection.
    ''' </summary>
    Private Function TabuluAizpilde() As Integer

10:     On Error GoTo Kluda

20:     Dim cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:     Dim cmd As New VistaDB.Provider.VistaDBCommand("", cn)
31:
32:     cn.Open()

130:    cmd.CommandText = "SELECT PLsarakstsID, PLinvnr AS [Inv.nr.], PLkartnr AS [Kart.nr.], PLnosaukums AS Nosaukums FROM PLsaraksts ORDER BY PLinvnr"

        ' FillWithData consumes this reader before the connection is closed below. Closing the
        ' connection first would leave nothing to read.
        Dim reader As VistaDB.Provider.VistaDBDataReader

140:    reader = cmd.ExecuteReader

471:    IGrid1.FillWithData(reader, False)
472:    IGrid1.Cols(0).Visible = False

490:    cmd.Dispose()

500:    cn.Close()
510:    cn.Dispose()

530:    IGrid1.Cols(1).AutoWidth()
540:    IGrid1.Cols(2).AutoWidth()
550:    IGrid1.Cols(3).AutoWidth()
560:    IGrid1.DefaultRow.Height = IGrid1.GetPreferredRowHeight(True, False)
9999:   Exit Function
Kluda:
10020:  Call Module1.Kluda(Me.Name, "Function TabuluAizpilde", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Does the same as double-clicking a row.
        Call Atvertkartinu()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the arplsaraksts report, runs it to produce its document, and shows that document in
    ''' a new PrePrintForm through ParaditF.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
10:     On Error GoTo Kluda

20:     Cursor.Current = Cursors.WaitCursor

100:    Dim frmDr As New PrePrintForm
110:    Dim artrn3 As New arplsaraksts

120:    Call artrn3.Run()

140:    frmDr.Viewer1.Document = artrn3.Document
150:    Cursor.Current = Cursors.Default
170:    Call ParaditF(frmDr)
200:
210:
220:
9000:   Exit Sub
' The wait cursor is reset here as well, so a failed report does not leave it showing.
Kluda:
9020:   Cursor.Current = Cursors.Default
9030:   Call Module1.Kluda(Me.Name, "ToolStripButton4_Click", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Does nothing when no row is current. Otherwise it shows frmpl and passes it the hidden ID
    ''' from column 0 of the current row.
    ''' </summary>
    Private Sub Atvertkartinu()
10:     On Error GoTo Kluda

20:     If IsNothing(IGrid1.CurRow) Then Exit Sub
25:     Me.WindowState = FormWindowState.Normal
30:     Call ParaditF(frmpl)
40:     frmpl.uzstadijumi(CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value))
9999:   Exit Sub
Kluda:
10020:  Call Module1.Kluda(Me.Name, "Atvertkartinu", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
    End Sub

    Private Sub IGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGrid1.DoubleClick
        Call Atvertkartinu()

    End Sub

    ''' <summary>
    ''' The connection is opened before the confirmation prompt, so both branches below must release
    ''' it. The prompt shows column 1, the inventory number.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
10:     On Error GoTo Kluda

20:     If IsNothing(IGrid1.CurRow) Then Exit Sub
30:
40:     Dim cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
50:     Dim cmd As New VistaDB.Provider.VistaDBCommand("", cn)
70:     cn.Open()

140:    If DialogResult.Yes = MessageBox.Show("Vai izdzēst pamatlīdzekļa kartīti ar nr. '" & CStr(IGrid1.Cells(IGrid1.CurRow.Index, 1).Value) & "' no saraksta", My.Application.Info.AssemblyName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
160:        cmd.CommandText = "DELETE FROM PLdati WHERE PLsarakstsID = @PLsarakstsID"
            ' The parameter stays in cmd.Parameters, so the second DELETE reuses it. PLdati rows
            ' with this ID are deleted before the PLsaraksts row, so none are left pointing at a
            ' removed card.
            cmd.Parameters.AddWithValue("@PLsarakstsID", IGrid1.Cells(IGrid1.CurRow.Index, 0).Value)
161:        cmd.ExecuteNonQuery()
170:        cmd.CommandText = "DELETE FROM PLsaraksts WHERE PLsarakstsID = @PLsarakstsID"
171:        cmd.ExecuteNonQuery()
172:        cmd.Dispose()
173:        cn.Close()
174:        cn.Dispose()
180:        Call TabuluAizpilde()
200:
        Else
            ' On No, nothing is deleted, but the connection opened above still has to be closed
            ' and disposed.
            cmd.Dispose()
            cn.Close()
            cn.Dispose()
        End If
9999:   Exit Sub
Kluda:
10020:  Call Module1.Kluda(Me.Name, "ToolStripButton3_Click", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
End Class
