''' <summary>
''' A fresh company database for a test, made the way the program makes one (frmSplash: DBcreate,
''' then DBupdate to the newest schema) once per run and copied for each test, then opened through
''' frmSplash.Atvert. Pieslegt logs the first administrator in, as frmMain's login does.
''' </summary>
Friend Module TestaDatubaze
    Friend Const AdminEpasts As String = "admin@example.com", AdminParole As String = "parole1"
    Private Paraugs As String

    Friend Function Jauna() As String
        If Paraugs Is Nothing Then
            Paraugs = IO.Path.Combine(IO.Path.GetTempPath(), "welvadex-paraugs-" & Guid.NewGuid().ToString("N") & ".vdb6")
            Assert.True(New frmSplash().Izveidot("Paraugs", Paraugs))
        End If
        Dim Fails As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvadex-" & Guid.NewGuid().ToString("N") & ".vdb6")
        IO.File.Copy(Paraugs, Fails)
        Assert.True(New frmSplash().Atvert("Tests", Fails))
        Return Fails
    End Function

    ''' <summary>A fresh database with its first administrator logged in; returns the administrator's id.</summary>
    Friend Function Pieslegt() As Integer
        Jauna()
        Dim LietotajsID As Integer = Login.AddFirstAdminLietotajs(AdminEpasts, "Anna", "Admina", SHA.GenerateSHA256String(AdminParole))
        Assert.True(Login.CheckPSW(LietotajsID, AdminParole))
        Login.AddUserLogIN(LietotajsID)
        Return LietotajsID
    End Function

    ''' <summary>The number of rows of a table (and the condition that may follow its name).</summary>
    Friend Function Skaits(ByVal Tabula As String) As Integer
        Return CInt(Zalktis_DAL.DAL.SelectScalar("Tests", "SELECT COUNT(*) FROM " & Tabula))
    End Function
End Module
