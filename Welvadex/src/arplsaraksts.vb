''' <summary>
''' The fixed-asset register (frmplsaraksts's Drukāt): each card with its group, start date and
''' depreciation rates, and the sums of its entries: the value (codes 0 to 4), the financial
''' depreciation (code 10) and what remains.
''' </summary>
Public Class arplsaraksts
    Inherits PLatskaite

    Public Sub New()
        MyBase.New("Pamatlīdzekļu saraksts", True,
                   New Kolonna("PLinvnr", "Inventāra nr.", 0.9!), New Kolonna("PLkartnr", "Kartītes nr.", 0.9!), New Kolonna("PLnosaukums", "Nosaukums", 2.75!),
                   New Kolonna("PLgrupakods", "Grupa", 0.8!), New Kolonna("PLsakdatums", "Sākuma datums", 0.85!, "dd.MM.yyyy"),
                   New Kolonna("PLfinnoliet", "Finansu nolietojums, %", 0.8!, "0.00"), New Kolonna("PLnodnoliet", "Nodokļu nolietojums, %", 0.8!, "0.00"),
                   New Kolonna("Vertiba", "Uzskaites vērtība", 0.95!, "0.00", True), New Kolonna("Nolietojums", "Nolietojums", 0.95!, "0.00", True),
                   New Kolonna("Atlikums", "Atlikusī vērtība", 0.95!, "0.00", True))
    End Sub

    Protected Overrides Function Dati() As DataTable
        Return Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, PLsakdatums, PLfinnoliet, PLnodnoliet, " & Summas((10, "Nolietojums", "Atlikums")) &
            "FROM PLsaraksts LEFT JOIN PLgrupa ON PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID LEFT JOIN PLdati ON PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID " &
            "GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, PLsakdatums, PLfinnoliet, PLnodnoliet ORDER BY PLinvnr")
    End Function
End Class
