Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The invoice, with the members arrekins reads: the document name (Combo101), series (Combo1) and
''' number (txtFields), the date (DateTimePicker1), the client (ComboBox1, ItemData = KlientsID), the
''' payment terms (Combo5), notes (TextBox1), the places of issue (TB_Sanem_Vieta) and receipt
''' (TB_Izsn_Vieta), as arrekins prints them beside its labels, the item lines of
''' IGrid1 (name "1", unit "2", quantity "3", price "4", amount "5") and the totals of IGrid2: row 0
''' the sum, row 1 the VAT rate (-1: none), the VAT and the VAT mode of the lines, row 2 the total.
''' It posts the invoice (Hrono DokTips 7; a HronoGram row a line, Tips 0, and one VAT row, Tips 1,
''' in the lines' mode + 100), prints arrekins and reverses it.
''' </summary>
Public Class frmrekins
    Inherits System.Windows.Forms.Form

    ''' <summary>The posted invoice shown; 0 while it is not posted (or after its reversal).</summary>
    Friend HronoID As Integer
    Friend WithEvents Combo101 As New ComboBox
    Friend WithEvents Combo1 As New ComboBox
    Friend WithEvents txtFields As New TextBox
    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents ComboBox1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents Combo5 As New ComboBox
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents TB_Izsn_Vieta As New TextBox
    Friend WithEvents TB_Sanem_Vieta As New TextBox
    Friend WithEvents Statuss As New Label With {.ForeColor = Color.DarkRed}
    Friend WithEvents IGrid1 As New iGrid With {.Dock = DockStyle.Fill}
    Friend WithEvents IGrid2 As New iGrid With {.Dock = DockStyle.Bottom, .Height = 90}
    Friend WithEvents Command1 As New Button With {.Text = "Pievienot rindu"}
    Friend WithEvents Command2 As New Button With {.Text = "Dzēst rindu"}
    Friend WithEvents Command3 As New Button With {.Text = "Grāmatot"}
    Friend WithEvents Command4 As New Button With {.Text = "Drukāt"}
    Friend WithEvents Command5 As New Button With {.Text = "Stornēt"}
    Friend WithEvents Command6 As New Button With {.Text = "Atvērt"}
    Friend WithEvents Command7 As New Button With {.Text = "Jauns"}
    Friend WithEvents Command8 As New Button With {.Text = "Izkārtojums"}

    Public Sub New()
        Me.Text = "Rēķins"
        Combo101.Items.Add("Rēķins")
        For Each k In {"1|Pakalpojumu un preces nosaukums|260", "2|Mērvienība|70", "3|Daudzums|70", "4|Cena|70", "5|Summa|80"}
            IGrid1.Cols.Add(k.Split("|"c)(0), k.Split("|"c)(1), k.Split("|"c)(2))
        Next
        For Each k In {"3", "4"}
            IGrid1.Cols(k).CellStyle.ValueType = GetType(Decimal)
        Next
        IGrid1.Cols("5").CellStyle.ReadOnly = iGBool.True
        IGrid2.Cols.Add("0", "PVN likme, %", 260)
        IGrid2.Cols.Add("1", "Summa", 150)
        IGrid2.Cols.Add("2", "PVN režīms", 300).CellStyle.DropDownControl = PVNRezimi(True)
        IGrid2.Rows.Count = 3
        IGrid2.Cells(0, 0).Value = "Kopā"
        IGrid2.Cells(2, 0).Value = "Kopējā summa"
        Izkartot(Me, {"Dokuments:", Combo101, "Datums:", DateTimePicker1, "Sērija:", Combo1, "Numurs:", txtFields, "Saņēmējs:", ComboBox1, "Apmaksas termiņš:", Combo5,
                      "Izsniegšanas vieta:", TB_Sanem_Vieta, "Saņemšanas vieta:", TB_Izsn_Vieta, "Piezīmes:", TextBox1},
                 {Command1, Command2, Command3, Command4, Command5, Command6, Command7, Command8, Statuss}, IGrid1, IGrid2)
        Jauns()
    End Sub

    Private Sub frmrekins_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PilditKlientus(ComboBox1)
    End Sub

    Private Sub ComboBox1_DropDown(sender As Object, e As EventArgs) Handles ComboBox1.DropDown
        PilditKlientus(ComboBox1)
    End Sub

    Private Sub Combo1_DropDown(sender As Object, e As EventArgs) Handles Combo1.DropDown
        Combo1.Items.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT DISTINCT DokSerija FROM Hrono WHERE DokTips = 7 ORDER BY DokSerija").Rows
            Combo1.Items.Add(r("DokSerija") & "")
        Next
    End Sub

    Private Sub Combo5_DropDown(sender As Object, e As EventArgs) Handles Combo5.DropDown
        Combo5.Items.Clear()
        Combo5.Items.AddRange(Sagataves("txt-rekins-apmaksasnot"))
    End Sub

    ''' <summary>An empty invoice of today with one line, at the standard rate.</summary>
    Friend Sub Jauns()
        HronoID = 0
        DateTimePicker1.Value = Today
        ComboBox1.SelectedIndex = -1
        Combo101.Text = "Rēķins"
        For Each t As Control In {Combo1, txtFields, Combo5, TextBox1, TB_Izsn_Vieta, TB_Sanem_Vieta}
            t.Text = ""
        Next
        IGrid1.Rows.Clear()
        IGrid1.Rows.Add()
        IGrid2.Cells(1, 0).Value = 21
        IGrid2.Cells(1, 2).Value = 110
        Paradit("")
    End Sub

    ''' <summary>Shows a posted invoice; a reversed one can only be printed, or posted anew as a copy.</summary>
    Friend Sub Atvert(ByVal ID As Integer)
        Jauns()
        Dim h As DataRow = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM Hrono, Hronopaligs WHERE Hrono.HronoID = Hronopaligs.HronoID AND Hrono.HronoID = @ID", {"@ID"}, New Object() {ID}).Rows(0)
        PilditKlientus(ComboBox1)
        AutoSetIDCombo(ComboBox1, h("DokKlientsID"))
        DateTimePicker1.Value = h("DokDatums")
        Combo101.Text = h("DokNosaukums") & ""
        Combo1.Text = h("DokSerija") & ""
        txtFields.Text = h("DokNumurs") & ""
        TextBox1.Text = h("Pamatojums") & ""
        TB_Sanem_Vieta.Text = h("Fadr") & ""
        TB_Izsn_Vieta.Text = h("Kadr") & ""
        Combo5.Text = h("Apmaksasveids") & ""
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM HronoGram WHERE HronoID = @ID AND Tips = 0 ORDER BY HronoGramID", {"@ID"}, New Object() {ID}).Rows
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            Rinda.Cells("1").Value = r("Teksts") & ""
            Rinda.Cells("2").Value = r("Vieniba") & ""
            Rinda.Cells("3").Value = CDec(r("Daudzums"))
            Rinda.Cells("4").Value = CDec(r("Cena"))
            IGrid2.Cells(1, 0).Value = CInt(r("PVNlikme"))
            IGrid2.Cells(1, 2).Value = CInt(r("PVNRezims"))
        Next
        If h("Kontets") <> 2 Then HronoID = ID
        Paradit(If(HronoID = 0, "Stornēts", "Grāmatots"))
    End Sub

    ''' <summary>Each line's amount (quantity times price), the sum, the VAT at the rate and the total.</summary>
    Friend Sub Parrekinat()
        Dim Summa As Decimal = 0
        For Each Rinda As iGRow In IGrid1.Rows
            Rinda.Cells("5").Value = Apalot(Skaitlis(Rinda.Cells("3").Value) * Skaitlis(Rinda.Cells("4").Value))
            Summa += Rinda.Cells("5").Value
        Next
        Dim Likme As Integer = Val(IGrid2.Cells(1, 0).Value & "")
        IGrid2.Cells(1, 0).Value = Likme
        IGrid2.Cells(0, 1).Value = Summa
        IGrid2.Cells(1, 1).Value = If(Likme > 0, Apalot(Summa * Likme / 100), 0D)
        IGrid2.Cells(2, 1).Value = Summa + IGrid2.Cells(1, 1).Value
    End Sub

    Private Sub Paradit(ByVal Teksts As String)
        Parrekinat()
        Statuss.Text = Teksts
        Command5.Enabled = HronoID <> 0
    End Sub

    Private Sub IGrid_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGrid1.AfterCommitEdit, IGrid2.AfterCommitEdit
        Parrekinat()
    End Sub

    ''' <summary>In IGrid2 only the rate and the VAT mode are typed.</summary>
    Private Sub IGrid2_RequestEdit(sender As Object, e As iGRequestEditEventArgs) Handles IGrid2.RequestEdit
        e.DoDefault = e.RowIndex = 1 AndAlso e.ColIndex <> 1
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        IGrid1.Rows.Add()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        If IGrid1.CurRow Is Nothing Then Return
        IGrid1.Rows.RemoveAt(IGrid1.CurRow.Index)
        Parrekinat()
    End Sub

    ''' <summary>
    ''' Posts the invoice: Hrono (a new one takes the next number of its year unless one is typed),
    ''' then its rows anew, then Hronopaligs; AddHrono refuses a date in a locked period.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        IGrid1.CommitEditCurCell()
        IGrid2.CommitEditCurCell()
        Parrekinat()
        If Not VarGramatot(ComboBox1, IGrid2.Cells(2, 1).Value) Then Return
        Dim Numurs As String = If(txtFields.Text = "", NakamaisNumurs(DateTimePicker1.Value), txtFields.Text)
        Dim ID As Integer = AddHrono(HronoID, 1, DateTimePicker1.Value, DateTimePicker1.Value, 7, 0, Combo101.Text, Combo1.Text, Numurs,
                                     VB6.GetItemData(ComboBox1, ComboBox1.SelectedIndex), TextBox1.Text, "", BilancesValuta)
        If ID = -1 Then Return
        Zalktis_DAL.DAL.CRUD(Name, "DELETE FROM HronoGram WHERE HronoID = @ID", {"@ID"}, New Object() {ID})
        Dim Likme As Integer = IGrid2.Cells(1, 0).Value, Rezims As Integer = IGrid2.Cells(1, 2).Value
        For Each Rinda As iGRow In IGrid1.Rows
            AddHronoGram(0, ID, Rinda.Cells("5").Value, Rinda.Cells("5").Value, 0, Rezims, Rinda.Cells("1").Text, Rinda.Cells("2").Text,
                         Skaitlis(Rinda.Cells("3").Value), Skaitlis(Rinda.Cells("4").Value), Likme, 0)
        Next
        If IGrid2.Cells(1, 1).Value <> 0 Then AddHronoGram(0, ID, IGrid2.Cells(1, 1).Value, IGrid2.Cells(1, 1).Value, 0, Rezims + 100, "PVN " & Likme & "%", "", 0, 0, Likme, 1)
        AddHronopaligs(ID, Rekins, "", TB_Sanem_Vieta.Text, TB_Izsn_Vieta.Text, Combo5.Text, 0, 0, "", "", "", "", "", "", 0)
        HronoID = ID
        txtFields.Text = Numurs
        Paradit("Grāmatots")
    End Sub

    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        IGrid1.CommitEditCurCell()
        IGrid2.CommitEditCurCell()
        Parrekinat()
        Drukat(New arrekins)
    End Sub

    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        If Stornet(HronoID) Then Paradit("Stornēts")
    End Sub

    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles Command6.Click
        Dim ID As Integer = IzveletiesDokumentu(Rekins)
        If ID <> 0 Then Atvert(ID)
    End Sub

    Private Sub Command7_Click(sender As Object, e As EventArgs) Handles Command7.Click
        Jauns()
    End Sub

    ''' <summary>The settings that lay arrekins out, each asked in turn.</summary>
    Private Sub Command8_Click(sender As Object, e As EventArgs) Handles Command8.Click
        For Each k In {"frmrekins-briva-augsa-cm|Brīvā vieta lapas augšā, cm:", "Rekinaparaksts5|Teksts zem parakstiem:",
                       "frmrekins01-arrekins-kreisaparakstateksti|Kreisā paraksta teksts:", "frmrekins01-arrekins-labaparakstateksti|Labā paraksta teksts:",
                       "frmrekins01-arrekins-nosaukumu-trekni|Nosaukumi treknrakstā (1 - jā, 0 - nē):"}
            Dim Vertiba As String = GetAtslega(k.Split("|"c)(0))
            If InputBoxx("Rēķina izkārtojums", k.Split("|"c)(1), Vertiba) <> DialogResult.OK Then Return
            SetAtslega(k.Split("|"c)(0), Vertiba)
        Next
    End Sub
End Class
