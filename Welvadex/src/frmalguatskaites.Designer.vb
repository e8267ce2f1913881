' frmalguatskaites' designer part: the pay lists and the rows of the chosen list, a new list's number,
' comment and months, the employees and the years, the period, and a button for each payroll print.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmalguatskaites
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.IGrid2 = New TenTec.Windows.iGridLib.iGrid()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.IGrid1 = New TenTec.Windows.iGridLib.iGrid()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.IGrid4 = New TenTec.Windows.iGridLib.iGrid()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.IGrid5 = New TenTec.Windows.iGridLib.iGrid()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Command9 = New System.Windows.Forms.Button()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Text = "Algu saraksti"
        Me.IGrid2.Location = New System.Drawing.Point(12, 28)
        Me.IGrid2.Name = "IGrid2"
        Me.IGrid2.RowMode = True
        Me.IGrid2.ReadOnly = True
        Me.IGrid2.Size = New System.Drawing.Size(430, 200)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 241)
        Me.Label2.Text = "Numurs:"
        Me.Text1.Location = New System.Drawing.Point(80, 238)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(100, 22)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(190, 241)
        Me.Label3.Text = "Komentāri:"
        Me.Text2.Location = New System.Drawing.Point(262, 238)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(180, 22)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 271)
        Me.Label4.Text = "Aprēķina mēnesis:"
        Me.DateTimePicker3.CustomFormat = "MM.yyyy"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(130, 268)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(90, 22)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(232, 271)
        Me.Label5.Text = "Izmaksas datums:"
        Me.DateTimePicker4.CustomFormat = "dd.MM.yyyy"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(347, 268)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(95, 22)
        Me.Command1.Location = New System.Drawing.Point(12, 298)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(140, 25)
        Me.Command1.Text = "Jauns saraksts"
        Me.Command2.Location = New System.Drawing.Point(160, 298)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(140, 25)
        Me.Command2.Text = "Aprēķināt"
        Me.IGrid1.Location = New System.Drawing.Point(12, 332)
        Me.IGrid1.Name = "IGrid1"
        Me.IGrid1.ReadOnly = True
        Me.IGrid1.Size = New System.Drawing.Size(880, 220)
        Me.Command3.Location = New System.Drawing.Point(12, 560)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(140, 25)
        Me.Command3.Text = "Algu saraksts"
        Me.Command4.Location = New System.Drawing.Point(160, 560)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(140, 25)
        Me.Command4.Text = "Algu aprēķini"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(460, 9)
        Me.Label6.Text = "Darbinieki"
        Me.IGrid4.Location = New System.Drawing.Point(460, 28)
        Me.IGrid4.Name = "IGrid4"
        Me.IGrid4.RowMode = True
        Me.IGrid4.ReadOnly = True
        Me.IGrid4.Size = New System.Drawing.Size(330, 200)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(800, 9)
        Me.Label7.Text = "Gadi"
        Me.IGrid5.Location = New System.Drawing.Point(800, 28)
        Me.IGrid5.Name = "IGrid5"
        Me.IGrid5.RowMode = True
        Me.IGrid5.ReadOnly = True
        Me.IGrid5.Size = New System.Drawing.Size(92, 200)
        Me.Command5.Location = New System.Drawing.Point(460, 236)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(210, 25)
        Me.Command5.Text = "Gada algu kartīte"
        Me.Command6.Location = New System.Drawing.Point(682, 236)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(210, 25)
        Me.Command6.Text = "VSAOI uzskaites kartīte"
        Me.Command7.Location = New System.Drawing.Point(460, 266)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(210, 25)
        Me.Command7.Text = "Paziņojums par algas nodokli"
        Me.Command8.Location = New System.Drawing.Point(682, 266)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(210, 25)
        Me.Command8.Text = "Paziņojums (ainavas forma)"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(460, 301)
        Me.Label8.Text = "Periods no:"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Location = New System.Drawing.Point(540, 298)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(110, 22)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(660, 301)
        Me.Label9.Text = "līdz:"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Location = New System.Drawing.Point(700, 298)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(110, 22)
        Me.Command9.Location = New System.Drawing.Point(460, 560)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(210, 25)
        Me.Command9.Text = "Ziņas par darba ņēmējiem"
        Me.Command10.Location = New System.Drawing.Point(682, 560)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(210, 25)
        Me.Command10.Text = "Ziņas (VID veidlapa)"
        Me.ClientSize = New System.Drawing.Size(904, 597)
        Me.AutoScroll = True
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.IGrid2, Me.Label2, Me.Text1, Me.Label3, Me.Text2, Me.Label4, Me.DateTimePicker3, Me.Label5, Me.DateTimePicker4, Me.Command1, Me.Command2, Me.IGrid1, Me.Command3, Me.Command4, Me.Label6, Me.IGrid4, Me.Label7, Me.IGrid5, Me.Command5, Me.Command6, Me.Command7, Me.Command8, Me.Label8, Me.DateTimePicker1, Me.Label9, Me.DateTimePicker2, Me.Command9, Me.Command10})
        Me.Name = "frmalguatskaites"
        Me.Text = "Algu aprēķins"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IGrid2 As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents IGrid1 As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents IGrid4 As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents IGrid5 As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents Command7 As System.Windows.Forms.Button
    Friend WithEvents Command8 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Command9 As System.Windows.Forms.Button
    Friend WithEvents Command10 As System.Windows.Forms.Button
End Class
