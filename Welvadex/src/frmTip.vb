''' <summary>
''' The "please wait" window that is shown while ModuleDB.DBupdate works, and that DBupdate closes.
''' </summary>
Public Class frmTip
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label With {.Text = "Lūdzu, uzgaidiet: datubāze tiek pārbaudīta un atjaunota...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Me.Text = WelvadexVersija()
        Me.ClientSize = New Size(380, 90)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(Label1)
    End Sub
End Class
