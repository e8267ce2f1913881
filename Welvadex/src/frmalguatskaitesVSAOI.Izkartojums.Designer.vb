' frmalguatskaitesVSAOI's designer part: the month, the hours source and the payout day above a tab
' for each of the eight rate groups' grids, the calculation and the row buttons, and the menu of
' close, print, quick print and the EDS export.
Partial Friend Class frmalguatskaitesVSAOI

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.IzietToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Iziet")
        Me.DrukātToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Drukāt")
        Me.ĀtriDrukātToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Ātri drukāt")
        Me.EksportsUzVIDEDSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem("Eksports uz VID EDS")
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.IGrid1DefaultCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid1DefaultColHdrStyle = New TenTec.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid1RowTextColCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid2DefaultCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid2DefaultColHdrStyle = New TenTec.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid2RowTextColCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid3DefaultCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid3DefaultColHdrStyle = New TenTec.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid3RowTextColCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid4DefaultCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid4DefaultColHdrStyle = New TenTec.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid4RowTextColCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IzietToolStripMenuItem, Me.DrukātToolStripMenuItem, Me.ĀtriDrukātToolStripMenuItem, Me.EksportsUzVIDEDSToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Text = "Mēnesis:"
        Me.DateTimePicker1.CustomFormat = "MM.yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(76, 33)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(90, 22)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(180, 36)
        Me.Label3.Text = "Stundas:"
        Me.ComboBox1.Location = New System.Drawing.Point(246, 33)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(290, 22)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(550, 36)
        Me.Label2.Text = "Izmaksas diena:"
        Me.Text1.Location = New System.Drawing.Point(664, 33)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(40, 22)
        Me.Command1.Location = New System.Drawing.Point(720, 31)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(110, 25)
        Me.Command1.Text = "Aprēķināt"
        Me.TabControl1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(8, 64)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(944, 448)
        Dim Lapa = Function(Teksts As String, Nr As Integer, Rezgis As TenTec.Windows.iGridLib.iGrid) As System.Windows.Forms.TabPage
                       Dim Cilne As New System.Windows.Forms.TabPage(Teksts) With {.Name = "TabPage" & Nr}
                       Rezgis.Name = "IGrid" & Nr
                       Rezgis.Dock = System.Windows.Forms.DockStyle.Fill
                       Cilne.Controls.Add(Rezgis)
                       Me.TabControl1.TabPages.Add(Cilne)
                       Return Cilne
                   End Function
        Me.IGrid1 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage1 = Lapa("Darba ņēmēji", 1, Me.IGrid1)
        Me.IGrid2 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage2 = Lapa("Izdienas pensionāri, invalīdi", 2, Me.IGrid2)
        Me.IGrid3 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage3 = Lapa("Pensionāri", 3, Me.IGrid3)
        Me.IGrid4 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage4 = Lapa("Izmaksas bez aprēķina mēnesī", 4, Me.IGrid4)
        Me.IGrid5 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage5 = Lapa("Soda izciešanas vietā", 5, Me.IGrid5)
        Me.IGrid6 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage6 = Lapa("Pensionāri soda izciešanas vietā", 6, Me.IGrid6)
        Me.IGrid7 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage7 = Lapa("Valdes locekļi", 7, Me.IGrid7)
        Me.IGrid8 = New TenTec.Windows.iGridLib.iGrid() : Me.TabPage8 = Lapa("Valdes locekļi pensionāri", 8, Me.IGrid8)
        Me.IGrid1.DefaultCol.CellStyle = Me.IGrid1DefaultCellStyle
        Me.IGrid1.DefaultCol.ColHdrStyle = Me.IGrid1DefaultColHdrStyle
        Me.IGrid1.RowTextCol.CellStyle = Me.IGrid1RowTextColCellStyle
        Me.IGrid2.DefaultCol.CellStyle = Me.IGrid2DefaultCellStyle
        Me.IGrid2.DefaultCol.ColHdrStyle = Me.IGrid2DefaultColHdrStyle
        Me.IGrid2.RowTextCol.CellStyle = Me.IGrid2RowTextColCellStyle
        Me.IGrid3.DefaultCol.CellStyle = Me.IGrid3DefaultCellStyle
        Me.IGrid3.DefaultCol.ColHdrStyle = Me.IGrid3DefaultColHdrStyle
        Me.IGrid3.RowTextCol.CellStyle = Me.IGrid3RowTextColCellStyle
        Me.IGrid4.DefaultCol.CellStyle = Me.IGrid4DefaultCellStyle
        Me.IGrid4.DefaultCol.ColHdrStyle = Me.IGrid4DefaultColHdrStyle
        Me.IGrid4.RowTextCol.CellStyle = Me.IGrid4RowTextColCellStyle
        Me.Command3.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.Command3.Location = New System.Drawing.Point(8, 520)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(130, 25)
        Me.Command3.Text = "Pievienot rindu"
        Me.Command4.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.Command4.Location = New System.Drawing.Point(146, 520)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(130, 25)
        Me.Command4.Text = "Dzēst rindu"
        Me.ClientSize = New System.Drawing.Size(960, 553)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabControl1, Me.Label1, Me.DateTimePicker1, Me.Label3, Me.ComboBox1, Me.Label2, Me.Text1, Me.Command1, Me.Command3, Me.Command4, Me.MenuStrip1})
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmalguatskaitesVSAOI"
        Me.Text = "Darba devēja ziņojums (VSAOI, IIN, riska nodeva)"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
