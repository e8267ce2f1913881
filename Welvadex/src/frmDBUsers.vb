' Lists application users in a read-only grid and lets an administrator edit a selected user's
' name, surname and role, change their e-mail address or set a new password. The Load handler
' builds the grid columns, and Sarakstuaizpilde refills the rows from the Lietotajs table on load,
' on each activation and after each successful save. Each edit handler first checks that the
' current user (Sistēmdati.LietID) is an administrator. It then reads the selected row's hidden
' LietotajsID, collects input through dialogs, writes through Login and records an event with
' Login.AddUserEventList. Exceptions inside the Try blocks go to KludaEx with the handler's name.
Imports Msg
Imports Welvadex.Zalktis_DAL

Public Class frmDBUsers
    ''' <summary>
    ''' Rebuilds the whole grid from every Lietotajs row ordered by LietotajsID, turning the numeric
    ''' LomaID into a role caption.
    ''' </summary>
    Private Sub Sarakstuaizpilde()
        Dim DT As New DataTable
        Try
            ' Rows are cleared first, so repeated calls replace the list instead of appending to
            ' it.
            IGrid1.Rows.Clear()
            DT = DAL.GetDataTable(Me.Name, "SELECT * FROM Lietotajs ORDER by LietotajsID")
            For Each DR As DataRow In DT.Rows
                ' Each record adds a new row, and the lines below fill it through index Rows.Count
                ' - 1, the row just added.
                IGrid1.Rows.Add()
                IGrid1.Cells(IGrid1.Rows.Count - 1, "LietotajsID").Value = CInt(DR("LietotajsID"))
                IGrid1.Cells(IGrid1.Rows.Count - 1, "Vards").Value = CStr(DR("Vards"))
                IGrid1.Cells(IGrid1.Rows.Count - 1, "Uzvards").Value = CStr(DR("Uzvards"))
                IGrid1.Cells(IGrid1.Rows.Count - 1, "EMail").Value = CStr(DR("EMail"))
                ' Maps 0 to "Slēgts", 1 to "Administrators" and 2 to "Lietotājs". Any other value
                ' shows "Nav informācijas???". Button2_Click maps these captions back to numbers.
                IGrid1.Cells(IGrid1.Rows.Count - 1, "LomaID").Value = CStr(IIf(CInt(DR("LomaID")) = 0, "Slēgts", IIf(CInt(DR("LomaID")) = 1, "Administrators", IIf(CInt(DR("LomaID")) = 2, "Lietotājs", "Nav informācijas???"))))
                ' CDate and CStr throw on a database null. The exception then reaches KludaEx and
                ' the grid keeps only the rows added before it.
                IGrid1.Cells(IGrid1.Rows.Count - 1, "HashDate").Value = CDate(DR("HashDate"))
                IGrid1.Cells(IGrid1.Rows.Count - 1, "Laiks").Value = CDate(DR("Laiks"))
            Next
            DT.Clear()
            IGrid1.Cols.AutoWidth()
            IGrid1.Rows.AutoHeight()
        Catch ex As Exception
            KludaEx("SarakstuAizpilde", ex)
        Finally
            ' Runs on success and on failure, so the table is disposed either way.
            DT.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Columns have to exist before Sarakstuaizpilde runs, because cells are addressed by these
    ''' column keys.
    ''' </summary>
    Private Sub frmDBLietotaji1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The first argument is the key that Sarakstuaizpilde and the button handlers use to
            ' find cells.
            IGrid1.Cols.Add("LietotajsID", "LietotajsID")
            IGrid1.Cols.Add("LomaID", "Loma")
            IGrid1.Cols.Add("Vards", "Vārds")
            IGrid1.Cols.Add("Uzvards", "Uzvārds")
            IGrid1.Cols.Add("EMail", "E-pasta adrese")
            IGrid1.Cols.Add("HashDate", "Paroles datums")
            IGrid1.Cols.Add("Laiks", "Izmaiņu datums")

            IGrid1.ReadOnly = True
            ' In row mode a selection covers the whole row, so CurRow identifies one user for the
            ' edit handlers.
            IGrid1.RowMode = True
            ' Hidden from view but still filled, because the edit handlers read the user's ID from
            ' this column.
            IGrid1.Cols("LietotajsID").Visible = False
            IGrid1.SelRowsBackColor = Color.Blue
            IGrid1.SelRowsBackColorNoFocus = Color.FromArgb(128, 128, 255)
            IGrid1.SelRowsForeColor = Color.White
            IGrid1.SelRowsForeColorNoFocus = Color.White
            Sarakstuaizpilde()
        Catch ex As Exception
            KludaEx("Load", ex)
        Finally
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The role check runs before the Try, so non-administrators see the message and nothing
        ' else happens.
        If Login.CheckLoma(Sistēmdati.LietID) <> Loma.Administrators Then
            DMsg.ShowMessage(WelvadexVersija, "Tikai administrators var pievienot jauna lietotāja datus!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
            Exit Sub
        End If
        Try
            ParaditF(frmDBUserDetails)
        Catch ex As Exception
            KludaEx("Button1_Click", ex)
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Atbilde As DialogResult
        Dim PastLietID As Integer
        Dim Vards As String
        Dim Uzvards As String
        Dim LomaNr As Integer
        Dim PielaujamaPaplasinataLoma As String
        Dim PastLoma As Integer

        If Login.CheckLoma(Sistēmdati.LietID) <> Loma.Administrators Then
            DMsg.ShowMessage(WelvadexVersija, "Tikai administrators var labot datus!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
            Exit Sub
        End If
        Try
            If IsNothing(IGrid1.CurRow) Then
                DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Nav izvēlēts konkrēts lietotājs labošanai!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Manual, "")
                Exit Sub
            End If
            ' Reads the current values from the selected grid row. For the role, "Slēgts" becomes
            ' 0 and "Administrators" becomes 1. Every other caption, including "Nav
            ' informācijas???", becomes 2.
            PastLietID = CInt(IGrid1.Cells(IGrid1.CurRow.Index, "LietotajsID").Value)
            Vards = CStr(IGrid1.Cells(IGrid1.CurRow.Index, "Vards").Value)
            Uzvards = CStr(IGrid1.Cells(IGrid1.CurRow.Index, "Uzvards").Value)
            LomaNr = If(CStr(IGrid1.Cells(IGrid1.CurRow.Index, "LomaID").Value) = "Slēgts", 0, If(CStr(IGrid1.Cells(IGrid1.CurRow.Index, "LomaID").Value) = "Administrators", 1, 2))
            PielaujamaPaplasinataLoma = LomaNr.ToString
            ' PastLoma keeps the role from before editing, for the last-administrator check below.
            PastLoma = LomaNr

            ' Cancelling any of the three dialogs ends the handler without saving. Later checks
            ' treat Vards, Uzvards and LomaNr as the edited values.
            Atbilde = TextInputBoxes.InputBoxx("Vārda labojums", "Lūdzu ievadiet labojumu vārdam, ja tas ir nepieciešams", Vards)
            If Atbilde <> Windows.Forms.DialogResult.OK Then Exit Sub
            Atbilde = TextInputBoxes.InputBoxx("Uzvārda labojums", "Lūdzu ievadiet labojumu uzvārdam, ja tas ir nepieciešams", Uzvards)
            If Atbilde <> Windows.Forms.DialogResult.OK Then Exit Sub
            Atbilde = ClassInputBox.ComboInputBox("Lomas labojums", "Lūdzu ievadiet labojumu, ja tas ir nepieciešams", LomaNr, {"Slēgts", "Administrators", "Parasts lietotājs"})
            If Atbilde <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Length is checked after trimming. For example, " Jo " becomes "Jo", whose length of
            ' 2 is below 3, so the change is refused.
            Vards = Vards.Trim
            If Vards.Length < 3 Then
                DMsg.ShowMessage(WelvadexVersija, "Jūs ievadījāt ļoti īsu vārdu." & Environment.NewLine & "Nepieciešams garāks vārds!" & Environment.NewLine & "Lietotāju datu izmaiņa pārtraukta!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
                Exit Sub
            End If
            Uzvards = Uzvards.Trim
            If Uzvards.Length < 3 Then
                DMsg.ShowMessage(WelvadexVersija, "Jūs ievadījāt ļoti īsu uzvārdu." & Environment.NewLine & "Nepieciešams garāks uzvārds!" & Environment.NewLine & "Lietotāju datu izmaiņa pārtraukta!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
                Exit Sub
            End If
            ' Refuses a role outside 0 to 2 before anything is written.
            If LomaNr > 2 Or LomaNr < 0 Then
                DMsg.ShowMessage(WelvadexVersija, "Jūs nepareizi ievadījāt Lomu." & Environment.NewLine & "Lietotāju datu izmaiņa pārtraukta!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
                Exit Sub
            End If
            ' Counts administrators currently stored in the database.
            Dim Administratoriskaits As Integer = CInt(DAL.SelectScalar("frmDBUsers.Button2_Click", "Select count(*) FROM Lietotajs Where LomaID = 1", New String() {}, New Object() {}))
            ' With a count of 1, changing that administrator (PastLoma 1) to role 0 or 2 is
            ' refused. With a count of 2 or more, the same change is allowed.
            If Administratoriskaits < 2 Then
                If PastLoma = 1 And LomaNr <> 1 Then
                    DMsg.ShowMessage(WelvadexVersija, "Jūs vēlējies noņemt pēdējam administratoram administratora lomu." & Environment.NewLine & "Lietotāju datu izmaiņa pārtraukta!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
                    Exit Sub
                End If
            End If
            ' The confirmation shows the trimmed values and a role caption. Only a Yes answer
            ' reaches the update.
            Atbilde = DMsg.ShowMessage(WelvadexVersija, "Jūsu ievadītie dati:" & Environment.NewLine &
                "Vārds: " & Vards & Environment.NewLine &
                "Uzvārds: " & Uzvards & Environment.NewLine &
                "Loma: " & If(LomaNr = 0, "slēgts lietotājs", If(LomaNr = 1, "Administrators", "Lietotājs")) &
                Environment.NewLine & "Vai saglabāt izmaiņas?",
                DMsg.MsgButtons.YesNo, DMsg.MsgIcons.Question, "")
            If Atbilde = DialogResult.Yes Then
                ' After the update, an event with code 3 is logged for the edited user and the
                ' list is reloaded to show the saved data.
                Login.UpdateUser(PastLietID, Vards, Uzvards, LomaNr)
                Login.AddUserEventList(PastLietID, 3, "Lietotāja" & Vards & " " & Uzvards & " dati tiek saglabāti!")
                DMsg.ShowMessage(WelvadexVersija, "Dati atjaunoti!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Information, "")
                Sarakstuaizpilde()
            Else
                DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Lietotāju datu izmaiņa pārtraukta!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
            End If

        Catch ex As Exception
            KludaEx("Button2_Click", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the list whenever the form becomes active again, so changes made in other windows
    ''' appear here.
    ''' </summary>
    Private Sub frmDBLietotaji_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            Sarakstuaizpilde()
        Catch ex As Exception
            KludaEx("frmDBLietotaji_Activated", ex)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Atbilde As DialogResult
        Dim EMailAdrese As String

        If Login.CheckLoma(Sistēmdati.LietID) <> Loma.Administrators Then
            DMsg.ShowMessage(WelvadexVersija, "Tikai administrators var labot datus!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
            Exit Sub
        End If
        Try
            If IsNothing(IGrid1.CurRow) Then
                DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Nav izvēlēts konkrēts lietotājs labošanai!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Manual, "")
                Exit Sub
            End If
            ' The current address is the dialog's starting text, and the LietotajsID of the same
            ' row identifies whose address changes.
            EMailAdrese = CStr(IGrid1.Cells(IGrid1.CurRow.Index, "EMail").Value)
            Dim IzvLietID As Integer = CInt(IGrid1.Cells(IGrid1.CurRow.Index, "LietotajsID").Value)
            Atbilde = TextInputBoxes.InputBoxx("Email adreses nomaiņa", Environment.NewLine & "Vai tiešām jums nepieciešams email adresi nomainīt?" & Environment.NewLine &
                "Iesaku to darīt tikai divos gadījumos, ja vairs nepastāv vecā e-pasta adrese" &
                Environment.NewLine & "vai lai izlabotu kļūdu e-pasta adresē", EMailAdrese)
            If Atbilde = DialogResult.OK Then
                ' The address is validated by Login.DerigaEAdrese before any update. An invalid
                ' address ends the handler with a message.
                If Login.DerigaEAdrese(EMailAdrese) = False Then
                    DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Jūsu ievadītā email adrese " & EMailAdrese & " nav derīga! " & Environment.NewLine &
                                     "Lūdzu pārbaudiet emailadresi un vēlreiz mēģiniet ievadīt pareizi!",
                                     DMsg.MsgButtons.OK, DMsg.MsgIcons.Manual, "")
                    Exit Sub
                End If
                ' A False result is reported as the address not being changed. The message gives a
                ' duplicate address as the likely cause.
                If Login.UpdateEMail(IzvLietID, EMailAdrese) = True Then
                    Login.AddUserEventList(IzvLietID, 4, "Nomainīta E-Pasta adrese")
                    DMsg.ShowMessage(WelvadexVersija, "Dati atjaunoti!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Information, "")
                    Sarakstuaizpilde()
                Else
                    DMsg.ShowMessage(WelvadexVersija, "Epasta adrese nav nomainīta, jo iespējams, ka nav pieļauta dubultota e-pasta adereses ievade!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Information, "")
                End If
            End If
        Catch ex As Exception
            KludaEx("Button3_Click", ex)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Login.CheckLoma(Sistēmdati.LietID) <> Loma.Administrators Then
            DMsg.ShowMessage(WelvadexVersija, "Tikai administrators var ievadīt jaunu paroli!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Exclamation, "")
            Exit Sub
        End If
        ' Starts empty, so the password dialog opens with a blank field.
        Dim nPsw As String = String.Empty
        Dim Atbilde As DialogResult = DialogResult.No
        Try
            If IsNothing(IGrid1.CurRow) Then
                DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Nav izvēlēts konkrēts lietotājs labošanai!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Manual, "")
                Exit Sub
            End If
            Dim IzvLietID As Integer = CInt(IGrid1.Cells(IGrid1.CurRow.Index, "LietotajsID").Value)
            ' The prompt joins the first and last name from the selected row with no space between
            ' them.
            Atbilde = TextInputBoxes.InputBoxx("Paroles nomaiņa", Environment.NewLine & "Ievadiet jaunu paroli lietotājam " & CStr(IGrid1.Cells(IGrid1.CurRow.Index, "Vards").Value) & CStr(IGrid1.Cells(IGrid1.CurRow.Index, "Uzvards").Value) & "!" &
                Environment.NewLine & "Parolē nedrīkst ievadīt tukšu simbolu. " &
                Environment.NewLine & "Paroles garumam ir jābūt vismaz ar 5-20 burtiem, cipariem vai simboliem", nPsw)
            If Atbilde = Windows.Forms.DialogResult.OK Then
                ' Login.CheckPassword decides whether the password is accepted. The dialog and
                ' error texts describe 5 to 20 characters with no spaces.
                If Login.CheckPassword(nPsw) = False Then
                    DMsg.ShowMessage(WelvadexVersija, Environment.NewLine & "Jūsu ievadītā parole nav derīga!" &
                                     Environment.NewLine & "Lūdzu ņemt vērā ieteikumu paroles veidošanā (garums 5-20 un nesatur tukšu atstarpi) !" &
                                     Environment.NewLine & "Mēģiniet vēlreiz izveidot paroli!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Manual, "")
                    Exit Sub
                Else
                    ' On success the password is updated, an event with code 4 is logged (the same
                    ' code as the e-mail change) and the list is reloaded.
                    Login.UpdatePSW(IzvLietID, nPsw)
                    Login.AddUserEventList(IzvLietID, 4, "Nomainīta parole!")
                    DMsg.ShowMessage(WelvadexVersija, "Dati atjaunoti!", DMsg.MsgButtons.OK, DMsg.MsgIcons.Information, "")
                    Sarakstuaizpilde()
                End If
            End If

        Catch ex As Exception
            KludaEx("Button4_Click", ex)
        End Try
    End Sub
End Class
