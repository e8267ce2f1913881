<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlgaVSAOIStatussJauns
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.DateTimePickerNo = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerLidz = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.IGrid2DefaultCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid2DefaultColHdrStyle = New TenTec.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid2RowTextColCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 17)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Periods no:"
        '
        'DateTimePickerNo
        '
        Me.DateTimePickerNo.CustomFormat = "dd.MMM.yyyy"
        Me.DateTimePickerNo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerNo.Location = New System.Drawing.Point(111, 16)
        Me.DateTimePickerNo.Name = "DateTimePickerNo"
        Me.DateTimePickerNo.Size = New System.Drawing.Size(135, 25)
        Me.DateTimePickerNo.TabIndex = 9
        '
        'DateTimePickerLidz
        '
        Me.DateTimePickerLidz.CustomFormat = "dd.MMM.yyyy"
        Me.DateTimePickerLidz.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerLidz.Location = New System.Drawing.Point(298, 16)
        Me.DateTimePickerLidz.Name = "DateTimePickerLidz"
        Me.DateTimePickerLidz.ShowCheckBox = True
        Me.DateTimePickerLidz.Size = New System.Drawing.Size(156, 25)
        Me.DateTimePickerLidz.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(252, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 17)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "līdz"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 146)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(578, 25)
        Me.MenuStrip2.TabIndex = 13
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(87, 21)
        Me.ToolStripMenuItem1.Text = "Saglabāt"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 17)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "VSAOI statuss:"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(109, 74)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(437, 25)
        Me.ComboBox3.TabIndex = 15
        '
        'frmAlgaVSAOIStatussJauns
        '
        Me.ClientSize = New System.Drawing.Size(578, 171)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.DateTimePickerLidz)
        Me.Controls.Add(Me.DateTimePickerNo)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "frmAlgaVSAOIStatussJauns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jauna ziņa par VSAOI statusu"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SaglabātToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label22 As Label
    Friend WithEvents DateTimePickerNo As DateTimePicker
    Friend WithEvents DateTimePickerLidz As DateTimePicker
    Friend WithEvents Label20 As Label
    Friend WithEvents IGrid2DefaultCellStyle As TenTec.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGrid2DefaultColHdrStyle As TenTec.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid2RowTextColCellStyle As TenTec.Windows.iGridLib.iGCellStyle
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Label23 As Label
    Friend WithEvents ComboBox3 As ComboBox
End Class
