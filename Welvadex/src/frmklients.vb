Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The client card: one Klients row. The name and address are in text boxes, the other columns in
''' the one row of IGrid2 (keyed by column name, the postcode first, as the envelope arklients1
''' prints it). It saves through AddKlients and prints the envelope.
''' </summary>
Public Class frmklients
    Inherits System.Windows.Forms.Form

    ''' <summary>The client shown; 0 for a new one.</summary>
    Friend KlientsID As Integer
    Friend WithEvents ComboBox1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TextBox0 As New TextBox With {.Tag = "Uzvards"}
    Friend WithEvents TextBox2 As New TextBox With {.Tag = "Vards"}
    Friend WithEvents Text7 As New TextBox With {.Tag = "Iela"}
    Friend WithEvents Text1 As New TextBox With {.Tag = "Pilseta"}
    Friend WithEvents IGrid2 As New iGrid With {.Dock = DockStyle.Fill}
    Friend WithEvents Command1 As New Button With {.Text = "Saglabāt"}
    Friend WithEvents Command2 As New Button With {.Text = "Aploksne"}

    Public Sub New()
        Me.Text = "Klients"
        For Each t In KlientuTipi
            VB6.SetItemData(ComboBox1, ComboBox1.Items.Add(t.Split("|"c)(1)), CInt(t.Split("|"c)(0)))
        Next
        ComboBox1.SelectedIndex = 0
        For Each k In {"PastsID|Pasta indekss", "ValstsID|Valsts kods", "NMR|Reģ. nr. / pers. kods", "PVN|PVN reģ. nr.", "Banka|Banka", "BankasID|Bankas kods",
                       "Konts|Konts", "KorBanka|Korespondentbanka", "KorBankasID|Korespondentbankas kods", "Dokuments|Personu apliecinošs dokuments"}
            IGrid2.Cols.Add(k.Split("|"c)(0), k.Split("|"c)(1), 120)
        Next
        IGrid2.Rows.Add()
        Izkartot(Me, {"Uzvārds / nosaukums:", TextBox0, "Vārds:", TextBox2, "Iela:", Text7, "Pilsēta:", Text1, "Tips:", ComboBox1}, {Command1, Command2}, IGrid2)
    End Sub

    ''' <summary>Shows one client, or an empty card for a new one (0).</summary>
    Friend Sub Atvert(ByVal ID As Integer)
        KlientsID = ID
        Dim r As DataRow = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM Klients WHERE KlientsID = @ID", {"@ID"}, New Object() {ID}).Rows.Cast(Of DataRow).FirstOrDefault()
        AutoSetIDCombo(ComboBox1, If(r Is Nothing, 1, r("Tips")))
        For Each t In {TextBox0, TextBox2, Text7, Text1}
            t.Text = If(r Is Nothing, "", r(t.Tag) & "")
        Next
        For Each c As iGCol In IGrid2.Cols
            IGrid2.Cells(0, c.Key).Value = If(r Is Nothing, "", r(c.Key) & "")
        Next
    End Sub

    ''' <summary>Saves the card; a structural unit (Tips 10) belongs to the company's own record.</summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        IGrid2.CommitEditCurCell()
        Dim Tips As Integer = VB6.GetItemData(ComboBox1, ComboBox1.SelectedIndex)
        Dim Lauks = Function(k As String) IGrid2.Cells(0, k).Text
        Dim ID As Integer = AddKlients(Name, KlientsID, Tips, If(Tips = 10, PasuPersonasKlientsID(), 0), TextBox0.Text, TextBox2.Text, Lauks("ValstsID"), Lauks("PastsID"), Text1.Text, Text7.Text,
                                       Lauks("NMR"), Lauks("PVN"), Lauks("Banka"), Lauks("BankasID"), Lauks("Konts"), Lauks("KorBanka"), Lauks("KorBankasID"), Lauks("Dokuments"))
        If ID = 0 Then Return
        KlientsID = ID
        For Each frm In Application.OpenForms.OfType(Of frmKlientu_sar)()
            frm.Paradit()
        Next
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Dim rpt As New arklients1
        rpt.SetDataSource("frmklients")
        Drukat(rpt)
    End Sub
End Class
