''' <summary>
''' Answers the modal dialogs that the program's code opens while a test runs, in order: an answer
''' that names a DialogResult ("OK", "Yes", "No", "Cancel") presses that button; any other answer is
''' typed into the dialog's text box (or picked in its list, or typed into an editable list that lacks
''' it, as a file dialog's name) and then OK (or, where no button gives OK, the dialog's accept button)
''' is pressed. The texts of every dialog answered are kept in Teksti.
''' </summary>
Friend Class Dialogi
    Implements IDisposable

    Friend ReadOnly Teksti As New List(Of String)
    Private ReadOnly Atbildes As Queue(Of String)
    Private WithEvents Taimeris As New Timer With {.Interval = 40}

    Friend Sub New(ParamArray Atbildes() As String)
        Me.Atbildes = New Queue(Of String)(Atbildes)
        Taimeris.Start()
    End Sub

    Private Sub Taimeris_Tick(sender As Object, e As EventArgs) Handles Taimeris.Tick
        Dim Dialogs As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Dialogs Is Nothing Then Exit Sub
        Dim Zinojums = Dialogs.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Teksti.Add(Dialogs.Text & ": " & If(Zinojums?.GetValue(Dialogs), String.Join(" ", Dialogs.Controls.Cast(Of Control).Where(Function(c) TypeOf c Is Label OrElse TypeOf c Is TextBox).Select(Function(c) c.Text))))
        Dim Atbilde As String = If(Atbildes.Count > 0, Atbildes.Dequeue(), "Cancel")
        Dim Rezultats As DialogResult = DialogResult.OK
        If [Enum].GetNames(GetType(DialogResult)).Contains(Atbilde) Then
            Rezultats = [Enum].Parse(GetType(DialogResult), Atbilde)
        Else
            For Each c As Control In Dialogs.Controls
                Dim Saraksts = TryCast(c, ComboBox)
                If Saraksts IsNot Nothing AndAlso Saraksts.FindStringExact(Atbilde) >= 0 Then
                    Saraksts.SelectedIndex = Saraksts.FindStringExact(Atbilde)
                ElseIf Saraksts IsNot Nothing AndAlso Saraksts.DropDownStyle <> ComboBoxStyle.DropDownList Then
                    Saraksts.Text = Atbilde
                End If
                If TypeOf c Is TextBox Then c.Text = Atbilde
            Next
        End If
        Dim Poga As Button = Dialogs.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = Rezultats)
        If Poga Is Nothing AndAlso Not [Enum].GetNames(GetType(DialogResult)).Contains(Atbilde) Then Poga = TryCast(Dialogs.AcceptButton, Button)
        ' Pressed once this tick is over, so that a dialog that the press opens (a file dialog's question
        ' whether to overwrite) is answered by the next ticks.
        Taimeris.Stop()
        Dialogs.BeginInvoke(Sub()
                                Taimeris.Start()
                                If Poga IsNot Nothing Then Poga.PerformClick() Else Dialogs.DialogResult = Rezultats
                            End Sub)
    End Sub

    Friend Sub Dispose() Implements IDisposable.Dispose
        Taimeris.Dispose()
    End Sub
End Class
