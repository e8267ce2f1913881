Imports TenTec.Windows.iGridLib

''' <summary>
''' The income/expense journal of the year of DateTimePicker1 (MK Nr. 188 annex 1, printed by
''' arsaimnd2_2018): one IGrid1 row a document with posting rows in the journal's columns
''' (HronoGram.IenemIzdevTips), its amounts under the column keys that the print reads (one below the
''' column's number: "12" is column 13, "181" column 19¹), the income total in "17" (column 18), the
''' expense total in "23" (column 24), and a last row with the year's totals.
''' </summary>
Public Class frmsaimnd
    Inherits ZurnalaForma

    Private ReadOnly Ienemumi As String() = {"12", "13", "14", "15", "16"}, Izdevumi As String() = {"18", "181", "19", "191", "20", "201", "21", "22"}
    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "yyyy", .ShowUpDown = True}

    Public Sub New()
        MyBase.New("Saimnieciskās darbības ieņēmumu un izdevumu žurnāls",
                   {"0|Nr.|40", "1|Datums|75", "2|Dokuments|130", "3|Numurs|60", "4|Partneris|140", "5|Reģ. nr.|90", "6|Apraksts|160", "7||40", "8||40", "9||40", "10||40", "11||40",
                    "12|13|60", "13|14|60", "14|15|60", "15|16|60", "16|17|60", "17|18 kopā|70", "18|19|60", "181|19¹|60", "19|20|60", "191|20¹|60", "20|21|60", "201|21¹|60",
                    "21|22|60", "22|23|60", "23|24 kopā|70"})
        For Each Kolonna As iGCol In IGrid1.Cols
            Kolonna.Visible = Kolonna.Text <> ""
            If Kolonna.Index >= 12 Then Kolonna.CellStyle.FormatString = "{0:0.00}"
        Next
        IGrid1.Cols("1").CellStyle.FormatString = "{0:dd.MM.yyyy}"
        Izkartot(Me, {"Gads:", DateTimePicker1}, {Command1, Command2}, IGrid1)
    End Sub

    ''' <summary>The column key of a journal column number: 13 to 24 one below it, 191, 201, 211 ten below.</summary>
    Private Shared Function Aile(ByVal IenemIzdevTips As Integer) As String
        Return CStr(IenemIzdevTips - If(IenemIzdevTips > 100, 10, 1))
    End Function

    ''' <summary>Reads the year's posting rows into IGrid1, a row a document, by date, and the totals row.</summary>
    Friend Overrides Sub Atlasit()
        Dim Gads As Integer = DateTimePicker1.Value.Year
        Dim Rinda As iGRow = Nothing
        IGrid1.BeginUpdate()
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT Hrono.HronoID, DokDatums, DokNosaukums, DokSerija, DokNumurs, Pamatojums, Uzvards, Vards, NMR, IenemIzdevTips, SUM(Summa) AS Summa " &
                "FROM Hrono, HronoGram, Klients WHERE Hrono.HronoID = HronoGram.HronoID AND DokKlientsID = KlientsID AND IenemIzdevTips >= 13 AND DokDatums >= @No AND DokDatums < @Lidz " &
                "GROUP BY Hrono.HronoID, DokDatums, DokNosaukums, DokSerija, DokNumurs, Pamatojums, Uzvards, Vards, NMR, IenemIzdevTips ORDER BY DokDatums, Hrono.HronoID",
                {"@No", "@Lidz"}, New Object() {New Date(Gads, 1, 1), New Date(Gads + 1, 1, 1)}).Rows
            If Rinda Is Nothing OrElse Rinda.Key <> CStr(r("HronoID")) Then
                Rinda = IGrid1.Rows.Add()
                Rinda.Key = CStr(r("HronoID"))
                Rinda.Cells("0").Value = IGrid1.Rows.Count
                Rinda.Cells("1").Value = r("DokDatums")
                Rinda.Cells("2").Value = r("DokNosaukums") & ""
                Rinda.Cells("3").Value = Trim(r("DokSerija") & " " & r("DokNumurs"))
                Rinda.Cells("4").Value = Trim(r("Uzvards") & " " & r("Vards"))
                Rinda.Cells("5").Value = r("NMR") & ""
                Rinda.Cells("6").Value = r("Pamatojums") & ""
            End If
            Rinda.Cells(Aile(r("IenemIzdevTips"))).Value = Skaitlis(Rinda.Cells(Aile(r("IenemIzdevTips"))).Value) + CDec(r("Summa"))
        Next
        If IGrid1.Rows.Count > 0 Then
            Dim Kopa As iGRow = IGrid1.Rows.Add()
            Kopa.Cells("6").Value = "Kopā gadā"
            For Each k In Ienemumi.Concat(Izdevumi)
                Kopa.Cells(k).Value = IGrid1.Rows.Cast(Of iGRow).Sum(Function(x) Skaitlis(x.Cells(k).Value))
            Next
        End If
        For Each x As iGRow In IGrid1.Rows
            x.Cells("17").Value = Ienemumi.Sum(Function(k) Skaitlis(x.Cells(k).Value))
            x.Cells("23").Value = Izdevumi.Sum(Function(k) Skaitlis(x.Cells(k).Value))
        Next
        IGrid1.EndUpdate()
    End Sub

    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        Return New arsaimnd2_2018
    End Function
End Class
