Imports TenTec.Windows.iGridLib

''' <summary>
''' The invoice list: the posted invoices (DokTips 7) of the client of ComboBox1 (ComboIeraksts items,
''' -1: every client) between DateTimePicker1 and DateTimePicker2, in IGrid1 by column index as
''' arreksaraksti prints them: 0 the document's ID, 1 its number of the year, 2 the date, 3 the name,
''' 4 the series, 5 the number, 6 the client, 7 the lines' sum, 8 the VAT, 9 the total. Command3
''' prints the sold items of the same choice (arrekstatistika).
''' </summary>
Public Class frmreksaraksti
    Inherits ZurnalaForma

    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = New Date(Today.Year, 1, 1)}
    Friend WithEvents DateTimePicker2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents ComboBox1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents Kopsumma As New Label
    Friend WithEvents Command3 As New Button With {.Text = "Drukāt statistiku"}

    Public Sub New()
        MyBase.New("Rēķinu saraksts", {"HronoID|Nr.|50", "GadaID|Gada nr.|60", "Datums|Datums|75", "Nosaukums|Dokuments|100", "Serija|Sērija|50", "Numurs|Numurs|60",
                   "Klients|Klients|160", "Neto|Neto|80", "PVN|PVN|80", "Kopa|Kopā|80"})
        Command2.Text = "Drukāt sarakstu"
        IGrid1.Cols("Datums").CellStyle.FormatString = "{0:dd.MM.yyyy}"
        For Each k In {"Neto", "PVN", "Kopa"}
            IGrid1.Cols(k).CellStyle.FormatString = "{0:0.00}"
        Next
        Izkartot(Me, {"No:", DateTimePicker1, "Līdz:", DateTimePicker2, "Klients:", ComboBox1, "Kopā:", Kopsumma}, {Command1, Command2, Command3}, IGrid1)
    End Sub

    ''' <summary>"&lt;visi&gt;" and the clients; the one chosen before stays chosen.</summary>
    Private Sub ComboBox1_DropDown(sender As Object, e As EventArgs) Handles MyBase.Load, ComboBox1.DropDown
        Dim KlientsID As Integer = ComboIeraksts.IegūtComboIerakstsID(ComboBox1)
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(New ComboIeraksts(-1, "<visi>"))
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT KlientsID, Uzvards, Vards FROM Klients ORDER BY Uzvards, Vards").Rows
            ComboBox1.Items.Add(New ComboIeraksts(r("KlientsID"), Trim(r("Uzvards") & " " & r("Vards"))))
        Next
        ComboIeraksts.SetComboIerakstsID(ComboBox1, KlientsID)
    End Sub

    ''' <summary>Reads the chosen invoices into IGrid1, by date, and their total into Kopsumma.</summary>
    Friend Overrides Sub Atlasit()
        Dim Summa As Decimal = 0
        IGrid1.BeginUpdate()
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT Hrono.HronoID, GadaID, DokDatums, DokNosaukums, DokSerija, DokNumurs, Uzvards, Vards, " &
                "SUM(IIf(HronoGram.Tips = 1, 0, Summa)) AS Neto, SUM(IIf(HronoGram.Tips = 1, Summa, 0)) AS PVN FROM Hrono, HronoGram, Klients " &
                "WHERE Hrono.HronoID = HronoGram.HronoID AND DokKlientsID = KlientsID AND DokTips = 7 AND DokDatums >= @No AND DokDatums < @Lidz AND (@Klients = -1 OR DokKlientsID = @Klients) " &
                "GROUP BY Hrono.HronoID, GadaID, DokDatums, DokNosaukums, DokSerija, DokNumurs, Uzvards, Vards ORDER BY DokDatums, Hrono.HronoID",
                {"@No", "@Lidz", "@Klients"}, New Object() {DateTimePicker1.Value.Date, DateTimePicker2.Value.Date.AddDays(1), ComboIeraksts.IegūtComboIerakstsID(ComboBox1)}).Rows
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            Rinda.Cells("HronoID").Value = r("HronoID")
            Rinda.Cells("GadaID").Value = r("GadaID")
            Rinda.Cells("Datums").Value = r("DokDatums")
            Rinda.Cells("Nosaukums").Value = r("DokNosaukums") & ""
            Rinda.Cells("Serija").Value = r("DokSerija") & ""
            Rinda.Cells("Numurs").Value = r("DokNumurs") & ""
            Rinda.Cells("Klients").Value = Trim(r("Uzvards") & " " & r("Vards"))
            Rinda.Cells("Neto").Value = CDec(r("Neto"))
            Rinda.Cells("PVN").Value = CDec(r("PVN"))
            Rinda.Cells("Kopa").Value = Rinda.Cells("Neto").Value + Rinda.Cells("PVN").Value
            Summa += Rinda.Cells("Kopa").Value
        Next
        IGrid1.EndUpdate()
        Kopsumma.Text = Summa.ToString("0.00")
    End Sub

    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        Return New arreksaraksti
    End Function

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        Drukat(New arrekstatistika)
    End Sub
End Class
