Imports TenTec.Windows.iGridLib
''' <summary>
''' The vacation pay of the vacation selected on Frmdarbinieks (its IGrid2): the employee's pay rows of
''' the six months before the vacation's month with their days worked and earnings; the average daily
''' earnings Algas : Dienas over those rows, and the final sum, that average × the vacation days in
''' Text1 (the working days of the vacation unless the user types others). aralgasatvalin prints it.
''' </summary>
Partial Class frmalgasatv
    Public Sdatums As Date, Bdatums As Date
    Public Algas As Decimal, Dienas As Decimal, VidejasDienasIzpelna As Decimal, GaligaisAprekins As Decimal
    Public PersonalNmrNr As String = ""

    Private Sub frmalgasatv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
20:     With Frmdarbinieks.IGrid2
30:         Sdatums = CDate(.Cells(.CurRow.Index, "1").Value)
40:         Bdatums = CDate(.Cells(.CurRow.Index, "2").Value)
        End With
50:     Label2.Text = Frmdarbinieks.List1.SelectedItem.ToString
60:     Dim KN As New TabulaKlientaNotikums With {.KlientsID = Frmdarbinieks.KlientsID, .KlientaNotikumaKods = "10023"}
70:     If GetKlientaNotikumsUniKlientsIDunTips(KN) > -1 Then PersonalNmrNr = KN.KlientaNotikumaTeksts

80:     IGrid1.ReadOnly = True
90:     IGrid1.Cols.Add("Menesis", "Mēnesis").CellStyle.FormatString = "{0:MM.yyyy}"
100:    IGrid1.Cols.Add("Dienas", "Nostrādātās dienas")
110:    IGrid1.Cols.Add("Stundas", "Vai nostr.stundas")
120:    IGrid1.Cols.Add("KopaDienas", "Kopā nost. dienas")
130:    IGrid1.Cols.Add("Izpelna", "Izpeļņa," & BilancesValuta)
140:    Dim Menesis As New Date(Sdatums.Year, Sdatums.Month, 1)
150:    Dim Rindas As DataTable = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT AprMenesis, Faktdiena, Faktstunda, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt AS Izpelna" &
            " FROM Alga INNER JOIN Algassaraksts ON Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID" &
            " WHERE KlientsID = @KlientsID AND AprMenesis >= @No AND AprMenesis < @Lidz ORDER BY AprMenesis",
            {"@KlientsID", "@No", "@Lidz"}, {Frmdarbinieks.KlientsID, Menesis.AddMonths(-6), Menesis})
160:    For Each Rinda As DataRow In Rindas.Rows
170:        With IGrid1.Rows.Add()
180:            .Cells(0).Value = CDate(Rinda("AprMenesis"))
190:            .Cells(1).Value = ConvertToDecimal(Rinda("Faktdiena"))
200:            .Cells(2).Value = ConvertToDecimal(Rinda("Faktstunda"))
                ' The days worked, or for hours alone days of 8 hours.
210:            .Cells(3).Value = If(.Cells(1).Value <> 0, .Cells(1).Value, .Cells(2).Value / 8)
220:            .Cells(4).Value = ConvertToDecimal(Rinda("Izpelna"))
            End With
        Next
230:    IGrid1.Cols.AutoWidth()
240:    Dim DarbaDienas As Integer = 0
250:    For i As Integer = 0 To (Bdatums.Date - Sdatums.Date).Days
            ' Neither a weekend nor a holiday.
260:        If Not AlguLikmes.SarkanaDiena(Sdatums.AddDays(i), Sdatums.AddDays(i).Day) Then DarbaDienas += 1
        Next
270:    Text1.Text = DarbaDienas
280:    Aprekinat()
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "frmalgasatv_Load", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub

    ''' <summary>Sums the grid's days (Dienas) and earnings (Algas), then the average and the final sum in cents.</summary>
    Friend Sub Aprekinat()
        Algas = 0
        Dienas = 0
        For Each Rinda As iGRow In IGrid1.Rows
            Dienas += CDec(Rinda.Cells(3).Value)
            Algas += CDec(Rinda.Cells(4).Value)
        Next
        VidejasDienasIzpelna = If(Dienas = 0, 0, Apalot(Algas / Dienas))
        GaligaisAprekins = Apalot(VidejasDienasIzpelna * CDec(Val(Text1.Text)))
        Label4.Text = "Vidējā dienas izpeļņa: (" & Algas & " : " & Dienas & ")  " & VidejasDienasIzpelna & " " & BilancesValuta
        Label5.Text = "Galīgais aprēķins par atvaļinājumu: (" & VidejasDienasIzpelna & " x " & Text1.Text & ")   " & GaligaisAprekins & " " & BilancesValuta
    End Sub

    Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged
        Aprekinat()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
10:     On Error GoTo ErrorHandler
20:     Drukat(New aralgasatvalin)
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "Command1_Click", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub
End Class
