Imports TenTec.Windows.iGridLib

''' <summary>
''' The client list: IGrid1 holds the Klients rows, the name in column 1 and the street, city and
''' postcode in columns 4 to 6, as the envelope arklients1 prints the current row. It opens, adds and
''' deletes clients.
''' </summary>
Public Class frmKlientu_sar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RowMode with ReadOnly makes a click select a whole row, the row KlientsID and Command3 act
    ''' on.
    ''' </summary>
    Friend WithEvents IGrid1 As New iGrid With {.Dock = DockStyle.Fill, .RowMode = True, .ReadOnly = True}
    Friend WithEvents Command1 As New Button With {.Text = "Jauns"}
    Friend WithEvents Command2 As New Button With {.Text = "Atvērt"}
    Friend WithEvents Command3 As New Button With {.Text = "Dzēst"}
    Friend WithEvents Command4 As New Button With {.Text = "Aploksne"}

    ''' <summary>
    ''' Each entry is "key|caption|width", split into the iGrid column's key, text and width; every
    ''' key except Nosaukums is also a column of the query in Paradit.
    ''' </summary>
    Public Sub New()
        Me.Text = "Klienti"
        For Each k In {"KlientsID|ID|40", "Nosaukums|Nosaukums|200", "Tips|Tips|110", "NMR|Reģ. nr.|80", "Iela|Iela|80", "Pilseta|Pilsēta|80", "PastsID|Pasta indekss|80", "PVN|PVN reģ. nr.|80"}
            IGrid1.Cols.Add(k.Split("|"c)(0), k.Split("|"c)(1), k.Split("|"c)(2))
        Next
        ' The Tips cells take the KlientuTipi list as their drop-down control.
        IGrid1.Cols("Tips").CellStyle.DropDownControl = Saraksts(KlientuTipi)
        Izkartot(Me, {}, {Command1, Command2, Command3, Command4}, IGrid1)
    End Sub

    Private Sub frmKlientu_sar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Paradit()
    End Sub

    ''' <summary>Reads the clients into IGrid1, by name.</summary>
    Friend Sub Paradit()
        ' BeginUpdate and EndUpdate wrap the refill so the grid repaints once, not after each
        ' added row.
        IGrid1.BeginUpdate()
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT KlientsID, Uzvards, Vards, Tips, NMR, Iela, Pilseta, PastsID, PVN FROM Klients ORDER BY Uzvards, Vards").Rows
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            For Each c As iGCol In IGrid1.Cols
                ' Each cell is filled from the query column of the same key; Nosaukums alone is
                ' built from surname and name, and Trim drops the space when the name is empty, so
                ' a surname "X" with no name shows "X".
                Rinda.Cells(c.Key).Value = If(c.Key = "Nosaukums", Trim(r("Uzvards") & " " & r("Vards")), r(c.Key))
            Next
        Next
        IGrid1.EndUpdate()
    End Sub

    ''' <summary>
    ''' 0 when no row is current; since frmklients.Atvert(0) opens a new client, Command2 and
    ''' Command3 stop on 0.
    ''' </summary>
    Private Function KlientsID() As Integer
        Return If(IGrid1.CurRow Is Nothing, 0, IGrid1.CurRow.Cells("KlientsID").Value)
    End Function

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        frmklients.Atvert(0)
        ParaditF(frmklients)
    End Sub

    ''' <summary>
    ''' A double-click on the grid opens the current client as well.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click, IGrid1.DoubleClick
        If KlientsID() = 0 Then Return
        frmklients.Atvert(KlientsID())
        ParaditF(frmklients)
    End Sub

    ''' <summary>Deletes the current client after asking; a client with documents stays.</summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        ' A client referred to by any Hrono document as DokKlientsID is refused; otherwise the
        ' user confirms, the row is deleted and the grid reloaded.
        If KlientsID() = 0 Then Return
        If Zalktis_DAL.DAL.SelectScalar(Name, "SELECT COUNT(*) FROM Hrono WHERE DokKlientsID = @ID", {"@ID"}, New Object() {KlientsID()}) > 0 Then
            MessageBox.Show("Klientam ir dokumenti, to nevar dzēst!", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf MessageBox.Show("Dzēst klientu " & IGrid1.CurRow.Cells("Nosaukums").Text & "?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            DELrindaIDtabulaa(KlientsID(), "Klients")
            Paradit()
        End If
    End Sub

    ''' <summary>
    ''' The report gets this form's name as its data source and prints the current row as an
    ''' envelope.
    ''' </summary>
    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        Dim rpt As New arklients1
        rpt.SetDataSource("frmklientu_sar")
        Drukat(rpt)
    End Sub
End Class
