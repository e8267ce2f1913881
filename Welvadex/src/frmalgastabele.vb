' Lists the work-time timesheet lists stored in the Darbatabelessaraksts table in a grid, and lets
' the user add a list, open one in an editor form, or delete one together with its Darbatabele
' rows. The Activated handler rebuilds the grid from the database, and every other handler calls
' it again after changing data, so the grid shows what is in the table. Load must run first,
' because it creates the five columns that later code addresses by index: 0 holds the hidden ID, 1
' the number, 2 the month, 3 the expanded flag and 4 the comment. Errors in each handler are
' reported through Kluda with the form name, handler name and failing label number.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmalgastabele
	Inherits System.Windows.Forms.Form
    '=========================================================================
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
10:     On Error GoTo Kluda
20:     Dim virk_sakt As String
21:
70:     virk_sakt = InputBox("Lūdzu ievadiet darba laika uzskaites saraksta numuru !", "Darba laika uzskaites saraksta numura ievade")

        ' The comment is asked for after the number. A blank or whitespace-only answer is stored
        ' as a single space. The new row gets today's date at 15:00 as its month and 0 in
        ' Izversts, so it shows with an empty "Izvērsts" cell.
        Dim komentari As String
80:     komentari = InputBox("Lūdzu ievadiet jaunam darba laika uzskaites sarakstam komentāru!", "Komentāru ievade")
90:     If Trim(komentari) = "" Then komentari = " "

100:    SQLizpilde("INSERT INTO Darbatabelessaraksts (Numurs, Komentari, AprMenesis, Izversts)  VALUES ('" & sql_txt(virk_sakt) & "','" & sql_txt(komentari) & "','" & Now.ToString("yyyy\-MM\-dd") & "T15:00:00', 0)", Me.Name)

320:    frmalgastabele_Activated(Me, New System.EventArgs())

9000:   Exit Sub
' Erl() returns the numeric label of the line that failed, so the report passed to Kluda tells the
' steps apart.
Kluda:
9030:   Kluda(Me.Name, "Command1_Click", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub
    '=========================================================================
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
10:     On Error GoTo Kluda
20:     If IsNothing(IGrid1.CurRow) Then Exit Sub
        ' The editor is handed the chosen timesheet first; Redaktors_FormClosed takes it back.
24:     Redaktors = My.Forms.frmalgastabelej1
26:     Redaktors.TabulaID = CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value)
28:     ParaditF(My.Forms.frmalgastabelej1)
50:     Exit Sub
Kluda:
90:     Kluda(Me.Name, "Command2_Click", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Declared WithEvents so that the editor's FormClosed event reaches this form. The reference
    ''' stays set after the editor closes, so its TabulaID can still be read there.
    ''' </summary>
    Private WithEvents Redaktors As frmalgastabelej1

    ''' <summary>On the editor's return the list is read again, with the timesheet it held as the current row.</summary>
    Private Sub Redaktors_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Redaktors.FormClosed
        ' The reload clears the grid and puts the current cell on row 0. The loop below then moves
        ' the current cell. For example, if the edited list's ID sits in row 3, SetCurCell(3, 1)
        ' replaces the (0, 0) set by the reload.
        frmalgastabele_Activated(Me, New System.EventArgs())
        ' IDs are compared against the hidden column 0. If no row matches, for example when the
        ' list is gone, the current cell stays on row 0.
        For i As Integer = 0 To IGrid1.Rows.Count - 1
            If CInt(IGrid1.Cells(i, 0).Value) = Redaktors.TabulaID Then IGrid1.SetCurCell(i, 1)
        Next
    End Sub
    '=========================================================================
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
10:     On Error GoTo Kluda
20:     If IsNothing(IGrid1.CurRow) Then Exit Sub

        'Ja periods bloķēts, tad nevar dzēst
100:    If IrBloketsDatums(CDate(IGrid1.Cells(IGrid1.CurRow.Index, 2).Value)) Then
101:        MessageBox.Show("Šo sarakstu nevar dzest, jo tas ir bloķēta laika periodā !", Me.Parent.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
102:        Exit Sub
        End If

130:    Dim noprecets As Integer
131:    Dim welvadex_str As String

        ' The visible list number from column 1 is only shown in the confirmation message. Both
        ' deletes use the hidden ID from column 0.
        Dim virk_sakt As String
140:    virk_sakt = IGrid1.Cells(IGrid1.CurRow.Index, 1).Value

150:    noprecets = MessageBox.Show("Vai izdzēst sarakstu ar Nr. " & virk_sakt, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

160:    If noprecets = DialogResult.Yes Then
            'dzēš darba laika uzskaites tabulas datus
170:        welvadex_str = "DELETE FROM Darbatabele WHERE DarbatabelesSarakstsID= " & CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value)
            ' The list's Darbatabele rows are deleted first, then the list row itself. Both use
            ' the same ID, and both run only after a Yes answer.
            SQLizpilde(welvadex_str, Me.Name)

            'dzēš darba laika uzskaites saraksta datus
180:        welvadex_str = "DELETE FROM Darbatabelessaraksts WHERE DarbatabelessarakstsID = " & CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value)
            SQLizpilde(welvadex_str, Me.Name)
190:
        End If

200:    frmalgastabele_Activated(Me, New System.EventArgs())

210:    Exit Sub
Kluda:
9140:   Kluda(Me.Name, "Command3_Click", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Runs on every activation and after each add, delete or editor close. It reads all lists
    ''' newest month first and refills the grid row by row. Column 3 is set to "Jā" only when
    ''' Izversts is 1 and is otherwise left empty. The first row is then made current.
    ''' </summary>
    Private Sub frmalgastabele_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
10:     On Error GoTo Kluda

21:     Dim cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
22:     Dim cmd As New VistaDB.Provider.VistaDBCommand("", cnn)

23:     Dim rst As VistaDB.Provider.VistaDBDataReader

24:     cnn.Open()

30:     cmd.CommandText = "SELECT * FROM Darbatabelessaraksts ORDER BY AprMenesis DESC"
40:     rst = cmd.ExecuteReader()

45:     IGrid1.Rows.Clear()

220:    While rst.Read

230:        IGrid1.Rows.Add()

240:        IGrid1.Cells(IGrid1.Rows.Count - 1, 0).Value = CInt(rst("DarbatabelessarakstsID"))
250:        IGrid1.Cells(IGrid1.Rows.Count - 1, 1).Value = CStr(rst("Numurs"))
260:        IGrid1.Cells(IGrid1.Rows.Count - 1, 2).Value = CDate(rst("AprMenesis"))
270:        If CInt(rst("Izversts")) = 1 Then IGrid1.Cells(IGrid1.Rows.Count - 1, 3).Value = "Jā"
280:        IGrid1.Cells(IGrid1.Rows.Count - 1, 4).Value = CStr(rst("Komentari"))
300:
        End While

320:    rst.Close()
330:    cmd.Dispose()
331:    cnn.Close()
332:    cnn.Dispose()

340:    If IGrid1.Rows.Count > 0 Then IGrid1.SetCurCell(0, 0)

350:    IGrid1.Cols.AutoWidth()
360:    IGrid1.Rows.AutoHeight()

9350:   Exit Sub
' After the error is reported, the reader (if one was opened), the command and the connection are
' closed and disposed. This way a failed read does not leave the connection open.
Kluda:
9380:   Kluda(Me.Name, "Form_Activate", Erl(), Err.Number, Err.Source, Err.Description)
        If rst IsNot Nothing Then rst.Close()
        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Sub
    '=========================================================================
    Private Sub frmalgastabele_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


10:     On Error GoTo Kluda
50:     IGrid1.Rows.Clear()


52:     IGrid1.Header.Font = IGrid1.Font

60:     IGrid1.ReadOnly = True
70:     IGrid1.RowMode = True

        'Kolonnas
90:     IGrid1.Cols.Add("ID")
        ' Column 0 carries the database ID out of sight. Command2, Command3 and
        ' Redaktors_FormClosed read it with CInt. Activated fills cells by index in this same
        ' column order.
        IGrid1.Cols(0).Visible = False
100:    IGrid1.Cols.Add("Saraksta Nr.")
110:    IGrid1.Cols.Add("Par mēnesi")
120:    IGrid1.Cols.Add("Izvērsts")
130:    IGrid1.Cols.Add("Komentāri")

150:    IGrid1.Cols(1).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
160:    IGrid1.Cols(2).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter

        'Formāts.
180:    IGrid1.Cols(2).CellStyle.FormatString = "{0:MMMM yyyy}"


9000:   Exit Sub
Kluda:
9030:   Kluda(Me.Name, "Form_Load", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub
    '=========================================================================
    Private Sub IGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGrid1.DoubleClick
10:     On Error GoTo Kluda


100:    Command2_Click(Command2, New System.EventArgs())

350:    Exit Sub
' Double-clicking a row behaves like Command2: it opens the editor for the current row, or does
' nothing if there is none.
Kluda:
380:    Kluda(Me.Name, "iGrid1_DblClick", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

End Class
