<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmalgasatv
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.IGrid1 = New TenTec.Windows.iGridLib.iGrid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Darbinieks:"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(420, 25)
        Me.IGrid1.Location = New System.Drawing.Point(12, 49)
        Me.IGrid1.Name = "IGrid1"
        Me.IGrid1.Size = New System.Drawing.Size(640, 300)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 360)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Aprēķināmās atvaļinājuma dienas:"
        Me.Text1.Location = New System.Drawing.Point(200, 357)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(80, 25)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 390)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(640, 25)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 423)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(640, 25)
        Me.Command1.Text = "Drukāt"
        Me.Command1.Location = New System.Drawing.Point(12, 456)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(110, 25)
        Me.ClientSize = New System.Drawing.Size(664, 497)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.IGrid1, Me.Label3, Me.Text1, Me.Label4, Me.Label5, Me.Command1})
        Me.Name = "frmalgasatv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atvaļinājuma naudas aprēķins"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IGrid1 As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Command1 As System.Windows.Forms.Button
End Class
