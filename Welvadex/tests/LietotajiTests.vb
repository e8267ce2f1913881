''' <summary>The users of the company database, through frmDBUsers' and frmDBUserDetails' handlers.</summary>
Public Class LietotajiTests

    ''' <summary>
    ''' Fills frmDBUserDetails, runs its Button1_Click and returns the texts of every dialog shown
    ''' on the way, so an empty list means the user was added without any message.
    ''' </summary>
    Private Shared Function Pievienot(Epasts As String, Vards As String, Uzvards As String, Loma As Integer, Parole As String) As List(Of String)
        Using Detalas As New frmDBUserDetails, Dialogs As New Dialogi("OK")
            Detalas.TextBox1.Text = Epasts
            Detalas.TextBox2.Text = Vards
            Detalas.TextBox3.Text = Uzvards
            Detalas.ComboBox1.SelectedIndex = Loma
            Detalas.TextBox4.Text = Parole
            Nospiest(Detalas, "Button1_Click")
            Return Dialogs.Teksti
        End Using
    End Function

    Private Shared Sub Izvelet(Saraksts As frmDBUsers, Epasts As String)
        ' The Activated handler reloads the grid, so users added or changed since the last load
        ' can be found; First throws if the address is not listed.
        Nospiest(Saraksts, "frmDBLietotaji_Activated")
        Dim Rinda = Saraksts.IGrid1.Rows.Cast(Of TenTec.Windows.iGridLib.iGRow).First(Function(r) CStr(Saraksts.IGrid1.Cells(r.Index, "EMail").Value) = Epasts)
        Saraksts.IGrid1.CurRow = Rinda
    End Sub

    Private Shared Function LietotajsID(Epasts As String) As Integer
        ' The assert at 186 expects 0 for an address that is no longer in Lietotajs.
        Return CInt(Zalktis_DAL.DAL.SelectScalar("tests", "SELECT LietotajsID FROM Lietotajs WHERE Email = '" & Epasts & "'"))
    End Function

    <Fact>
    Public Sub AdministratorsPievienoUnLaboLietotajus()
        ' Pieslegt starts from a fresh database with one administrator, so the grid at 170 holds
        ' that administrator and the two added users.
        TestaDatubaze.Pieslegt()
        Assert.Empty(Pievienot("janis@example.com", "Jānis", "Bērziņš", 2, "labaparole"))
        Assert.Empty(Pievienot("liga@example.com", "Līga", "Kalniņa", 1, "citaparole"))
        Using Saraksts As New frmDBUsers
            Saraksts.Show()
            Assert.Equal(3, Saraksts.IGrid1.Rows.Count)

            ' Cancel in the role list ends the edit; then Jānis becomes an administrator, and Līga gets a new e-mail.
            Izvelet(Saraksts, "janis@example.com")
            ' The answers go to the dialogs in order; after Cancel at the role list, no further
            ' dialog is shown, so only three texts are recorded.
            Using d As New Dialogi("Jānis", "Bērziņš", "Cancel")
                Nospiest(Saraksts, "Button2_Click")
                Assert.Equal(3, d.Teksti.Count)
            End Using
            Using New Dialogi("Jānis", "Bērziņš", "Administrators", "Yes", "OK")
                Nospiest(Saraksts, "Button2_Click")
            End Using
            Assert.Equal(Loma.Administrators, Login.CheckLoma(LietotajsID("janis@example.com")))
            Izvelet(Saraksts, "liga@example.com")
            ' Button3 changes the selected user's e-mail, so the old address no longer finds an
            ' ID.
            Using New Dialogi("liga.kalnina@example.com", "OK")
                Nospiest(Saraksts, "Button3_Click")
            End Using
            Assert.Equal(0, LietotajsID("liga@example.com"))

            ' A new password, then a login with it.
            Izvelet(Saraksts, "janis@example.com")
            Using New Dialogi("jauna123", "OK")
                Nospiest(Saraksts, "Button4_Click")
            End Using
            Assert.True(Login.CheckPSW(LietotajsID("janis@example.com"), "jauna123"))
            Assert.False(Login.CheckPSW(LietotajsID("janis@example.com"), "labaparole"))
        End Using
    End Sub

    <Fact>
    Public Sub NederigiDatiUnPedejaisAdministratorsTiekAtteikti()
        ' Pieslegt returns the ID of the database's first administrator, which is checked at 220.
        Dim AdminID As Integer = TestaDatubaze.Pieslegt()
        Assert.Contains("nav derīga", Pievienot("nav-adrese", "Jānis", "Bērziņš", 2, "labaparole").Single)
        Assert.Contains("parole nav derīga", Pievienot("janis@example.com", "Jānis", "Bērziņš", 2, "abc").Single)
        ' After the two refused attempts, the same address can still be added, so neither refusal
        ' stored anything.
        Assert.Empty(Pievienot("janis@example.com", "Jānis", "Bērziņš", 2, "labaparole"))
        Using Saraksts As New frmDBUsers
            Saraksts.Show()
            Izvelet(Saraksts, "janis@example.com")
            Using Dialogs As New Dialogi("nepareiza adrese", "OK")
                Nospiest(Saraksts, "Button3_Click")
                Assert.Contains("nav derīga", Dialogs.Teksti.Last)
            End Using
            Using Dialogs As New Dialogi("ar atstarpi", "OK")
                Nospiest(Saraksts, "Button4_Click")
                Assert.Contains("parole nav derīga", Dialogs.Teksti.Last)
            End Using
            ' The first administrator is the only one here, so taking away that role is refused
            ' and the role stays.
            Izvelet(Saraksts, AdminEpasts)
            Using Dialogs As New Dialogi("Anna", "Admina", "Parasts lietotājs", "OK")
                Nospiest(Saraksts, "Button2_Click")
                Assert.Contains("pēdējam administratoram", Dialogs.Teksti.Last)
            End Using
            Assert.Equal(Loma.Administrators, Login.CheckLoma(AdminID))

            ' A user who is not an administrator is refused at every button.
            Sistēmdati.LietID = LietotajsID("janis@example.com")
            For Each Poga In {"Button1_Click", "Button2_Click", "Button3_Click", "Button4_Click"}
                Using Dialogs As New Dialogi("OK")
                    Nospiest(Saraksts, Poga)
                    Assert.Contains("Tikai administrators", Dialogs.Teksti.Single)
                End Using
            Next
        End Using
        ' The e-mail is unchanged, so neither the invalid address at 208 nor the refused Button3
        ' changed it.
        Assert.Equal("janis@example.com", Zalktis_DAL.DAL.SelectScalar("tests", "SELECT Email FROM Lietotajs WHERE LietotajsID = " & LietotajsID("janis@example.com")))
    End Sub
End Class
