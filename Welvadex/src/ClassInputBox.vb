''' <summary>
''' Builds a modal dialog with a prompt, a drop-down list that accepts only listed items, and two
''' buttons. It returns the result of the button that closed it and writes the chosen index back
''' through cbindex.
''' </summary>
Module ClassInputBox
    Public Function ComboInputBox(title As String, promptText As String, ByRef cbindex As Integer, Lists() As String) As DialogResult
        Dim cpResults As DialogResult = Windows.Forms.DialogResult.Cancel
        Try
            Using tahoma As New System.Drawing.Font("Tahoma", 10), form As New Form()
            Dim label As New Label()
            Dim comboBox As New ComboBox()
            Dim buttonOk As New Button()
            Dim buttonCancel As New Button()

            form.Text = title
            label.Text = promptText
            comboBox.DropDownStyle = ComboBoxStyle.DropDownList
            For Ix As Integer = 0 To Lists.Length - 1

                comboBox.Items.Add(Lists(Ix))
            Next
            ' cbindex must be -1 (no selection) or a valid item index. Any other value throws
            ' here, the empty Catch swallows it, and the function returns Cancel without showing
            ' the dialog.
            comboBox.SelectedIndex = cbindex

            buttonOk.Text = "Labi"
            buttonCancel.Text = "Atcelt"
            buttonOk.DialogResult = DialogResult.OK
            buttonCancel.DialogResult = DialogResult.Cancel

            label.SetBounds(9, 20, 390, 13)
            comboBox.SetBounds(9, 92, 390, 20)
            buttonOk.SetBounds(214, 130, 92, 32)
            buttonCancel.SetBounds(313, 130, 92, 32)

            label.AutoSize = True
            comboBox.Anchor = comboBox.Anchor Or AnchorStyles.Right
            buttonOk.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            buttonCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

            form.Font = tahoma
            label.Font = form.Font
            comboBox.Font = form.Font
            buttonOk.Font = form.Font
            buttonCancel.Font = form.Font

            form.ClientSize = New Size(426, 180)
            form.Controls.AddRange(New Control() {label, comboBox, buttonOk, buttonCancel})
            ' The controls are added at width 426 first, so this resize moves the right-anchored
            ' buttons and narrows the combo box. For example, a label ending at x 209 gives
            ' Max(300, 219) = 300, which moves each button 126 pixels left.
            form.ClientSize = New Size(Math.Max(300, label.Right + 10), form.ClientSize.Height)
            form.FormBorderStyle = FormBorderStyle.FixedDialog
            form.StartPosition = FormStartPosition.CenterScreen
            form.MinimizeBox = False
            form.MaximizeBox = False
            form.AcceptButton = buttonOk
            form.CancelButton = buttonCancel

            cpResults = form.ShowDialog()
            ' The index is written back whichever button closed the dialog, so callers must check
            ' the returned result before using it.
            cbindex = comboBox.SelectedIndex
            End Using

        Catch ex As Exception
        Finally

        End Try
        Return cpResults
    End Function
End Module
