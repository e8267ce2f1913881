Imports System.Diagnostics

''' <summary>The start, the error log, the company database and the login.</summary>
Public Class SakumsTests

    ''' <summary>
    ''' Runs the built program as its own process under mono and reads window titles through Logi
    ''' every 200 ms, up to 300 times (about a minute), until a window titled with the licence check
    ''' appears or the process ends. It then presses Return in that window up to ten times, waiting
    ''' 1.5 s after each press, until the program exits. The test needs mono and xdotool on an X
    ''' display.
    ''' </summary>
    <Fact>
    Public Sub BezLicencesStartsParadaDialoguUnBeidzas()
        Dim Exe As String = GetType(frmMain).Assembly.Location
        Using Programma As Process = Process.Start(New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False})
            Dim Logs As String = ""
            For i = 1 To 300
                Logs = Logi()
                ' The HasExited check stops the polling early if the program dies, so the
                ' assertion that follows fails at once instead of after the full minute.
                If Logs.Contains("Licences pārbaude") OrElse Programma.HasExited Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Assert.Contains("Licences pārbaude", Logs)
            ' The dialog's Close button is its AcceptButton; pressing Return ends the program.
            For i = 1 To 10
                ' Each press starts a new xdotool search, so a window that is still being created
                ' when one press is sent is found by a later one.
                Process.Start("xdotool", "search --name Licences key Return").WaitForExit()
                If Programma.WaitForExit(1500) Then Exit For
            Next
            Assert.True(Programma.HasExited)
        End Using
    End Sub

    ''' <summary>The titles of the windows on this display.</summary>
    Private Shared Function Logi() As String
        ' Standard output is read to its end before WaitForExit because waiting first can block
        ' once xdotool fills the redirected pipe. Standard error is redirected so that it stays
        ' out of the output.
        Using Saraksts As Process = Process.Start(New ProcessStartInfo("xdotool", "search --name . getwindowname %@") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim Teksts As String = Saraksts.StandardOutput.ReadToEnd()
            Saraksts.WaitForExit()
            Return Teksts
        End Using
    End Function

    ''' <summary>
    ''' Kluda_WithoutDialog must append an entry to the log that sits next to the database and must
    ''' open no dialog.
    ''' </summary>
    <Fact>
    Public Sub KludaWithoutDialogRakstaWelvadexLog()
        Dim Fails As String = DatubazeMape() & "\Welvadex.log"
        ' The log's length before the call is the byte offset of the new entry; a missing log
        ' gives offset 0, so the whole file is then read.
        Dim Pirms As Long = If(IO.File.Exists(Fails), New IO.FileInfo(Fails).Length, 0)
        Using Dialogs As New Dialogi()
            Kluda_WithoutDialog("SakumsTests", "Pārbaude", "10", "5", "tests", "ierakstīts žurnālā")
            Assert.Empty(Dialogs.Teksti)
        End Using
        ' Skip counts bytes, matching FileInfo.Length, so the UTF-8 decoding starts at the first
        ' appended byte and entries from earlier runs cannot satisfy the assertions. CInt throws
        ' once the log grows past Int32.MaxValue bytes.
        Dim Ieraksts As String = Text.Encoding.UTF8.GetString(IO.File.ReadAllBytes(Fails).Skip(CInt(Pirms)).ToArray())
        Assert.Contains("SakumsTests, Pārbaude, 10, 5, tests", Ieraksts)
        Assert.Contains("Kļūdas paskaidrojums:ierakstīts žurnālā", Ieraksts)
    End Sub

    ''' <summary>
    ''' Creates a company database at a unique temporary path, checks the keys that creation writes,
    ''' opens it, and then queries the shared code database through its own connection.
    ''' </summary>
    <Fact>
    Public Sub SplashIzveidoUnAtverDatubaziArKoduDatubazi()
        Dim Fails As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvadex-" & Guid.NewGuid().ToString("N") & ".vdb6")
        Using Splash As New frmSplash, Dialogs As New Dialogi()
            Assert.True(Splash.Izveidot("SIA Tests", Fails))
            Assert.Equal("145", GetAtslega("versija"))
            Assert.Equal(GetAtslega("BilancesValuta"), BilancesValuta)
            ' The value is written between creation and opening, so the read after Atvert shows
            ' what the opened file reports.
            SetAtslega("Company", "SIA Tests")
            Assert.True(Splash.Atvert("SIA Tests", Fails))
            Assert.Equal("SIA Tests", GetAtslega("Company"))
            ' The connection string of the current database is the multi-user read-write prefix
            ' with the file path appended directly, with no separator.
            Assert.Equal(cnnStrMultiUserReadWrite & Fails, cnnArTekosoDB_MultiUserReadWrite)
            Assert.True(DBkontrole(Fails))
            Assert.Empty(Dialogs.Teksti)
        End Using
        ' cnnArKoduDB is a separate database from the company file, so the territory name comes
        ' from the code tables and not from anything this test created.
        Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArKoduDB), cmd As New VistaDB.Provider.VistaDBCommand("SELECT ATN FROM zATVK WHERE ATK = '0010000'", cnn)
            cnn.Open()
            Assert.Equal("Rīga", cmd.ExecuteScalar())
        End Using
    End Sub

    ''' <summary>
    ''' The dialog answers are consumed in order: the first administrator's details and password,
    ''' then a login with a wrong password, OK on the error, and the right password. Pieslegties
    ''' still succeeds.
    ''' </summary>
    <Fact>
    Public Sub PieslegsanasPirmaisAdministratorsNepareizaUnPareizaParole()
        TestaDatubaze.Jauna()
        Using Galvenais As New frmMain, Dialogs As New Dialogi("admin@example.com", "Anna", "Admina", "parole1", "admin@example.com", "nepareiza", "OK", "parole1")
            Assert.True(Galvenais.Pieslegties())
            Assert.Contains(Dialogs.Teksti, Function(t) t.Contains("Jūsu ievadītā parole nav derīga!"))
        End Using
        Dim LietotajsID As Integer = Sistēmdati.LietID
        Assert.Equal(Loma.Administrators, Login.CheckLoma(LietotajsID))
        Assert.False(Login.CheckPSW(LietotajsID, "nepareiza"))
        ' After login exactly one work session of this user has a TimeOUT below the cutoff,
        ' meaning it is still open. After AddUserLogOUT no such session remains for any user.
        Assert.Equal(1, CInt(Zalktis_DAL.DAL.SelectScalar("tests", "SELECT COUNT(*) FROM LietotajsDarbs WHERE TimeOUT < '1002-01-01' AND LietotajsID = " & LietotajsID)))
        Assert.True(Login.AddUserLogOUT())
        Assert.Equal(0, CInt(Zalktis_DAL.DAL.SelectScalar("tests", "SELECT COUNT(*) FROM LietotajsDarbs WHERE TimeOUT < '1002-01-01'")))
        Dim Notikumi = Zalktis_DAL.DAL.GetDataTable("tests", "SELECT EventCode FROM UserEventList ORDER BY UserEventListID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
        ' The event codes are read in insertion order, so this fixes both which events login and
        ' logout record and the order in which they are recorded.
        Assert.Equal({1, 9, 9, 7, 9, 8}, Notikumi)
    End Sub

    <Fact>
    Public Sub JaunaDatubazeEsosaFailaVietaNekoNemaina()
        ' The second database is opened last, so it is the current one. The test then tries to
        ' create a new database at the first one's path.
        Dim Esoss As String = TestaDatubaze.Jauna(), Atvertais As String = TestaDatubaze.Jauna()
        Using Splash As New frmSplash, Dialogs As New Dialogi("SIA Jauna", Esoss, "OK")
            Dim Rindas As Integer = Splash.DataGridView1.Rows.Count
            Nospiest(Splash, "Command2_Click")
            Assert.Contains("Nevar izveidot jaunu datbāzes failu esošās vietā!", Dialogs.Teksti.Last)
            ' A refused creation adds no row to the list and leaves the dialog result unset. The
            ' database opened before the attempt stays current.
            Assert.Equal(Rindas, Splash.DataGridView1.Rows.Count)
            Assert.NotEqual(DialogResult.OK, Splash.DialogResult)
        End Using
        Assert.Equal(Atvertais, Sistēmdati.DBFails)
        Assert.Equal("Tests", Sistēmdati.DBFirma)
    End Sub

    <Fact>
    Public Sub ParbauditDatubaziSakaKaTaIrKartiba()
        TestaDatubaze.Jauna()
        Using Galvenais As New frmMain, Dialogs As New Dialogi("OK")
            Galvenais.mnuDatubaze.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Pārbaudīt datubāzi").PerformClick()
            Assert.Contains("Datubāze ir kārtībā.", Dialogs.Teksti.Single)
        End Using
    End Sub

    <Fact>
    Public Sub EksportsUzXlsRakstaFailuUnJautaPirmsEsosaParrakstisanas()
        TestaDatubaze.Jauna()
        ' The path has no extension because the program's file prompt takes the name without one
        ' and adds .xls itself.
        Dim Fails As String = IO.Path.Combine(IO.Path.GetTempPath(), "eksports-" & Guid.NewGuid().ToString("N"))
        Try
            Using Galvenais As New frmMain
                Dim Eksports = Galvenais.mnuDatubaze.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Eksportēt vaicājumu uz XLS")
                Using Dialogs As New Dialogi("OK", "OK", Fails, "OK")
                    Eksports.PerformClick()
                    Assert.Contains("Pabeigta eksportēšana uz XLS !", Dialogs.Teksti.Last)
                End Using
                ' Only the file's first byte is checked, as evidence that the export wrote its own
                ' format.
                Assert.Equal(9, IO.File.ReadAllBytes(Fails & ".xls")(0))
                ' Replacing the export with a marker text lets the check after the second export
                ' show that the existing file was left untouched.
                IO.File.WriteAllText(Fails & ".xls", "svarīgs")
                ' The name is typed without its extension, as the program asks.
                Using Dialogs As New Dialogi("OK", "OK", Fails, "Yes", "No")
                    Eksports.PerformClick()
                    Assert.Contains("jau eksistē", Dialogs.Teksti.Last)
                End Using
            End Using
            Assert.Equal("svarīgs", IO.File.ReadAllText(Fails & ".xls"))
        Finally
            ' Runs in Finally so that the export file is removed even when an assertion fails.
            IO.File.Delete(Fails & ".xls")
        End Try
    End Sub

    <Fact>
    Public Sub PirmaisAdministratorsNederigaAdreseVaiParoleTiekPaskaidrota()
        TestaDatubaze.Jauna()
        ' The answers serve two login attempts. The first uses a malformed address, the second a
        ' valid address with a short password. Each ends with OK on the error.
        Using Galvenais As New frmMain, Dialogs As New Dialogi("nav-adrese", "OK", "admin@example.com", "Anna", "Admina", "abc", "OK")
            Assert.False(Galvenais.Pieslegties())
            Assert.Contains("email adrese nav-adrese nav derīga", Dialogs.Teksti.Last)
            Assert.False(Galvenais.Pieslegties())
            Assert.Contains("parole nav derīga", Dialogs.Teksti.Last)
        End Using
        ' Neither refused attempt may leave a user row behind.
        Assert.Equal(0, TestaDatubaze.Skaits("Lietotajs"))
    End Sub
End Class
