Imports TenTec.Windows.iGridLib
''' <summary>
''' The editor of one work-time timesheet, the Darbatabelessaraksts row TabulaID that frmalgastabele
''' opens: its number (Text1), its month (DateTimePicker1) and, in IGrid1, a block of five rows for each
''' employee (a client of Tips 3, or one the timesheet already holds), one row for each item of Posteni,
''' with the day columns "1".."31", the row's hours "32" and its days with hours "33". Each row is kept
''' in Darbatabele with its item's index as Numurs and "0" for an empty day; row 0, the hours worked, is
''' what frmalguatskaitesVSAOI sums, and it is kept for every employee, the others only when they hold
''' something. Saturdays, Sundays and holidays (AlguLikmes) are coloured, and days that the month lacks
''' are hidden. ardarbatabele1 prints the grid, ardarbatabele the saved rows.
''' </summary>
Partial Class frmalgastabelej1
    Friend Shared ReadOnly Posteni As String() = {"Nostrādātās stundas", "Virsstundas", "Nakts stundas", "Svētku dienās", "Prombūtne"}
    Private _TabulaID As Integer

    ''' <summary>The open timesheet; setting it on an editor already open loads that timesheet.</summary>
    Public Property TabulaID As Integer
        Get
            Return _TabulaID
        End Get
        Set(value As Integer)
            _TabulaID = value
            If IGrid1.Cols.Count > 0 Then Ieladet()
        End Set
    End Property

    Private Sub frmalgastabelej1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo Kluda
20:     IGrid1.Cols.Add("KlientsID").Visible = False
30:     IGrid1.Cols.Add("Darbinieks").CellStyle.ReadOnly = iGBool.True
40:     IGrid1.Cols.Add("Postenis").CellStyle.ReadOnly = iGBool.True
50:     For i As Integer = 1 To 31
60:         IGrid1.Cols.Add(CStr(i), CStr(i), 28).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
        Next
70:     IGrid1.Cols.Add("32", "Stundas").CellStyle.ReadOnly = iGBool.True
80:     IGrid1.Cols.Add("33", "Dienas").CellStyle.ReadOnly = iGBool.True
90:     Ieladet()
9000:   Exit Sub
Kluda:
9030:   Kluda(Me.Name, "frmalgastabelej1_Load", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Reads the timesheet's number, month and rows into the form.</summary>
    Private Sub Ieladet()
10:     On Error GoTo Kluda
20:     Dim Saraksts As DataTable = Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT Numurs, AprMenesis FROM Darbatabelessaraksts WHERE DarbatabelessarakstsID = @TabulaID", {"@TabulaID"}, {TabulaID})
30:     Text1.Text = CStr(Saraksts.Rows(0)("Numurs"))
40:     DateTimePicker1.Value = CDate(Saraksts.Rows(0)("AprMenesis"))
50:     Dim Darbinieki As DataTable = Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT KlientsID, Vards + ' ' + Uzvards AS Darbinieks FROM Klients WHERE Tips = 3 OR KlientsID IN (SELECT KlientsID FROM Darbatabele WHERE DarbatabelessarakstsID = @TabulaID) ORDER BY Uzvards, Vards", {"@TabulaID"}, {TabulaID})
60:     Dim Rindas As DataTable = Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT * FROM Darbatabele WHERE DarbatabelessarakstsID = @TabulaID", {"@TabulaID"}, {TabulaID})
70:     IGrid1.BeginUpdate()
80:     IGrid1.Rows.Clear()
90:     For Each Darbinieks As DataRow In Darbinieki.Rows
100:        For p As Integer = 0 To 4
110:            Dim Rinda As iGRow = IGrid1.Rows.Add()
120:            Rinda.Cells("KlientsID").Value = CInt(Darbinieks("KlientsID"))
130:            If p = 0 Then Rinda.Cells("Darbinieks").Value = CStr(Darbinieks("Darbinieks"))
140:            Rinda.Cells("Postenis").Value = Posteni(p)
150:            For Each Saglabata As DataRow In Rindas.Select("KlientsID = " & CInt(Darbinieks("KlientsID")) & " AND Numurs = '" & p & "'")
160:                For i As Integer = 1 To 31
170:                    If CStr(Saglabata("D" & i)) <> "0" Then Rinda.Cells(CStr(i)).Value = CStr(Saglabata("D" & i))
                    Next
                Next
180:            Summet(Rinda.Index)
            Next
        Next
190:    IGrid1.EndUpdate()
200:    IGrid1.Cols.AutoWidth()
210:    Iezimet()
9000:   Exit Sub
Kluda:
9030:   Kluda(Me.Name, "Ieladet", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>The row's hours (column "32", as Val reads each day) and its days with hours ("33").</summary>
    Private Sub Summet(ByVal Rinda As Integer)
        Dim Stundas As Decimal = 0, Dienas As Integer = 0
        For i As Integer = 1 To 31
            Dim Vertiba As Decimal = CDec(Val(IGrid1.Cells(Rinda, CStr(i)).Text))
            Stundas += Vertiba
            If Vertiba > 0 Then Dienas += 1
        Next
        IGrid1.Cells(Rinda, "32").Value = Stundas
        IGrid1.Cells(Rinda, "33").Value = Dienas
    End Sub

    ''' <summary>True when no day of the row holds anything.</summary>
    Private Function Tuksa(ByVal Rinda As Integer) As Boolean
        For i As Integer = 1 To 31
            If IGrid1.Cells(Rinda, CStr(i)).Text <> "" Then Return False
        Next
        Return True
    End Function

    ''' <summary>Colours the Saturdays, Sundays and holidays of the month and hides the days it lacks.</summary>
    Private Sub Iezimet()
        For i As Integer = 1 To 31
            IGrid1.Cols(CStr(i)).Visible = DateSerial(DateTimePicker1.Value.Year, DateTimePicker1.Value.Month, i).Day = i
            IGrid1.Cols(CStr(i)).CellStyle.BackColor = If(AlguLikmes.SarkanaDiena(DateTimePicker1.Value, i), Color.MistyRose, Color.Empty)
        Next
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        If IGrid1.Cols.Count > 0 Then Iezimet()
    End Sub

    ''' <summary>A day holds two characters at most, as Darbatabele's day columns do.</summary>
    Private Sub IGrid1_BeforeCommitEdit(sender As Object, e As iGBeforeCommitEditEventArgs) Handles IGrid1.BeforeCommitEdit
        e.NewValue = Strings.Left(Trim(e.NewText), 2)
    End Sub

    Private Sub IGrid1_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGrid1.AfterCommitEdit
        Summet(e.RowIndex)
    End Sub

    ''' <summary>Saves the number and month (the timesheet is then shown as filled, Izversts) and its rows.</summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
10:     On Error GoTo Kluda
20:     IGrid1.CommitEditCurCell()
30:     Dim Dienas As String = "D1"
35:     For i As Integer = 2 To 31 : Dienas &= ", D" & i : Next
40:     Using Cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), Cmd As New VistaDB.Provider.VistaDBCommand("UPDATE Darbatabelessaraksts SET Numurs = @Numurs, AprMenesis = @AprMenesis, Izversts = 1 WHERE DarbatabelessarakstsID = @TabulaID", Cnn)
50:         Cnn.Open()
            Using Tr As VistaDB.Provider.VistaDBTransaction = Cnn.BeginTransaction()
            Cmd.Transaction = Tr
60:         Cmd.Parameters.AddWithValue("@Numurs", Text1.Text)
70:         Cmd.Parameters.AddWithValue("@AprMenesis", DateTimePicker1.Value)
80:         Cmd.Parameters.AddWithValue("@TabulaID", TabulaID)
90:         Cmd.ExecuteNonQuery()
100:        Cmd.CommandText = "DELETE FROM Darbatabele WHERE DarbatabelessarakstsID = @TabulaID"
110:        Cmd.ExecuteNonQuery()
120:        Cmd.CommandText = "INSERT INTO Darbatabele (DarbatabelessarakstsID, Numurs, KlientsID, " & Dienas & ", Tips1, Tips2) VALUES (@TabulaID, @Numurs, @KlientsID, " & Dienas.Replace("D", "@D") & ", 0, 0)"
130:        For r As Integer = 0 To IGrid1.Rows.Count - 1
140:            If r Mod 5 > 0 AndAlso Tuksa(r) Then Continue For
150:            Cmd.Parameters.Clear()
160:            Cmd.Parameters.AddWithValue("@TabulaID", TabulaID)
170:            Cmd.Parameters.AddWithValue("@Numurs", CStr(r Mod 5))
180:            Cmd.Parameters.AddWithValue("@KlientsID", CInt(IGrid1.Cells(r, "KlientsID").Value))
190:            For i As Integer = 1 To 31
200:                Cmd.Parameters.AddWithValue("@D" & i, If(IGrid1.Cells(r, CStr(i)).Text = "", "0", IGrid1.Cells(r, CStr(i)).Text))
                Next
210:            Cmd.ExecuteNonQuery()
            Next
            Tr.Commit()
            End Using
        End Using
9000:   Exit Sub
Kluda:
9030:   Kluda(Me.Name, "Command1_Click", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Prints the grid: five rows for each employee.</summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        IGrid1.CommitEditCurCell()
        Drukat(New ardarbatabele1)
    End Sub

    ''' <summary>Saves, then prints the saved rows, one line each.</summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        Command1_Click(Command1, e)
        Drukat(New ardarbatabele)
    End Sub

    Private Sub Drukat(ByVal rpt As GrapeCity.ActiveReports.SectionReport)
10:     On Error GoTo Kluda
20:     Dokumenti.Drukat(rpt)
9000:   Exit Sub
Kluda:
9030:   Kluda(Me.Name, "Drukat " & rpt.Name, Erl(), Err.Number, Err.Source, Err.Description)
    End Sub
End Class
