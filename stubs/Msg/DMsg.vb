' Stand-in for the message-box library Msg (class DMsg) that no file of the program holds: shows the
' text in a standard message box and returns the button the user pressed.
Imports System.Windows.Forms

Namespace Msg
    Public Class DMsg
        Public Enum MsgButtons
            OK
            YesNo
            Aizvērt
        End Enum

        Public Enum MsgIcons
            Information
            Question
            Exclamation
            Warning
            Kluda
            Manual
        End Enum

        Public Shared Function ShowMessage(ByVal title As String, ByVal text As String, ByVal buttons As MsgButtons, ByVal icon As MsgIcons, ByVal details As String) As DialogResult
            Dim boxIcon As MessageBoxIcon
            Select Case icon
                Case MsgIcons.Question : boxIcon = MessageBoxIcon.Question
                Case MsgIcons.Exclamation, MsgIcons.Warning : boxIcon = MessageBoxIcon.Warning
                Case MsgIcons.Kluda : boxIcon = MessageBoxIcon.Error
                Case Else : boxIcon = MessageBoxIcon.Information
            End Select
            If details <> "" Then text &= Environment.NewLine & Environment.NewLine & details
            Return MessageBox.Show(text, title, If(buttons = MsgButtons.YesNo, MessageBoxButtons.YesNo, MessageBoxButtons.OK), boxIcon)
        End Function
    End Class
End Namespace
