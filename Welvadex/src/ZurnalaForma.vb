Imports TenTec.Windows.iGridLib

''' <summary>
''' What the journal screens (frmhrono, frmnorekinuzurnals, frmsaimnd, frmreksaraksti) share: their
''' rows in IGrid1 (read only, its columns given as "key|header|width"), read anew on Load and by
''' Command1, and Command2, which prints them through the screen's report.
''' </summary>
Public MustInherit Class ZurnalaForma
    Inherits System.Windows.Forms.Form

    Friend WithEvents IGrid1 As New iGrid With {.Dock = DockStyle.Fill, .RowMode = True, .ReadOnly = True}
    Friend WithEvents Command1 As New Button With {.Text = "Atlasīt"}
    Friend WithEvents Command2 As New Button With {.Text = "Drukāt"}

    Protected Sub New(ByVal Virsraksts As String, ByVal Kolonnas As String())
        Me.Text = Virsraksts
        For Each k In Kolonnas
            IGrid1.Cols.Add(k.Split("|"c)(0), k.Split("|"c)(1), k.Split("|"c)(2))
        Next
    End Sub

    ''' <summary>Reads the rows of the chosen period and filters into IGrid1.</summary>
    Friend MustOverride Sub Atlasit()
    Protected MustOverride Function Atskaite() As GrapeCity.ActiveReports.SectionReport

    ''' <summary>The screen's own Load (its lists) first, then its rows.</summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Atlasit()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Atlasit()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Drukat(Atskaite())
    End Sub
End Class
