Imports TenTec.Windows.iGridLib

''' <summary>
''' The invoice, with the members arrekins reads: the document name (Combo101), series (Combo1) and
''' number (txtFields), the client (ComboBox1), the payment terms (Combo5), notes (TextBox1), the
''' places of issue (TB_Sanem_Vieta) and receipt (TB_Izsn_Vieta), as arrekins prints them beside its
''' labels, the item lines of IGrid1 (name "1", unit "2", quantity "3", price "4", amount "5") and
''' the totals of IGrid2: row 0 the sum, row 1 the VAT rate (-1: none), the VAT and the VAT mode of
''' the lines, row 2 the total. It posts the invoice (Hrono DokTips 7; a HronoGram row a line, Tips
''' 0, and one VAT row, Tips 1, in the lines' mode + 100) and prints arrekins.
''' </summary>
Public Class frmrekins
    Inherits DokumentaForma

    Friend WithEvents Combo101 As New ComboBox
    Friend WithEvents Combo1 As New ComboBox
    Friend WithEvents txtFields As New TextBox
    Friend WithEvents ComboBox1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents Combo5 As New ComboBox
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents TB_Izsn_Vieta As New TextBox
    Friend WithEvents TB_Sanem_Vieta As New TextBox
    Friend WithEvents IGrid2 As New iGrid With {.Dock = DockStyle.Bottom, .Height = 90}
    Friend WithEvents Command8 As New Button With {.Text = "Izkārtojums"}

    Public Sub New()
        MyBase.New("Rēķins", 7, Rekins)
        Klients = ComboBox1 : Nosaukums = Combo101 : Serija = Combo1 : Numurs = txtFields : Pamatojums = TextBox1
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

    ''' <summary>A new invoice is at the standard rate.</summary>
    Protected Overrides Sub Notirit()
        Combo101.Text = "Rēķins"
        For Each t As Control In {Combo5, TB_Izsn_Vieta, TB_Sanem_Vieta}
            t.Text = ""
        Next
        IGrid2.Cells(1, 0).Value = 21
        IGrid2.Cells(1, 2).Value = 110
    End Sub

    Protected Overrides Sub Nolasit(ByVal Galva As DataRow, ByVal Rindas As DataTable)
        TB_Sanem_Vieta.Text = Galva("Fadr") & ""
        TB_Izsn_Vieta.Text = Galva("Kadr") & ""
        Combo5.Text = Galva("Apmaksasveids") & ""
        For Each r As DataRow In Rindas.Select("Tips = 0")
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            Rinda.Cells("1").Value = r("Teksts") & ""
            Rinda.Cells("2").Value = r("Vieniba") & ""
            Rinda.Cells("3").Value = CDec(r("Daudzums"))
            Rinda.Cells("4").Value = CDec(r("Cena"))
            IGrid2.Cells(1, 0).Value = CInt(r("PVNlikme"))
            IGrid2.Cells(1, 2).Value = CInt(r("PVNRezims"))
        Next
    End Sub

    ''' <summary>Each line's amount (quantity times price), the sum, the VAT at the rate and the total.</summary>
    Protected Overrides Sub Parrekinat()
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

    Protected Overrides Function Summa() As Decimal
        Return IGrid2.Cells(2, 1).Value
    End Function

    Protected Overrides Function Valuta() As String
        Return BilancesValuta
    End Function

    Private Sub IGrid2_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGrid2.AfterCommitEdit
        Parrekinat()
    End Sub

    ''' <summary>In IGrid2 only the rate and the VAT mode are typed.</summary>
    Private Sub IGrid2_RequestEdit(sender As Object, e As iGRequestEditEventArgs) Handles IGrid2.RequestEdit
        e.DoDefault = e.RowIndex = 1 AndAlso e.ColIndex <> 1
    End Sub

    Protected Overrides Sub GramatotRindas(ByVal ID As Integer)
        Dim Likme As Integer = IGrid2.Cells(1, 0).Value, Rezims As Integer = IGrid2.Cells(1, 2).Value
        For Each Rinda As iGRow In IGrid1.Rows
            AddHronoGram(0, ID, Rinda.Cells("5").Value, Rinda.Cells("5").Value, 0, Rezims, Rinda.Cells("1").Text, Rinda.Cells("2").Text,
                         Skaitlis(Rinda.Cells("3").Value), Skaitlis(Rinda.Cells("4").Value), Likme, 0)
        Next
        If IGrid2.Cells(1, 1).Value <> 0 Then AddHronoGram(0, ID, IGrid2.Cells(1, 1).Value, IGrid2.Cells(1, 1).Value, 0, Rezims + 100, "PVN " & Likme & "%", "", 0, 0, Likme, 1)
        AddHronopaligs(ID, Rekins, "", TB_Sanem_Vieta.Text, TB_Izsn_Vieta.Text, Combo5.Text, 0, 0, "", "", "", "", "", "", 0)
    End Sub

    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        Return New arrekins
    End Function

    ''' <summary>The settings that lay arrekins out, each asked in turn.</summary>
    Private Sub Command8_Click(sender As Object, e As EventArgs) Handles Command8.Click
        AtslegasIevade("Rēķina izkārtojums", {"frmrekins-briva-augsa-cm|Brīvā vieta lapas augšā, cm:", "Rekinaparaksts5|Teksts zem parakstiem:",
                       "frmrekins01-arrekins-kreisaparakstateksti|Kreisā paraksta teksts:", "frmrekins01-arrekins-labaparakstateksti|Labā paraksta teksts:",
                       "frmrekins01-arrekins-nosaukumu-trekni|Nosaukumi treknrakstā (1 - jā, 0 - nē):"})
    End Sub
End Class
