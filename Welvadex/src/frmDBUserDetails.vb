''' <summary>
''' A new user of the company database: e-mail, name, surname, role and password, saved through
''' Login.AddNewUser. frmDBUsers opens it and reloads its list when it becomes active again.
''' </summary>
Public Class frmDBUserDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The five input fields, in the order the constructor pairs them with their labels.
    ''' </summary>
    Friend WithEvents TextBox1 As New TextBox With {.Width = 260}
    Friend WithEvents TextBox2 As New TextBox With {.Width = 260}
    Friend WithEvents TextBox3 As New TextBox With {.Width = 260}
    ''' <summary>
    ''' DropDownList keeps SelectedIndex on one of the three roles, which is the value Button1
    ''' saves.
    ''' </summary>
    Friend WithEvents ComboBox1 As New ComboBox With {.Width = 260, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TextBox4 As New TextBox With {.Width = 260, .UseSystemPasswordChar = True}
    Friend WithEvents Button1 As New Button With {.Text = "Saglabāt", .AutoSize = True}
    Friend WithEvents Button2 As New Button With {.Text = "Atcelt", .AutoSize = True}

    ''' <summary>
    ''' The two-column table fills row by row, so each label lands left of its field and the two
    ''' buttons share the row after the password.
    ''' </summary>
    Public Sub New()
        Me.Text = "Jauns lietotājs"
        Me.ClientSize = New Size(400, 210)
        Dim Tabula As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(8)}
        Dim Lauki As Control() = {TextBox1, TextBox2, TextBox3, ComboBox1, TextBox4}
        Dim Nosaukumi As String() = {"E-pasta adrese:", "Vārds:", "Uzvārds:", "Loma:", "Parole:"}
        For i As Integer = 0 To Lauki.Length - 1
            Tabula.Controls.Add(New Label With {.Text = Nosaukumi(i), .AutoSize = True, .Anchor = AnchorStyles.Left})
            Tabula.Controls.Add(Lauki(i))
        Next
        Tabula.Controls.Add(Button1)
        Tabula.Controls.Add(Button2)
        ' The item order is the role id saved through SelectedIndex: 0 closed, 1 administrator, 2
        ' ordinary user; frmMain counts LomaID = 1 as administrators and leaves LomaID 0 out of
        ' its login list.
        ComboBox1.Items.AddRange({"Slēgts", "Administrators", "Parasts lietotājs"})
        ComboBox1.SelectedIndex = 2
        Me.Controls.Add(Tabula)
        ' Enter runs Button1's checks and save.
        Me.AcceptButton = Button1
    End Sub

    ''' <summary>Whether Login.DerigaEAdrese takes the address; if not, the user is told.</summary>
    Friend Shared Function DerigaAdrese(ByVal Email As String) As Boolean
        ' Shared so frmMain's first-administrator prompt checks the address the same way.
        If Login.DerigaEAdrese(Email) Then Return True
        Msg.DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Jūsu ievadītā email adrese " & Email & " nav derīga! ", Msg.DMsg.MsgButtons.OK, Msg.DMsg.MsgIcons.Manual, "")
        Return False
    End Function

    ''' <summary>Whether Login.CheckPassword takes the password; if not, the user is told.</summary>
    Friend Shared Function DerigaParole(ByVal Parole As String) As Boolean
        ' Shared for the same reason; frmMain's first-administrator password goes through it too.
        If Login.CheckPassword(Parole) Then Return True
        Msg.DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Jūsu ievadītā parole nav derīga!" &
                             Environment.NewLine & "Lūdzu ņemt vērā ieteikumu paroles veidošanā (garums 5-20 un nesatur tukšu atstarpi) !", Msg.DMsg.MsgButtons.OK, Msg.DMsg.MsgIcons.Manual, "")
        Return False
    End Function

    ''' <summary>
    ''' The checks run in order and stop at the first failure: the address, then a name and surname
    ''' of at least three characters after trimming (a two-letter name is refused), then the
    ''' password; only a stored SHA-256 hash of the password is passed on, and a result of -1 from
    ''' AddNewUser keeps the form open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not DerigaAdrese(TextBox1.Text.Trim) Then Return
        If TextBox2.Text.Trim.Length < 3 OrElse TextBox3.Text.Trim.Length < 3 Then
            Msg.DMsg.ShowMessage(WelvadexVersija, "Jūs ievadījāt ļoti īsu vārdu vai uzvārdu.", Msg.DMsg.MsgButtons.OK, Msg.DMsg.MsgIcons.Exclamation, "")
        ElseIf DerigaParole(TextBox4.Text) AndAlso Login.AddNewUser(TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, SHA.GenerateSHA256String(TextBox4.Text.Trim), ComboBox1.SelectedIndex) <> -1 Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
