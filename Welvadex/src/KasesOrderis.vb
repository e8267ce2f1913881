Imports TenTec.Windows.iGridLib

''' <summary>
''' A cash order (frmienemieraksts, frmizdevieraksts), with the members their prints read: the client
''' (ComboBox2), the document name (ComboBox4), series and number (TextBox1, TextBox2), reason
''' (TextBox3), attachments (TextBox5), currency (Label12) and the amount rows of IGrid1: journal
''' column "1", VAT mode "2", the amount "SummaValutaa" and that amount in the balance currency "0".
''' It posts a cash document (Hrono DokTips 1, one HronoGram row a grid row, and Hronopaligs with the
''' order's kind and print layout) and prints it in the layout chosen in ComboBox3.
''' </summary>
Public MustInherit Class KasesOrderis
    Inherits DokumentaForma

    Private ReadOnly Sagataves As String, Izdrukas As (Teksts As String, Jauna As Func(Of GrapeCity.ActiveReports.SectionReport))()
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

    Protected Sub New(ByVal Virsraksts As String, ByVal Dokumentaveids As Integer, ByVal Sagataves As String, ParamArray Izdrukas() As (Teksts As String, Jauna As Func(Of GrapeCity.ActiveReports.SectionReport)))
        MyBase.New(Virsraksts, 1, Dokumentaveids)
        Me.Sagataves = Sagataves
        Me.Izdrukas = Izdrukas
        Klients = ComboBox2 : Nosaukums = ComboBox4 : Serija = TextBox1 : Numurs = TextBox2 : Pamatojums = TextBox3
        ComboBox3.Items.AddRange(Izdrukas.Select(Function(i) i.Teksts).ToArray())
        IGrid1.Cols.Add("1", "Saimniecisko darījumu konts", 260).CellStyle.DropDownControl = ZurnalaAilas(Dokumentaveids = IenemumuOrderis)
        IGrid1.Cols.Add("2", "PVN konts", 260).CellStyle.DropDownControl = PVNRezimi()
        IGrid1.Cols.Add("SummaValutaa", "Summa", 90).CellStyle.ValueType = GetType(Decimal)
        IGrid1.Cols.Add("0", "Summa bilances valūtā", 90).CellStyle.ReadOnly = iGBool.True
        Izkartot(Me, {"Datums:", DateTimePicker1, "Klients:", ComboBox2, "Dokuments:", ComboBox4, "Izdruka:", ComboBox3, "Sērija:", TextBox1, "Numurs:", TextBox2,
                      "Pamatojums:", TextBox3, "Pielikumā:", TextBox5, "Valūta:", Label12, "Kopā:", Kopsumma},
                 {Command1, Command2, Command3, Command4, Command5, Command6, Command7, Statuss}, IGrid1)
        Jauns()
    End Sub

    Private Sub KasesOrderis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox3.AutoCompleteCustomSource.AddRange(Dokumenti.Sagataves(Sagataves & "pamat"))
    End Sub

    Private Sub ComboBox4_DropDown(sender As Object, e As EventArgs) Handles ComboBox4.DropDown
        ComboBox4.Items.Clear()
        ComboBox4.Items.AddRange(Dokumenti.Sagataves(Sagataves & "doknos"))
    End Sub

    Protected Overrides Sub Notirit()
        ComboBox4.Text = Text
        ComboBox3.SelectedIndex = 0
        TextBox5.Text = ""
        Label12.Text = BilancesValuta
    End Sub

    Protected Overrides Sub Nolasit(ByVal Galva As DataRow, ByVal Rindas As DataTable)
        TextBox5.Text = Galva("Kasepielikums") & ""
        ComboBox3.SelectedIndex = Galva("Izdrukasveids")
        Label12.Text = Galva("Valuta") & ""
        For Each r As DataRow In Rindas.Rows
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            Rinda.Cells("1").Value = CInt(r("IenemIzdevTips"))
            Rinda.Cells("2").Value = CInt(r("PVNRezims"))
            Rinda.Cells("SummaValutaa").Value = CDec(r("SummaValutaa"))
        Next
    End Sub

    ''' <summary>Fills column "0" from the amounts and the total into Kopsumma (Tag: the Decimal).</summary>
    Protected Overrides Sub Parrekinat()
        Dim Summa As Decimal = 0
        For Each Rinda As iGRow In IGrid1.Rows
            Rinda.Cells("0").Value = Apalot(Skaitlis(Rinda.Cells("SummaValutaa").Value))
            Summa += Rinda.Cells("0").Value
        Next
        Kopsumma.Tag = Summa
        Kopsumma.Text = Summa.ToString("0.00")
    End Sub

    Protected Overrides Function Summa() As Decimal
        Return Kopsumma.Tag
    End Function

    Protected Overrides Function Valuta() As String
        Return Label12.Text
    End Function

    ''' <summary>A new amount row: the first journal column, outside VAT, 0.</summary>
    Protected Overrides Sub PievienotRindu()
        Dim Rinda As iGRow = IGrid1.Rows.Add()
        Rinda.Cells("1").Value = DirectCast(IGrid1.Cols("1").CellStyle.DropDownControl, iGDropDownList).Items(0).Value
        Rinda.Cells("2").Value = 0
        Rinda.Cells("SummaValutaa").Value = 0D
    End Sub

    Protected Overrides Sub GramatotRindas(ByVal ID As Integer)
        For Each Rinda As iGRow In IGrid1.Rows
            AddHronoGram(0, ID, Rinda.Cells("0").Value, Rinda.Cells("SummaValutaa").Value, Rinda.Cells("1").Value, Rinda.Cells("2").Value, "", "", 0, 0, -1, 0)
        Next
        AddHronopaligs(ID, Dokumentaveids, TextBox5.Text, "", "", "", ComboBox3.SelectedIndex, 0, "", "", "", "", "", "", 0)
    End Sub

    ''' <summary>The order's print in the layout chosen in ComboBox3.</summary>
    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        Return Izdrukas(ComboBox3.SelectedIndex).Jauna()
    End Function
End Class
