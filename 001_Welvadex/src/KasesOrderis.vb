Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' A cash order (frmienemieraksts, frmizdevieraksts), with the members their prints read: the date
''' (DateTimePicker1), the client (ComboBox2, ItemData = KlientsID), the document name (ComboBox4),
''' series and number (TextBox1, TextBox2), reason (TextBox3), attachments (TextBox5), currency
''' (Label12) and the amount rows of IGrid1: journal column "1", VAT mode "2", the amount
''' "SummaValutaa" and that amount in the balance currency "0". It posts a cash document (Hrono
''' DokTips 1, one HronoGram row a grid row, and Hronopaligs with the order's kind and print layout),
''' prints it in the layout chosen in ComboBox3, and reverses it.
''' </summary>
Public MustInherit Class KasesOrderis
    Inherits System.Windows.Forms.Form

    ''' <summary>The posted document shown; 0 while it is not posted (or after its reversal).</summary>
    Friend HronoID As Integer
    Private ReadOnly Dokumentaveids As Integer, Nosaukums As String, Sagataves As String
    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents ComboBox2 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents ComboBox4 As New ComboBox
    Friend WithEvents ComboBox3 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents TextBox2 As New TextBox
    Friend WithEvents TextBox3 As New TextBox With {.AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.CustomSource}
    Friend WithEvents TextBox5 As New TextBox
    Friend WithEvents Label12 As New Label
    ''' <summary>The total in the balance currency, its Decimal in Tag.</summary>
    Protected ReadOnly Kopsumma As New Label
    Friend WithEvents Statuss As New Label With {.ForeColor = Color.DarkRed}
    Friend WithEvents IGrid1 As New iGrid With {.Dock = DockStyle.Fill}
    Friend WithEvents Command1 As New Button With {.Text = "Pievienot rindu"}
    Friend WithEvents Command2 As New Button With {.Text = "Dzēst rindu"}
    Friend WithEvents Command3 As New Button With {.Text = "Grāmatot"}
    Friend WithEvents Command4 As New Button With {.Text = "Drukāt"}
    Friend WithEvents Command5 As New Button With {.Text = "Stornēt"}
    Friend WithEvents Command6 As New Button With {.Text = "Atvērt"}
    Friend WithEvents Command7 As New Button With {.Text = "Jauns"}

    Protected Sub New(ByVal Nosaukums As String, ByVal Dokumentaveids As Integer, ByVal Sagataves As String, ByVal Izdrukas As String())
        Me.Text = Nosaukums
        Me.Nosaukums = Nosaukums
        Me.Dokumentaveids = Dokumentaveids
        Me.Sagataves = Sagataves
        ComboBox3.Items.AddRange(Izdrukas)
        IGrid1.Cols.Add("1", "Saimniecisko darījumu konts", 300).CellStyle.DropDownControl = ZurnalaAilas(Dokumentaveids = IenemumuOrderis)
        IGrid1.Cols.Add("2", "PVN konts", 300).CellStyle.DropDownControl = PVNRezimi()
        IGrid1.Cols.Add("SummaValutaa", "Summa", 90).CellStyle.ValueType = GetType(Decimal)
        IGrid1.Cols.Add("0", "Summa bilances valūtā", 90).CellStyle.ReadOnly = iGBool.True
        Izkartot(Me, {"Datums:", DateTimePicker1, "Klients:", ComboBox2, "Dokuments:", ComboBox4, "Sērija:", TextBox1, "Numurs:", TextBox2, "Pamatojums:", TextBox3,
                      "Pielikumā:", TextBox5, "Izdruka:", ComboBox3, "Valūta:", Label12, "Kopā:", Kopsumma},
                 {Command1, Command2, Command3, Command4, Command5, Command6, Command7, Statuss}, IGrid1)
        Jauns()
    End Sub

    ''' <summary>The order's print in the chosen layout (ComboBox3).</summary>
    Protected MustOverride Function Atskaite(ByVal Izdruka As Integer) As GrapeCity.ActiveReports.SectionReport

    Private Sub KasesOrderis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PilditKlientus(ComboBox2)
        TextBox3.AutoCompleteCustomSource.AddRange(Dokumenti.Sagataves(Sagataves & "pamat"))
    End Sub

    Private Sub ComboBox2_DropDown(sender As Object, e As EventArgs) Handles ComboBox2.DropDown
        PilditKlientus(ComboBox2)
    End Sub

    Private Sub ComboBox4_DropDown(sender As Object, e As EventArgs) Handles ComboBox4.DropDown
        ComboBox4.Items.Clear()
        ComboBox4.Items.AddRange(Dokumenti.Sagataves(Sagataves & "doknos"))
    End Sub

    ''' <summary>An empty order of today with one amount row.</summary>
    Friend Sub Jauns()
        HronoID = 0
        DateTimePicker1.Value = Today
        ComboBox2.SelectedIndex = -1
        ComboBox4.Text = Nosaukums
        ComboBox3.SelectedIndex = 0
        For Each t In {TextBox1, TextBox2, TextBox3, TextBox5}
            t.Text = ""
        Next
        Label12.Text = BilancesValuta
        IGrid1.Rows.Clear()
        PievienotRindu()
        Paradit("")
    End Sub

    ''' <summary>Shows a posted order; a reversed one can only be printed, or posted anew as a copy.</summary>
    Friend Sub Atvert(ByVal ID As Integer)
        Jauns()
        Dim h As DataRow = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM Hrono, Hronopaligs WHERE Hrono.HronoID = Hronopaligs.HronoID AND Hrono.HronoID = @ID", {"@ID"}, New Object() {ID}).Rows(0)
        PilditKlientus(ComboBox2)
        AutoSetIDCombo(ComboBox2, h("DokKlientsID"))
        DateTimePicker1.Value = h("DokDatums")
        ComboBox4.Text = h("DokNosaukums") & ""
        TextBox1.Text = h("DokSerija") & ""
        TextBox2.Text = h("DokNumurs") & ""
        TextBox3.Text = h("Pamatojums") & ""
        TextBox5.Text = h("Kasepielikums") & ""
        ComboBox3.SelectedIndex = h("Izdrukasveids")
        Label12.Text = h("Valuta") & ""
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM HronoGram WHERE HronoID = @ID ORDER BY HronoGramID", {"@ID"}, New Object() {ID}).Rows
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            Rinda.Cells("1").Value = CInt(r("IenemIzdevTips"))
            Rinda.Cells("2").Value = CInt(r("PVNRezims"))
            Rinda.Cells("SummaValutaa").Value = CDec(r("SummaValutaa"))
        Next
        If h("Kontets") <> 2 Then HronoID = ID
        Paradit(If(HronoID = 0, "Stornēts", "Grāmatots"))
    End Sub

    ''' <summary>Fills column "0" from the amounts and the total into Kopsumma (Tag: the Decimal).</summary>
    Friend Sub Parrekinat()
        Dim Summa As Decimal = 0
        For Each Rinda As iGRow In IGrid1.Rows
            Rinda.Cells("0").Value = Apalot(Skaitlis(Rinda.Cells("SummaValutaa").Value))
            Summa += Rinda.Cells("0").Value
        Next
        Kopsumma.Tag = Summa
        Kopsumma.Text = Summa.ToString("0.00")
    End Sub

    Private Sub Paradit(ByVal Teksts As String)
        Parrekinat()
        Statuss.Text = Teksts
        Command5.Enabled = HronoID <> 0
    End Sub

    Private Sub IGrid1_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGrid1.AfterCommitEdit
        Parrekinat()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        PievienotRindu()
    End Sub

    ''' <summary>A new amount row: the first journal column, outside VAT, 0.</summary>
    Private Sub PievienotRindu()
        Dim Rinda As iGRow = IGrid1.Rows.Add()
        Rinda.Cells("1").Value = DirectCast(IGrid1.Cols("1").CellStyle.DropDownControl, iGDropDownList).Items(0).Value
        Rinda.Cells("2").Value = 0
        Rinda.Cells("SummaValutaa").Value = 0D
        Parrekinat()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        If IGrid1.CurRow Is Nothing Then Return
        IGrid1.Rows.RemoveAt(IGrid1.CurRow.Index)
        Parrekinat()
    End Sub

    ''' <summary>
    ''' Posts the order: Hrono (a new one takes the next number of its year unless one is typed),
    ''' then its rows anew, then Hronopaligs; AddHrono refuses a date in a locked period.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        IGrid1.CommitEditCurCell()
        Parrekinat()
        If Not VarGramatot(ComboBox2, Kopsumma.Tag) Then Return
        Dim Numurs As String = If(TextBox2.Text = "", NakamaisNumurs(DateTimePicker1.Value), TextBox2.Text)
        Dim ID As Integer = AddHrono(HronoID, 1, DateTimePicker1.Value, DateTimePicker1.Value, 1, 0, ComboBox4.Text, TextBox1.Text, Numurs,
                                     VB6.GetItemData(ComboBox2, ComboBox2.SelectedIndex), TextBox3.Text, "", Label12.Text)
        If ID = -1 Then Return
        Zalktis_DAL.DAL.CRUD(Name, "DELETE FROM HronoGram WHERE HronoID = @ID", {"@ID"}, New Object() {ID})
        For Each Rinda As iGRow In IGrid1.Rows
            AddHronoGram(0, ID, Rinda.Cells("0").Value, Rinda.Cells("SummaValutaa").Value, Rinda.Cells("1").Value, Rinda.Cells("2").Value, "", "", 0, 0, -1, 0)
        Next
        AddHronopaligs(ID, Dokumentaveids, TextBox5.Text, "", "", "", ComboBox3.SelectedIndex, 0, "", "", "", "", "", "", 0)
        HronoID = ID
        TextBox2.Text = Numurs
        Paradit("Grāmatots")
    End Sub

    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        IGrid1.CommitEditCurCell()
        Parrekinat()
        Drukat(Atskaite(ComboBox3.SelectedIndex))
    End Sub

    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        If Stornet(HronoID) Then Paradit("Stornēts")
    End Sub

    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles Command6.Click
        Dim ID As Integer = IzveletiesDokumentu(Dokumentaveids)
        If ID <> 0 Then Atvert(ID)
    End Sub

    Private Sub Command7_Click(sender As Object, e As EventArgs) Handles Command7.Click
        Jauns()
    End Sub
End Class
