' Handles the employee form's buttons and form events. Command4 deletes the selected
' KlientaNotikums record from the database and then from IGrid2, and Command5 opens frmalgasatv,
' both only when a grid row is selected. Activation calls paradit, and Escape closes the form.
' Each handler sends errors to Kluda with the form name, a routine name and Erl.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Partial Friend Class Frmdarbinieks
	Inherits System.Windows.Forms.Form
	'======================================================================================================================
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
10:         On Error GoTo Kluda
100:        If IsNothing(IGrid2.CurRow) Then
110:            Exit Sub
            End If
130:        If MessageBox.Show("Vai tiešām vajag jānodzēst to ierakstu?", WelvadexVersija(), MessageBoxButtons.YesNo) <> DialogResult.Yes Then
140:            Exit Sub
            End If
160:        Dim sSQL As String
242:        sSQL = "DELETE FROM KlientaNotikums WHERE KlientaNotikumsID = " & CLng(Val(IGrid2.Cells(IGrid2.CurRow.Index, "0").Value))
            ' The row id comes from grid column "0" through Val then CLng, so text "57" deletes id
            ' 57 and non-numeric text becomes 0. If this call raises an error, control jumps to
            ' Kluda before RemoveAt, so the grid keeps the row.
            Call SQLizpilde(sSQL, Name)
250:
300:        IGrid2.Rows.RemoveAt(IGrid2.CurRow.Index)
9200:       Exit Sub
' Errors are logged with the numbered line from Erl and then cleared, and the Sub ends.
Kluda:
9230:       Call Kluda(Name, "Command4_Click", Erl, Err.Number, Err.Source, Err.Description)
9240:       Err.Clear()
	End Sub
	'---------------------------------------------------------------------------------------------------------------------
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
10:         On Error GoTo Kluda
100:        If IsNothing(IGrid2.CurRow) Then
110:            Exit Sub
            End If
200:        Call ParaditF(frmalgasatv)
9200:       Exit Sub
Kluda:
9230:       Call Kluda(Name, "Command5_Click", Erl, Err.Number, Err.Source, Err.Description)
9240:       Err.Clear()
	End Sub
	'---------------------------------------------------------------------------------------------------------------------
	Private Sub frmdarbinieks_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
10:         On Error GoTo Kluda
            ' This runs on every activation, not only when the form is first shown.
            Call paradit()
200:        Exit Sub
Kluda:
230:        Call Kluda(Name, "Form_Activate", Erl, Err.Number, Err.Source, Err.Description)
	End Sub
	'---------------------------------------------------------------------------------------------------------------------
	Private Sub frmdarbinieks_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' Asc of the Escape character is 27, which equals Keys.Escape, so the comparison below
		' matches that key.
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
10:		On Error GoTo Kluda
20:		If KeyAscii = System.Windows.Forms.Keys.Escape Then Me.Close()
200:       GoTo EventExitSub
' After logging, execution falls through to EventExitSub.
Kluda:
230:    Call Kluda(Name, "Form_KeyPress", Erl, Err.Number, Err.Source, Err.Description)
EventExitSub: 
		' The key is written back from KeyAscii, and a value of 0 marks the key as handled.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	'----------------------------------------------------------------------------------------------------------------------
End Class
