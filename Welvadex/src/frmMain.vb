''' <summary>
''' The main MDI window: its caption is the program's version and its menu opens each top-level
''' screen through ParaditF.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As New MenuStrip
    Friend WithEvents mnuDatubaze As New ToolStripMenuItem("Datubāze")
    Friend WithEvents mnuDokumenti As New ToolStripMenuItem("Dokumenti")
    Friend WithEvents mnuAlgas As New ToolStripMenuItem("Algas")
    Friend WithEvents mnuPVN As New ToolStripMenuItem("PVN")
    Friend WithEvents mnuPamatlidzekli As New ToolStripMenuItem("Pamatlīdzekļi")
    Friend WithEvents mnuUzstadijumi As New ToolStripMenuItem("Uzstādījumi")

    ''' <summary>
    ''' The menus are built here in code; each item's handler is a lambda, most of them opening a
    ''' screen through ParaditF.
    ''' </summary>
    Public Sub New()
        Me.Text = WelvadexVersija()
        Me.IsMdiContainer = True
        Me.ClientSize = New Size(logaPlatums, LogaAugstums)
        Me.StartPosition = FormStartPosition.CenterScreen
        MenuStrip1.Items.AddRange({mnuDatubaze, mnuDokumenti, mnuAlgas, mnuPVN, mnuPamatlidzekli, mnuUzstadijumi})
        ' Sakt closes every open screen and asks for a database and a login again; if that fails,
        ' the main window closes.
        mnuDatubaze.DropDownItems.Add("Atvērt citu datubāzi", Nothing, Sub() If Not Sakt() Then Close())
        ' The message is shown only when DBkontrole returns True.
        mnuDatubaze.DropDownItems.Add("Pārbaudīt datubāzi", Nothing, Sub() If DBkontrole(Sistēmdati.DBFails) Then MessageBox.Show("Datubāze ir kārtībā.", WelvadexVersija(), MessageBoxButtons.OK, MessageBoxIcon.Information))
        mnuDatubaze.DropDownItems.Add("Pakot datubāzi", Nothing, Sub() Pakot())
        mnuDatubaze.DropDownItems.Add("Eksportēt vaicājumu uz XLS", Nothing, Sub() EksportsXLS())
        mnuDatubaze.DropDownItems.Add("Lietotāji", Nothing, Sub() ParaditF(frmDBUsers))
        mnuDatubaze.DropDownItems.Add(New ToolStripSeparator)
        mnuDatubaze.DropDownItems.Add("Iziet", Nothing, Sub() Close())
        mnuDokumenti.DropDownItems.Add("Klienti", Nothing, Sub() ParaditF(frmKlientu_sar))
        ' frmklients.Atvert(0) prepares an empty client before the form is shown, as
        ' frmKlientu_sar's Jauns button does.
        mnuDokumenti.DropDownItems.Add("Jauns klients", Nothing, Sub()
                                                                    frmklients.Atvert(0)
                                                                    ParaditF(frmklients)
                                                                End Sub)
        mnuDokumenti.DropDownItems.Add("Kases ieņēmumu orderis", Nothing, Sub() ParaditF(frmienemieraksts))
        mnuDokumenti.DropDownItems.Add("Kases izdevumu orderis", Nothing, Sub() ParaditF(frmizdevieraksts))
        mnuDokumenti.DropDownItems.Add("Rēķins", Nothing, Sub() ParaditF(frmrekins))
        mnuDokumenti.DropDownItems.Add("Hronoloģiskais žurnāls", Nothing, Sub() ParaditF(frmhrono))
        mnuDokumenti.DropDownItems.Add("Norēķinu žurnāls", Nothing, Sub() ParaditF(frmnorekinuzurnals))
        mnuDokumenti.DropDownItems.Add("Saimnieciskās darbības žurnāls", Nothing, Sub() ParaditF(frmsaimnd))
        mnuDokumenti.DropDownItems.Add("Rēķinu saraksts", Nothing, Sub() ParaditF(frmreksaraksti))
        mnuAlgas.DropDownItems.Add("Darba laika uzskaites tabeles", Nothing, Sub() ParaditF(frmalgastabele))
        mnuAlgas.DropDownItems.Add("Algu aprēķins", Nothing, Sub() ParaditF(frmalguatskaites))
        mnuAlgas.DropDownItems.Add("Darbinieki", Nothing, Sub() ParaditF(Frmdarbinieks))
        mnuAlgas.DropDownItems.Add("Darba devēja ziņojums", Nothing, Sub() ParaditF(frmalguatskaitesVSAOI))
        mnuPamatlidzekli.DropDownItems.Add("Pamatlīdzekļu grupas", Nothing, Sub() ParaditF(frmplgrupa))
        mnuPamatlidzekli.DropDownItems.Add("Pamatlīdzekļu kartītes", Nothing, Sub() ParaditF(frmplsaraksts))
        mnuPamatlidzekli.DropDownItems.Add("Nolietojuma aprēķins", Nothing, Sub() ParaditF(frmplnol))
        mnuPamatlidzekli.DropDownItems.Add("Pamatlīdzekļu atskaites", Nothing, Sub() ParaditF(frmplatskaites))
        mnuPVN.DropDownItems.Add("PVN deklarācija (no 2022)", Nothing, Sub() ParaditF(Frmpvn09))
        mnuPVN.DropDownItems.Add("PVN deklarācija (2018-2022)", Nothing, Sub() ParaditF(VatInputForm))
        mnuPVN.DropDownItems.Add("PVN deklarācija (2013-2017)", Nothing, Sub() ParaditF(VatEntryForm))
        ' This ToolStripMenuItem constructor takes text, image and then the submenu's items.
        mnuPVN.DropDownItems.Add(New ToolStripMenuItem("Vecākās deklarācijas", Nothing,
            New ToolStripMenuItem("PVN deklarācija", Nothing, Sub() ParaditF(frmpvn05)),
            New ToolStripMenuItem("PVN deklarācija ar 41¹ rindu", Nothing, Sub() ParaditF(frmpvn06)),
            New ToolStripMenuItem("PVN1 I daļa", Nothing, Sub() ParaditF(frmpvn35)),
            New ToolStripMenuItem("PVN1 I daļa (2. veidlapa)", Nothing, Sub() ParaditF(frmpvn35_1)),
            New ToolStripMenuItem("PVN1 II daļa", Nothing, Sub() ParaditF(frmpvn36)),
            New ToolStripMenuItem("PVN1 III daļa", Nothing, Sub() ParaditF(frmpvn37)),
            New ToolStripMenuItem("PVN1 III daļa (2. veidlapa)", Nothing, Sub() ParaditF(frmpvn37_1)),
            New ToolStripMenuItem("PVN2", Nothing, Sub() ParaditF(frmpvn2v01))))
        mnuUzstadijumi.DropDownItems.Add("Galvenie parametri", Nothing, Sub() Parametri())
        mnuUzstadijumi.DropDownItems.Add("Tekstu sagatves", Nothing, Sub() ParaditF(frmtekstusagatves))
        Me.MainMenuStrip = MenuStrip1
        Me.Controls.Add(MenuStrip1)
    End Sub

    ''' <summary>
    ''' Without a chosen database and a logged-in user the program does not stay open.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not Sakt() Then Close()
    End Sub

    ''' <summary>
    ''' Ends the current session however the window is closed.
    ''' </summary>
    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Login.AddUserLogOUT()
    End Sub

    ''' <summary>Closes the open database, then opens one through frmSplash and logs the user in.</summary>
    Friend Function Sakt() As Boolean
        ' Every child screen is closed first, so none goes on working with the previous database
        ' once the connection globals change.
        For Each frm As Form In MdiChildren
            frm.Close()
        Next
        Login.AddUserLogOUT()
        ' The caption drops the previous company's name while the splash is up and gets the new
        ' one only after a successful login.
        Me.Text = WelvadexVersija()
        ' OrElse skips the login when the splash is cancelled; Command6 closes it with Cancel.
        If frmSplash.ShowDialog() <> DialogResult.OK OrElse Not Pieslegties() Then Return False
        Me.Text = WelvadexVersija() & " - " & Sistēmdati.DBFirma
        Return True
    End Function

    ''' <summary>
    ''' Makes the first administrator of a database that has none, then logs a user in with the
    ''' password; three wrong passwords end the attempt.
    ''' </summary>
    Friend Function Pieslegties() As Boolean
        Dim Email As String = "", Vards As String = "", Uzvards As String = "", Parole As String = ""
        ' Role 1 is administrator, so a database with no administrator first asks for one;
        ' cancelling any prompt or failing a check ends the attempt.
        If CInt(Zalktis_DAL.DAL.SelectScalar("frmMain", "SELECT Count(*) from Lietotajs WHERE LomaID = 1")) = 0 Then
            If InputBoxx("Pirmais administrators", "E-pasta adrese:", Email) <> DialogResult.OK OrElse Not frmDBUserDetails.DerigaAdrese(Email) Then Return False
            If InputBoxx("Pirmais administrators", "Vārds:", Vards) <> DialogResult.OK Then Return False
            If InputBoxx("Pirmais administrators", "Uzvārds:", Uzvards) <> DialogResult.OK Then Return False
            If InputBoxx("Pirmais administrators", "Parole (5 līdz 20 simboli, bez atstarpēm):", Parole) <> DialogResult.OK OrElse Not frmDBUserDetails.DerigaParole(Parole) Then Return False
            ' The first administrator's password is stored as its SHA-256 hash, as
            ' frmDBUserDetails stores new users.
            If Login.AddFirstAdminLietotajs(Email, Vards, Uzvards, SHA.GenerateSHA256String(Parole)) = -1 Then Return False
        End If

        ' Users with role 0 (closed) are left out, so they cannot log in.
        Dim Lietotaji As DataTable = Zalktis_DAL.DAL.GetDataTable("frmMain", "SELECT LietotajsID, Email FROM Lietotajs WHERE LomaID <> 0 ORDER BY Email")
        Dim Nr As Integer = 0
        ' Nr comes back as the index of the chosen e-mail; the array is built from the same rows
        ' in the same order, so it indexes Lietotaji directly.
        If ComboInputBox("Pieslēgšanās", "Lietotājs:", Nr, Lietotaji.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Email"))).ToArray()) <> DialogResult.OK Then Return False
        Dim LietotajsID As Integer = Lietotaji.Rows(Nr)("LietotajsID")
        For Meginajums As Integer = 1 To 3
            ' Cleared on each try, so the box opens empty.
            Parole = ""
            If InputBoxx("Pieslēgšanās", "Parole:", Parole) <> DialogResult.OK Then Return False
            ' A correct password returns whether the login record was written (AddUserLogIN not
            ' -1); a wrong one is told and the loop tries again, up to three times.
            If Login.CheckPSW(LietotajsID, Parole) Then Return Login.AddUserLogIN(LietotajsID) <> -1
            Msg.DMsg.ShowMessage(WelvadexVersija, "Jūsu ievadītā parole nav derīga!", Msg.DMsg.MsgButtons.OK, Msg.DMsg.MsgIcons.Warning, "")
        Next
        Return False
    End Function

    ''' <summary>
    ''' Child screens are closed before DB_Pakot runs on the open database file.
    ''' </summary>
    Private Sub Pakot()
        For Each frm As Form In MdiChildren
            frm.Close()
        Next
        If DB_Pakot(Sistēmdati.DBFails, "frmMain") Then MessageBox.Show("Datubāze sapakota.", WelvadexVersija(), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The company's own details, the locked period, the risk fee and the balance currency, each
    ''' Atslega key asked in turn; the currency is kept twice, as DBkontrole checks, and in use at once.
    ''' </summary>
    Private Sub Parametri()
        ' Each entry is "key|prompt" for an Atslega key; AtslegasIevade returning False
        ' (cancelled) leaves the following currency steps undone.
        If Not AtslegasIevade("Galvenie parametri", {"Company|Uzņēmuma nosaukums:", "NMR|Reģistrācijas numurs:",
                "PVN|PVN reģistrācijas numurs:", "Iela|Adrese (iela, mājas numurs):", "Pilseta|Pilsēta:", "PastsID|Pasta indekss:",
                "Phone|Tālruņa numurs:", "Direktors|Vadītājs:", "DirektorsAmats|Vadītāja amats:", "Gramatvedis|Grāmatvedis:",
                "GramatvedisAmats|Grāmatveža amats:", "atbildigapersona|Atbildīgā persona (0 - vadītājs, 1 - grāmatvedis):",
                "Banka|Banka:", "BankasKods|Bankas kods:", "Konts|Konta numurs:", "Teritorijaskods|Teritorijas kods:",
                "VID|VID struktūrvienība:", "riskanodeva|Riska nodeva par vienu darbinieku, centi:",
                "Beigbilance|Slēgtā perioda beigas (GGGG/MM/DD):", "BilancesValuta|Bilances valūta (LVL vai EUR):"}) Then Return
        ' The currency goes into the second key BilancesValuta_1, as DBkontrole checks, and into
        ' both globals so it is used at once without reopening the database.
        SetAtslega("BilancesValuta_1", GetAtslega("BilancesValuta"))
        BilancesValuta = GetAtslega("BilancesValuta")
        Sistēmdati.BilancesValuta = BilancesValuta
    End Sub

    Private Sub EksportsXLS()
        Dim Vaicajums As String = "SELECT * FROM Klients"
        ' The query is prefilled with the whole client table and can be edited before export;
        ' cancelling exports nothing.
        If InputBoxx("Eksports uz XLS", "SQL vaicājums:", Vaicajums) = DialogResult.OK Then Eksports_sql_uz_xls(Vaicajums, "frmMain")
    End Sub
End Class
