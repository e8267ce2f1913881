''' <summary>
''' The fixed-asset groups (frmplgrupa's Drukāt): each group with its number of assets and the sums
''' of their entries: the value (codes 0 to 4), the financial depreciation (code 10) and what remains.
''' </summary>
Public Class arplgrupa
    Inherits PLatskaite

    Public Sub New()
        MyBase.New("Pamatlīdzekļu grupu saraksts", False,
                   New Kolonna("PLgrupakods", "Kods", 0.9!), New Kolonna("PLgrupanosaukums", "Grupas nosaukums", 2.6!),
                   New Kolonna("Skaits", "Pamatlīdzekļu skaits", 0.9!, "0", True), New Kolonna("Vertiba", "Uzskaites vērtība", 0.95!, "0.00", True),
                   New Kolonna("Nolietojums", "Nolietojums", 0.95!, "0.00", True), New Kolonna("Atlikums", "Atlikusī vērtība", 0.95!, "0.00", True))
    End Sub

    Protected Overrides Function Dati() As DataTable
        Return Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT PLgrupakods, PLgrupanosaukums, COUNT(DISTINCT PLsaraksts.PLsarakstsID) AS Skaits, " & Summas((10, "Nolietojums", "Atlikums")) &
            "FROM PLgrupa LEFT JOIN PLsaraksts ON PLsaraksts.PLgrupaID = PLgrupa.PLgrupaID LEFT JOIN PLdati ON PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID " &
            "GROUP BY PLgrupa.PLgrupaID, PLgrupakods, PLgrupanosaukums ORDER BY PLgrupakods")
    End Function
End Class
