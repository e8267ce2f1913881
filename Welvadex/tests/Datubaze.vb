''' <summary>The company database file through ModuleDB and Module1: make, upgrade, check, pack, keys.</summary>
Public Class Datubaze
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temporary file name, because xUnit builds a new instance of the class
    ''' for every test; Dispose deletes the file afterwards.
    ''' </summary>
    Private ReadOnly Fails As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvadex-" & Guid.NewGuid.ToString("N") & ".vdb6")

    Public Sub New()
        ' The globals as the start-up sets them for a company database (frmSplash.Atvert).
        PendingText = "Welvadex"
        ' The password comes from PendingText, and the data source is appended next, so the
        ' connection string ends with the temporary file's path.
        cnnStrMultiUserReadWrite = "Open Mode=MultiProcessReadWrite;Password=" & PendingText & ";Data Source="
        cnnArTekosoDB_MultiUserReadWrite = cnnStrMultiUserReadWrite & Fails
        ' Points the global database settings at the temporary file before any test calls
        ' DBcreate.
        Sistēmdati.DBrežīms = ProgrammDBType.VistaDB
        Sistēmdati.DBVistaDBcnn = cnnArTekosoDB_MultiUserReadWrite
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' File.Delete does not throw when the file is absent, so a test that fails before creating
        ' the file still disposes cleanly.
        IO.File.Delete(Fails)
    End Sub

    Private Function Versijas() As List(Of Integer)
        ' Reads the log lines that mention a modification, in the order they were inserted.
        Dim Zurnals As DataTable = Zalktis_DAL.DAL.GetDataTable("Datubaze", "SELECT Apraksts FROM SistemZurnals WHERE Apraksts LIKE '%modificēta%' ORDER BY SistemZurnalsID")
        ' The version is the third dot-separated part of each description, so "a.b.145" gives 145;
        ' CInt throws if that part is missing or not a number.
        Return Zurnals.Rows.Cast(Of DataRow).Select(Function(r) CInt(CStr(r(0)).Split("."c)(2))).ToList()
    End Function

    <Fact>
    Public Sub DBcreateUnDBupdateNovedUzJaunakoVersiju()
        ' No answers are queued, so any dialog would get Cancel; the later Assert.Empty proves
        ' that none opened.
        Using Dialogs As New Dialogi()
            Assert.True(DBcreate(Fails))
            Assert.True(IO.File.Exists(Fails))
            Assert.Equal("0", GetAtslega("versija"))
            Assert.Empty(Versijas())
            Assert.True(DBupdate())
            Assert.Empty(Dialogs.Teksti)
        End Using
        Assert.Equal("145", GetAtslega("versija"))
        Dim Soli As List(Of Integer) = Versijas()
        ' Comparing against a sorted copy proves the upgrade steps ran in ascending order; the
        ' Distinct check proves none ran twice.
        Assert.Equal(Soli.OrderBy(Function(v) v), Soli)
        Assert.Equal(145, Soli.Last)
        Assert.Equal(Soli.Count, Soli.Distinct.Count)
    End Sub

    <Fact>
    Public Sub DBkontroleAtrodVeseluUnBojatuUzbuvi()
        ' Four OK answers cover the messages from the failing checks below.
        Using Dialogs As New Dialogi("OK", "OK", "OK", "OK")
            DBcreate(Fails)
            DBupdate()
            Assert.True(DBkontrole(Fails))
            Assert.Empty(Dialogs.Teksti)
            ' After one index is dropped, the check must fail and report only that index, with no
            ' other index and no table.
            SQLizpilde("DROP INDEX idx_HronoGram_HronoID", "Datubaze")
            Assert.False(DBkontrole(Fails))
            Dim Zinojums As String = Dialogs.Teksti.First
            Assert.Contains("idx_HronoGram_HronoID", Zinojums)
            Assert.DoesNotContain("idx_Hrono_DokKlientsID", Zinojums)
            Assert.DoesNotContain("Tabula", Zinojums)
            ' A changed table is reported, and the probes after it still run.
            SQLizpilde("sp_rename 'Klients.Dokuments', 'Dok', 'COLUMN'", "Datubaze")
            ' Only the messages added by the second check are examined.
            Dim Ieprieks As Integer = Dialogs.Teksti.Count
            Assert.False(DBkontrole(Fails))
            Zinojums = String.Join(vbLf, Dialogs.Teksti.Skip(Ieprieks))
            Assert.Contains("Tabula Klients izmainīta uzbūve", Zinojums)
            Assert.Contains("idx_HronoGram_HronoID", Zinojums)
        End Using
    End Sub

    <Fact>
    Public Sub DBupdateAtteicasNoJaunakasVersijasFaila()
        Using Dialogs As New Dialogi("OK")
            DBcreate(Fails)
            ' A file marked newer than the program's last step (145) is refused; its version stays
            ' 146 and no upgrade steps are logged.
            SetAtslega("versija", "146")
            Assert.False(DBupdate())
            Assert.Contains("jaunākā šīs programmas versija", Dialogs.Teksti.Single)
        End Using
        Assert.Equal("146", GetAtslega("versija"))
        Assert.Empty(Versijas())
    End Sub

    <Fact>
    Public Sub AtslegaGlabaVertibu()
        DBcreate(Fails)
        ' A key that was never set reads as an empty string.
        Assert.Equal("", GetAtslega("Proba"))
        ' The key is matched after trimming and regardless of case, and a value with apostrophes
        ' comes back unchanged; the second set overwrites the row instead of adding one.
        Assert.True(SetAtslega(" Proba ", "Rīga 'centrs'"))
        Assert.Equal("Rīga 'centrs'", GetAtslega("PROBA"))
        Assert.True(SetAtslega("proba", "Jelgava"))
        Assert.Equal("Jelgava", GetAtslega("Proba"))
        Assert.Equal(1, CInt(Zalktis_DAL.DAL.SelectScalar("Datubaze", "SELECT COUNT(*) FROM Atslega WHERE Kods = 'proba'")))
    End Sub

    <Fact>
    Public Sub DB_PakotSaglabaDatus()
        DBcreate(Fails)
        SetAtslega("proba", "Jelgava")
        ' Packing the file keeps the stored keys.
        Assert.True(DB_Pakot(Fails, "Datubaze"))
        Assert.Equal("Jelgava", GetAtslega("proba"))
    End Sub
End Class
