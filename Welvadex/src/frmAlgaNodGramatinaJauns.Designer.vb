<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAlgaNodGramatinaJauns
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePickerNo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePickerLidz = New System.Windows.Forms.DateTimePicker()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Periods no:"
        Me.DateTimePickerNo.CustomFormat = "dd.MM.yyyy"
        Me.DateTimePickerNo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerNo.Location = New System.Drawing.Point(200, 16)
        Me.DateTimePickerNo.Name = "DateTimePickerNo"
        Me.DateTimePickerNo.Size = New System.Drawing.Size(140, 25)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "līdz:"
        Me.DateTimePickerLidz.CustomFormat = "dd.MM.yyyy"
        Me.DateTimePickerLidz.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerLidz.ShowCheckBox = True
        Me.DateTimePickerLidz.Location = New System.Drawing.Point(200, 49)
        Me.DateTimePickerLidz.Name = "DateTimePickerLidz"
        Me.DateTimePickerLidz.Size = New System.Drawing.Size(160, 25)
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Saglabāt"
        Me.ClientSize = New System.Drawing.Size(560, 122)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.DateTimePickerNo, Me.Label2, Me.DateTimePickerLidz})
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmAlgaNodGramatinaJauns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Algas nodokļa grāmatiņas iesniegšanas periods"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerNo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerLidz As System.Windows.Forms.DateTimePicker
End Class
