Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The settlement journal: the cash receipts (Ienemums) and payments (Izdevums) of the client of
''' ComboBox1 (&lt;visi&gt;: every client) between DateTimePicker1 and DateTimePicker2 in IGrid1, the
''' balance before the period in TextBox1 and after it in TextBox2, as arnorekinuzurnals prints them.
''' </summary>
Public Class frmnorekinuzurnals
    Inherits ZurnalaForma

    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = New Date(Today.Year, 1, 1)}
    Friend WithEvents DateTimePicker2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents ComboBox1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TextBox1 As New TextBox With {.ReadOnly = True}
    Friend WithEvents TextBox2 As New TextBox With {.ReadOnly = True}

    Public Sub New()
        MyBase.New("Norēķinu žurnāls", {"HronoID|Nr.|50", "Datums|Datums|75", "Klients|Klients|160", "Numurs|Sērija, numurs|90", "Pamatojums|Pamatojums|200",
                   "Ienemums|Ieņēmums|90", "Izdevums|Izdevums|90"})
        IGrid1.Cols("Datums").CellStyle.FormatString = "{0:dd.MM.yyyy}"
        IGrid1.Cols("Ienemums").CellStyle.FormatString = "{0:0.00}"
        IGrid1.Cols("Izdevums").CellStyle.FormatString = "{0:0.00}"
        Izkartot(Me, {"No:", DateTimePicker1, "Līdz:", DateTimePicker2, "Sākuma atlikums:", TextBox1, "Beigu atlikums:", TextBox2, "Klients:", ComboBox1},
                 {Command1, Command2}, IGrid1)
    End Sub

    Private Sub ComboBox1_DropDown(sender As Object, e As EventArgs) Handles MyBase.Load, ComboBox1.DropDown
        PilditKlientus(ComboBox1, True)
    End Sub

    ''' <summary>
    ''' Reads the cash documents up to the period's end: those before it make the opening balance,
    ''' those in it the rows; the closing balance adds the rows' receipts and takes their payments.
    ''' </summary>
    Friend Overrides Sub Atlasit()
        Dim KlientsID As Integer = VB6.GetItemData(ComboBox1, ComboBox1.SelectedIndex)
        Dim Atlikums As Decimal = 0
        IGrid1.BeginUpdate()
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT Hrono.HronoID, DokDatums, DokSerija, DokNumurs, Pamatojums, Uzvards, Vards, Dokumentaveids, SUM(Summa) AS Summa " &
                "FROM Hrono, Hronopaligs, HronoGram, Klients WHERE Hrono.HronoID = Hronopaligs.HronoID AND Hrono.HronoID = HronoGram.HronoID AND DokKlientsID = KlientsID " &
                "AND Dokumentaveids IN (1, 2) AND DokDatums < @Lidz AND (@Klients = 0 OR DokKlientsID = @Klients) " &
                "GROUP BY Hrono.HronoID, DokDatums, DokSerija, DokNumurs, Pamatojums, Uzvards, Vards, Dokumentaveids ORDER BY DokDatums, Hrono.HronoID",
                {"@Lidz", "@Klients"}, New Object() {DateTimePicker2.Value.Date.AddDays(1), KlientsID}).Rows
            If r("DokDatums") < DateTimePicker1.Value.Date Then
                Atlikums += If(r("Dokumentaveids") = IenemumuOrderis, r("Summa"), -r("Summa"))
                Continue For
            End If
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            Rinda.Cells("HronoID").Value = r("HronoID")
            Rinda.Cells("Datums").Value = r("DokDatums")
            Rinda.Cells("Klients").Value = Trim(r("Uzvards") & " " & r("Vards"))
            Rinda.Cells("Numurs").Value = Trim(r("DokSerija") & " " & r("DokNumurs"))
            Rinda.Cells("Pamatojums").Value = r("Pamatojums") & ""
            Rinda.Cells(If(r("Dokumentaveids") = IenemumuOrderis, "Ienemums", "Izdevums")).Value = CDec(r("Summa"))
        Next
        IGrid1.EndUpdate()
        TextBox1.Text = Atlikums.ToString("0.00")
        For Each Rinda As iGRow In IGrid1.Rows
            Atlikums += Skaitlis(Rinda.Cells("Ienemums").Value) - Skaitlis(Rinda.Cells("Izdevums").Value)
        Next
        TextBox2.Text = Atlikums.ToString("0.00")
    End Sub

    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        Return New arnorekinuzurnals
    End Function
End Class
