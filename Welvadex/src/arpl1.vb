''' <summary>
''' frmplatskaites's Command1: the assets chosen there as they stand at the end of the period, titled
''' with its Text1: the value (codes 0 to 4), the financial (code 10) and tax (code 11) depreciation
''' and what remains of each, from the entries dated up to that day. With Check1, the assets written
''' off (code 3) by then are left out.
''' </summary>
Public Class arpl1
    Inherits PLatskaite

    Public Sub New()
        MyBase.New("", True,
                   New Kolonna("PLgrupakods", "Grupa", 0.8!), New Kolonna("PLinvnr", "Inventāra nr.", 0.9!), New Kolonna("PLkartnr", "Kartītes nr.", 0.9!),
                   New Kolonna("PLnosaukums", "Nosaukums", 2.95!), New Kolonna("Vertiba", "Uzskaites vērtība", 0.95!, "0.00", True),
                   New Kolonna("FinNolietojums", "Finansu nolietojums", 0.95!, "0.00", True), New Kolonna("FinAtlikums", "Atlikusī vērtība finansu grāmatvedībā", 1.05!, "0.00", True),
                   New Kolonna("NodNolietojums", "Nodokļu nolietojums", 0.95!, "0.00", True), New Kolonna("NodAtlikums", "Atlikusī vērtība nodokļu uzskaitē", 1.05!, "0.00", True))
    End Sub

    Protected Overrides Function Dati() As DataTable
        Dim Lidz As Date = frmplatskaites.DateTimePicker2.Value.Date
        Nosaukums.Text = frmplatskaites.Text1.Text & " (stāvoklis uz " & Lidz.ToString("dd.MM.yyyy") & ")"
        Atlase.Text = "Atlases nosacījumi: PL grupa: " & frmplatskaites.Combo1.Text & "; atrašanās vieta: " & frmplatskaites.Combo2.Text &
            "; atbildīgais darbinieks: " & frmplatskaites.Combo3.Text & "; pamatlīdzeklis: " & frmplatskaites.Combo4.Text
        Dim SQL As String = "SELECT PLgrupakods, PLinvnr, PLkartnr, PLnosaukums, " & Summas((10, "FinNolietojums", "FinAtlikums"), (11, "NodNolietojums", "NodAtlikums")) &
            "FROM PLgrupa, PLsaraksts, PLdati WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID AND PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID AND PLdatidatums < @Lidz "
        If frmplatskaites.Check1.Checked Then SQL &= "AND PLsaraksts.PLsarakstsID NOT IN (SELECT PLsarakstsID FROM PLdati WHERE PLdatikods = 3 AND PLdatidatums < @Lidz) "
        SQL &= frmplatskaites.Atlasebezdatuma() & "GROUP BY PLsaraksts.PLsarakstsID, PLgrupakods, PLinvnr, PLkartnr, PLnosaukums ORDER BY PLgrupakods, PLinvnr"
        Return Zalktis_DAL.DAL.GetDataTable(Me.Name, SQL, {"@Lidz"}, {Lidz.AddDays(1)})
    End Function
End Class
