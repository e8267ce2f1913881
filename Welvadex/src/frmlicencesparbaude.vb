''' <summary>
''' The dialog that Module1.Derigalicence shows when this computer has no valid licence, before it
''' ends the program.
''' </summary>
Public Class frmlicencesparbaude
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
        .Text = "Šajā datorā nav derīgas Welvadex licences, vai tās termiņš ir beidzies." & vbCrLf & vbCrLf &
                "Programmas darbs tiek pārtraukts. Lūdzu, sazinieties ar programmas izplatītāju."}
    Friend WithEvents Command1 As New Button With {.Text = "Aizvērt", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "Licences pārbaude - " & WelvadexVersija()
        Me.ClientSize = New Size(440, 150)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(Label1)
        Me.Controls.Add(Command1)
        Me.AcceptButton = Command1
    End Sub
End Class
