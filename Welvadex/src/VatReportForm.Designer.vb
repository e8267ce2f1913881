''' <summary>
''' The VAT return 2018–2022 (frmpvn08): the controls that its code declares and uses. The tabs are
''' the ones its checks switch to: 0 the return, 1 to 3 the PVN1 annex parts I to III, 4 PVN2. The
''' tool strip calculates, prints the open tab, exports to the EDS and closes.
''' </summary>
Partial Class VatInputForm
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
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
        ToolStripButton1 = New ToolStripButton("Aizvērt")
        ToolStrip1 = New ToolStrip
        ToolStrip1.Items.AddRange({ToolStripButton4, ToolStripButton2, ToolStripButton3, ToolStripButton1})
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
        CheckBox1 = New CheckBox With {.Text = "V-apvienot partnera darījumus", .AutoSize = True}
        Check1 = New CheckBox With {.AutoSize = True}
        Text1 = New TextBox With {.Width = 60}
        PvnSummaryGrid = New TenTec.Windows.iGridLib.iGrid
        Button4 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Button3 = New Button With {.Text = "Dzēst", .AutoSize = True}
        VatGrid = New TenTec.Windows.iGridLib.iGrid
        Button2 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Button1 = New Button With {.Text = "Dzēst", .AutoSize = True}
        CheckBox4 = New CheckBox With {.Text = "V-apvienot partnera darījumus", .AutoSize = True}
        CheckBox3 = New CheckBox With {.AutoSize = True}
        TextBox4 = New TextBox With {.Width = 60}
        CheckBox5 = New CheckBox With {.Text = "X-atsevišķi neuzrādītie darījumi", .AutoSize = True}
        IGridPVN2 = New TenTec.Windows.iGridLib.iGrid
        Button6 = New Button With {.Text = "Pievienot", .AutoSize = True}
        Button5 = New Button With {.Text = "Dzēst", .AutoSize = True}
        FileSave = New SaveFileDialog
        TabControl1 = New TabControl With {.Dock = DockStyle.Fill}
        TabControl1.TabPages.AddRange({PvnLapa("PVN deklarācija", IGridPVN, CheckBox2, Label3, TextBox1, Label4, TextBox2, TextBox3),
            PvnLapa("PVN1 I daļa", IGridPVN1I, Command2, Command3, CheckBox1, Check1, Text1),
            PvnLapa("PVN1 II daļa", PvnSummaryGrid, Button4, Button3),
            PvnLapa("PVN1 III daļa", VatGrid, Button2, Button1, CheckBox4, CheckBox3, TextBox4, CheckBox5),
            PvnLapa("PVN2", IGridPVN2, Button6, Button5)})
        Controls.AddRange({TabControl1, PvnJosla(ComboBox1, ComboBox2, LinkLabel1), ToolStrip1})
        ClientSize = New Size(900, 600)
        Text = "PVN deklarācija (2018-2022)"
    End Sub

    ''' <summary>Calculates the return and every annex for the chosen period.</summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        AprekinatPVN() : AprekinatPVN1I() : AprekinatPVN1II() : AprekinatPVN1III() : AprekinatPVN2()
    End Sub
End Class

''' <summary>The pieces that the VAT-return forms are laid out of.</summary>
Friend Module PvnFormas
    ''' <summary>A tab page: the grid filling it and a row of the given controls under it.</summary>
    Friend Function PvnLapa(ByVal Teksts As String, ByVal Rezgis As Control, ParamArray Kontroles() As Control) As TabPage
        Dim Lapa As New TabPage(Teksts)
        Rezgis.Dock = DockStyle.Fill
        Lapa.Controls.AddRange({Rezgis, PvnJosla(Kontroles)})
        Lapa.Controls(1).Dock = DockStyle.Bottom
        Return Lapa
    End Function

    ''' <summary>A row of controls docked at the top.</summary>
    Friend Function PvnJosla(ParamArray Kontroles() As Control) As FlowLayoutPanel
        Dim Josla As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
        Josla.Controls.AddRange(Kontroles)
        Return Josla
    End Function
End Module
