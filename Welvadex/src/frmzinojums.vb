''' <summary>
''' The error dialog of Module1.Kluda and Logs: shows the report that they write into Text1.
''' </summary>
Public Class frmzinojums
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text1 As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .WordWrap = False}
    Friend WithEvents Command1 As New Button With {.Text = "Aizvērt", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = WelvadexVersija()
        Me.ClientSize = New Size(620, 420)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(Text1)
        Me.Controls.Add(Command1)
        Me.AcceptButton = Command1
    End Sub
End Class
