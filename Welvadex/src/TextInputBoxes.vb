''' <summary>
''' Shows a modal text prompt and uses it to collect a series of settings. InputBoxx builds the
''' dialog prefilled with value and returns the closing button's result. AtslegasIevade reads each
''' key with GetAtslega, asks for it through InputBoxx and stores it with SetAtslega only after OK,
''' so a cancel stops the loop but leaves earlier answers saved.
''' </summary>
Module TextInputBoxes

    Public Function InputBoxx(title As String, promptText As String, ByRef value As String) As DialogResult
        Dim cpResults As DialogResult = Windows.Forms.DialogResult.Cancel
        ' Both are declared outside the Try so that Finally can dispose them even when a step
        ' fails partway through; any such failure returns Cancel.
        Dim form As Form = Nothing
        Dim dialogFont As System.Drawing.Font = Nothing
        Try
            form = New Form()
            Dim label As New Label()
            Dim textBox As New TextBox()
            Dim buttonOk As New Button()
            Dim buttonCancel As New Button()

            form.Text = title
            label.Text = promptText
            textBox.Text = value

            buttonOk.Text = "Labi"
            buttonCancel.Text = "Atcelt"
            buttonOk.DialogResult = DialogResult.OK
            buttonCancel.DialogResult = DialogResult.Cancel

            label.SetBounds(9, 20, 372, 13)
            textBox.SetBounds(12, 92, 372, 20)
            buttonOk.SetBounds(195, 130, 92, 32)
            buttonCancel.SetBounds(294, 130, 92, 32)

            label.AutoSize = True
            textBox.Anchor = textBox.Anchor Or AnchorStyles.Right
            buttonOk.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            buttonCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

            dialogFont = New System.Drawing.Font("Tahoma", 10)
            form.Font = dialogFont
            label.Font = form.Font
            textBox.Font = form.Font
            buttonOk.Font = form.Font
            buttonCancel.Font = form.Font

            form.ClientSize = New Size(426, 180)
            form.Controls.AddRange(New Control() {label, textBox, buttonOk, buttonCancel})
            ' Uses the same sizing as the combo dialog: after the controls are placed, the form
            ' shrinks to at least 300 pixels wide, and the right anchors pull the text box and
            ' buttons in with it.
            form.ClientSize = New Size(Math.Max(300, label.Right + 10), form.ClientSize.Height)
            form.FormBorderStyle = FormBorderStyle.FixedDialog
            form.StartPosition = FormStartPosition.CenterScreen
            form.MinimizeBox = False
            form.MaximizeBox = False
            form.AcceptButton = buttonOk
            form.CancelButton = buttonCancel

            cpResults = form.ShowDialog()
            ' value is overwritten even on Cancel, including with any text the user typed before
            ' cancelling.
            value = textBox.Text
        Catch ex As Exception
        Finally
            If form IsNot Nothing Then form.Dispose()
            If dialogFont IsNot Nothing Then dialogFont.Dispose()
        End Try
        Return cpResults
    End Function

    ''' <summary>Asks each Atslega key of a "key|caption" list in turn and saves it; False when one is cancelled.</summary>
    Friend Function AtslegasIevade(title As String, keys As String()) As Boolean
        For Each k In keys
            ' Each entry needs a "|" separator; without one, index 1 fails and the exception
            ' leaves this function. An empty keys array returns True.
            Dim Vertiba As String = GetAtslega(k.Split("|"c)(0))
            If InputBoxx(title, k.Split("|"c)(1), Vertiba) <> DialogResult.OK Then Return False
            SetAtslega(k.Split("|"c)(0), Vertiba)
        Next
        Return True
    End Function
End Module
