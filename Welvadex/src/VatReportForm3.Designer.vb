''' <summary>
''' The VAT return 2013+ (frmpvn07): the controls that its code declares and uses. The tabs are the
''' ones its checks switch to: 0 the return, 1 to 3 the PVN1 annex parts I to III, 4 PVN2, then
''' PVN5. The tool strip calculates, prints the open tab, and exports to the EDS.
''' </summary>
Partial Class VatEntryForm
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Command2 As Button
    Friend WithEvents Command3 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents FileSave As SaveFileDialog

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        ToolStripButton4 = New ToolStripButton("Aprēķināt")
        ToolStripButton2 = New ToolStripButton("Drukāt")
        ToolStripButton3 = New ToolStripButton("Eksports uz VID EDS")
        ToolStrip1 = New ToolStrip
        ToolStrip1.Items.AddRange({ToolStripButton4, ToolStripButton2, ToolStripButton3})
        ComboBox1 = New ComboBox With {.Width = 70}
        ComboBox2 = New ComboBox With {.Width = 110, .DropDownStyle = ComboBoxStyle.DropDownList}
        LinkLabel1 = New LinkLabel With {.Text = "Īsā informācija", .AutoSize = True}
        IGridPVN = New TenTec.Windows.iGridLib.iGrid
        CheckBox2 = New CheckBox With {.Text = "Pārmaksāto PVN pārskaitīt uz kontu", .AutoSize = True}
        Label3 = New Label With {.Text = "Summa:", .AutoSize = True}
        TextBox1 = New TextBox
        Label4 = New Label With {.Text = "Konts (IBAN):", .AutoSize = True}
        TextBox2 = New TextBox With {.Width = 200}
        TextBox3 = New TextBox
        IGridPVN1I = New TenTec.Windows.iGridLib.iGrid
        Command2 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Command3 = New Button With {.Text = "Dzēst", .AutoSize = True}
        ServicesGrid = New TenTec.Windows.iGridLib.iGrid
        Button4 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Button3 = New Button With {.Text = "Dzēst", .AutoSize = True}
        PersonalLinesGrid = New TenTec.Windows.iGridLib.iGrid
        Button2 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Button1 = New Button With {.Text = "Dzēst", .AutoSize = True}
        Check1 = New CheckBox With {.Text = "V-apvienot partnera darījumus līdz", .AutoSize = True}
        TextBox4 = New TextBox With {.Width = 60}
        Text1 = New TextBox
        IGridPVN2 = New TenTec.Windows.iGridLib.iGrid
        Button6 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Button5 = New Button With {.Text = "Dzēst", .AutoSize = True}
        IGridPVN5 = New TenTec.Windows.iGridLib.iGrid
        FileSave = New SaveFileDialog
        TabControl1 = New TabControl With {.Dock = DockStyle.Fill}
        TabControl1.TabPages.AddRange({PvnLapa("PVN deklarācija", IGridPVN, CheckBox2, Label3, TextBox1, Label4, TextBox2, TextBox3),
            PvnLapa("PVN1 I daļa", IGridPVN1I, Command2, Command3),
            PvnLapa("PVN1 II daļa", ServicesGrid, Button4, Button3),
            PvnLapa("PVN1 III daļa", PersonalLinesGrid, Button2, Button1, Check1, TextBox4),
            PvnLapa("PVN2", IGridPVN2, Button6, Button5),
            PvnLapa("PVN5", IGridPVN5)})
        Controls.AddRange({TabControl1, PvnJosla(ComboBox1, ComboBox2, LinkLabel1), ToolStrip1})
        ClientSize = New Size(900, 600)
        Text = "PVN deklarācija (no 2013)"
    End Sub

    ''' <summary>Calculates the return and the annexes that it computes (part I is entered by hand).</summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        AprekinatPVN() : AprekinatPVN1II() : AprekinatPVN1III() : AprekinatPVN2()
    End Sub
End Class
