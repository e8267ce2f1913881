Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' What the entry screens of accounting documents (KasesOrderis, frmrekins) share: the date
''' (DateTimePicker1), the rows (IGrid1), and the client, name, series, number and reason fields
''' that each screen names as its prints read them. It posts the document (Hrono with Kontets 1; a
''' new one takes the next number of its year unless one is typed; then its rows anew through the
''' screen), opens a posted one, prints it and reverses it through Storno.
''' </summary>
Public MustInherit Class DokumentaForma
    Inherits System.Windows.Forms.Form

    ''' <summary>The posted document shown; 0 while it is not posted (or after its reversal).</summary>
    Friend HronoID As Integer
    ''' <summary>Hrono.DokTips and Hronopaligs.Dokumentaveids of the screen's documents.</summary>
    Protected ReadOnly DokTips, Dokumentaveids As Integer
    Protected Klients As ComboBox, Nosaukums, Serija, Numurs, Pamatojums As Control
    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents IGrid1 As New iGrid With {.Dock = DockStyle.Fill}
    Friend WithEvents Statuss As New Label With {.ForeColor = Color.DarkRed}
    Friend WithEvents Command1 As New Button With {.Text = "Pievienot rindu"}
    Friend WithEvents Command2 As New Button With {.Text = "Dzēst rindu"}
    Friend WithEvents Command3 As New Button With {.Text = "Grāmatot"}
    Friend WithEvents Command4 As New Button With {.Text = "Drukāt"}
    Friend WithEvents Command5 As New Button With {.Text = "Stornēt"}
    Friend WithEvents Command6 As New Button With {.Text = "Atvērt"}
    Friend WithEvents Command7 As New Button With {.Text = "Jauns"}

    Protected Sub New(ByVal Virsraksts As String, ByVal DokTips As Integer, ByVal Dokumentaveids As Integer)
        Me.Text = Virsraksts
        Me.DokTips = DokTips
        Me.Dokumentaveids = Dokumentaveids
    End Sub

    ''' <summary>Empties the screen's own fields for a new document.</summary>
    Protected MustOverride Sub Notirit()
    ''' <summary>Fills the screen's own fields and rows from a posted document (Hrono ⨝ Hronopaligs) and its HronoGram rows.</summary>
    Protected MustOverride Sub Nolasit(ByVal Galva As DataRow, ByVal Rindas As DataTable)
    ''' <summary>Works out the rows' amounts and the total.</summary>
    Protected MustOverride Sub Parrekinat()
    Protected MustOverride Function Summa() As Decimal
    Protected MustOverride Function Valuta() As String
    ''' <summary>Posts the rows (HronoGram) and Hronopaligs of the document HronoID.</summary>
    Protected MustOverride Sub GramatotRindas(ByVal ID As Integer)
    Protected MustOverride Function Atskaite() As GrapeCity.ActiveReports.SectionReport

    Private Sub DokumentaForma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PilditKlientus(Klients)
        AddHandler Klients.DropDown, Sub() PilditKlientus(Klients)
    End Sub

    ''' <summary>An empty document of today with one row.</summary>
    Friend Sub Jauns()
        HronoID = 0
        DateTimePicker1.Value = Today
        Klients.SelectedIndex = -1
        For Each t In {Serija, Numurs, Pamatojums}
            t.Text = ""
        Next
        IGrid1.Rows.Clear()
        Notirit()
        PievienotRindu()
        Paradit("")
    End Sub

    ''' <summary>Shows a posted document; a reversed one can only be printed, or posted anew as a copy.</summary>
    Friend Sub Atvert(ByVal ID As Integer)
        Jauns()
        Dim h As DataRow = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM Hrono, Hronopaligs WHERE Hrono.HronoID = Hronopaligs.HronoID AND Hrono.HronoID = @ID", {"@ID"}, New Object() {ID}).Rows(0)
        PilditKlientus(Klients)
        AutoSetIDCombo(Klients, h("DokKlientsID"))
        DateTimePicker1.Value = h("DokDatums")
        Nosaukums.Text = h("DokNosaukums") & ""
        Serija.Text = h("DokSerija") & ""
        Numurs.Text = h("DokNumurs") & ""
        Pamatojums.Text = h("Pamatojums") & ""
        IGrid1.Rows.Clear()
        Nolasit(h, Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM HronoGram WHERE HronoID = @ID ORDER BY HronoGramID", {"@ID"}, New Object() {ID}))
        If h("Kontets") <> 2 Then HronoID = ID
        Paradit(If(HronoID = 0, "Stornēts", "Grāmatots"))
    End Sub

    Private Sub Paradit(ByVal Teksts As String)
        Parrekinat()
        Statuss.Text = Teksts
        Command5.Enabled = HronoID <> 0
    End Sub

    ''' <summary>Ends the open cell edits and works the amounts out.</summary>
    Private Sub Apstiprinat()
        For Each g In Controls.OfType(Of iGrid)()
            g.CommitEditCurCell()
        Next
        Parrekinat()
    End Sub

    Protected Overridable Sub PievienotRindu()
        IGrid1.Rows.Add()
    End Sub

    Private Sub IGrid1_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGrid1.AfterCommitEdit
        Parrekinat()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        PievienotRindu()
        Parrekinat()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        If IGrid1.CurRow Is Nothing Then Return
        IGrid1.Rows.RemoveAt(IGrid1.CurRow.Index)
        Parrekinat()
    End Sub

    ''' <summary>Posts the document with a client and an amount; AddHrono refuses a date in a locked period.</summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        Apstiprinat()
        Dim Zinojums As String = If(Klients.SelectedIndex = -1, "Nav izvēlēts klients!", If(Summa() = 0, "Nav ievadīta summa!", ""))
        If Zinojums <> "" Then
            MessageBox.Show(Zinojums, "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim Nr As String = If(Numurs.Text = "", CStr(Val(GetAtslega(CStr(DateTimePicker1.Value.Year))) + 1), Numurs.Text)
        Dim ID As Integer = AddHrono(HronoID, 1, DateTimePicker1.Value, DateTimePicker1.Value, DokTips, 0, Nosaukums.Text, Serija.Text, Nr,
                                     VB6.GetItemData(Klients, Klients.SelectedIndex), Pamatojums.Text, "", Valuta())
        If ID = -1 Then Return
        Zalktis_DAL.DAL.CRUD(Name, "DELETE FROM HronoGram WHERE HronoID = @ID", {"@ID"}, New Object() {ID})
        GramatotRindas(ID)
        HronoID = ID
        Numurs.Text = Nr
        Paradit("Grāmatots")
    End Sub

    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        Apstiprinat()
        Drukat(Atskaite())
    End Sub

    ''' <summary>Asks, then reverses the document through Storno, which sets HronoID to 0.</summary>
    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        If MessageBox.Show("Stornēt šo dokumentu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
        Storno(HronoID)
        If HronoID = 0 Then Paradit("Stornēts")
    End Sub

    ''' <summary>Lets the user pick a posted document of the screen's kind, newest first, and shows it.</summary>
    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles Command6.Click
        Dim Saraksts As DataTable = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT Hrono.HronoID, DokDatums, DokSerija, DokNumurs, Uzvards, Vards, Kontets FROM Hrono, Hronopaligs, Klients " &
            "WHERE Hrono.HronoID = Hronopaligs.HronoID AND DokKlientsID = KlientsID AND Dokumentaveids = @Veids ORDER BY DokDatums DESC, Hrono.HronoID DESC", {"@Veids"}, New Object() {Dokumentaveids})
        Dim Nr As Integer = If(Saraksts.Rows.Count > 0, 0, -1)
        If ComboInputBox(Text, "Dokuments:", Nr, Saraksts.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("DokDatums")).ToString("dd.MM.yyyy") & "  " & Trim(r("DokSerija") & " " & r("DokNumurs")) &
            "  " & Trim(r("Uzvards") & " " & r("Vards")) & If(r("Kontets") = 2, "  (stornēts)", "")).ToArray()) = DialogResult.OK AndAlso Nr >= 0 Then Atvert(Saraksts.Rows(Nr)("HronoID"))
    End Sub

    Private Sub Command7_Click(sender As Object, e As EventArgs) Handles Command7.Click
        Jauns()
    End Sub
End Class
