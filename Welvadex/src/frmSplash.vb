''' <summary>
''' The list of company databases, shown by frmMain before anything else: the user opens one, makes
''' a new one, adds an existing file or prints the list (arsplash). The list is kept in
''' My.Settings.Datubazes, a line "name|file" each. Opening a file sets the connection globals of
''' Module1 and brings the file's schema up to date (DBupdate).
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AllowUserToAddRows is False, so the grid's rows are only list entries and Saglabat writes no
    ''' empty line.
    ''' </summary>
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents Panel1 As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
    Friend WithEvents Command1 As New Button With {.Text = "Atvērt", .AutoSize = True}
    Friend WithEvents Command2 As New Button With {.Text = "Jauna datubāze", .AutoSize = True}
    Friend WithEvents Command3 As New Button With {.Text = "Pievienot esošu", .AutoSize = True}
    Friend WithEvents Command4 As New Button With {.Text = "Izņemt no saraksta", .AutoSize = True}
    Friend WithEvents Command5 As New Button With {.Text = "Drukāt", .AutoSize = True}
    ''' <summary>
    ''' Its DialogResult closes the modal dialog with Cancel, which makes frmMain.Sakt return False.
    ''' </summary>
    Friend WithEvents Command6 As New Button With {.Text = "Iziet", .AutoSize = True, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Datubāzes izvēle - " & WelvadexVersija()
        Me.ClientSize = New Size(640, 320)
        Me.StartPosition = FormStartPosition.CenterScreen
        DataGridView1.Columns.Add("Nosaukums", "Uzņēmums")
        DataGridView1.Columns.Add("FailaCels", "Datubāzes fails")
        Panel1.Controls.AddRange({Command1, Command2, Command3, Command4, Command5, Command6})
        Me.Controls.Add(DataGridView1)
        Me.Controls.Add(Panel1)
        Me.AcceptButton = Command1
        Me.CancelButton = Command6
        ' RemoveEmptyEntries means an empty setting gives an empty list; each "name|file" line
        ' becomes the two cells of a row.
        For Each Rinda As String In My.Settings.Datubazes.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            DataGridView1.Rows.Add(Rinda.Split("|"c))
        Next
    End Sub

    ''' <summary>Opens a company database: sets the connection globals and updates its schema.</summary>
    Friend Function Atvert(ByVal Nosaukums As String, ByVal FailaCels As String) As Boolean
        ' The connection globals must be set in this order: KoduDatubaze uses PendingText and
        ' cnnStrMultiUserReadWrite, so both come before the cnnArKoduDB line.
        PendingText = "Welvadex"
        ' Each connection string is a prefix ending in "Data Source=", with the file path appended
        ' below.
        cnnStrMultiUserReadWrite = "Open Mode=MultiProcessReadWrite;Password=" & PendingText & ";Data Source="
        cnnStrMultiUserReadOnly = "Open Mode=MultiProcessReadOnly;Password=" & PendingText & ";Data Source="
        cnnArTekosoDB_MultiUserReadWrite = cnnStrMultiUserReadWrite & FailaCels
        cnnArTekosoDB_MultiUserReadOnly = cnnStrMultiUserReadOnly & FailaCels
        cnnArKoduDB = cnnStrMultiUserReadOnly & KoduDatubaze()
        Sistēmdati.DBrežīms = ProgrammDBType.VistaDB
        Sistēmdati.DBFails = FailaCels
        Sistēmdati.DBFirma = Nosaukums
        Sistēmdati.DBVistaDBcnn = cnnArTekosoDB_MultiUserReadWrite
        ' No user or session yet; Pieslegties sets them after login.
        Sistēmdati.LietID = -1
        Sistēmdati.UserSessionID = -1

        ' frmTip is shown and painted (DoEvents) before DBupdate blocks the UI thread, then
        ' closed.
        frmTip.Show()
        Application.DoEvents()
        DBupdate()
        frmTip.Close()
        BilancesValuta = GetAtslega("BilancesValuta")
        Sistēmdati.BilancesValuta = BilancesValuta
        ' The open counts as done only if the database's "versija" key equals the program's
        ' revision: with revision 57 a key of "57" gives True, otherwise Command1 leaves the
        ' dialog open.
        Return Val(GetAtslega("versija")) = My.Application.Info.Version.Revision
    End Function

    ''' <summary>Makes a new company database (DBcreate) and opens it.</summary>
    Friend Function Izveidot(ByVal Nosaukums As String, ByVal FailaCels As String) As Boolean
        PendingText = "Welvadex"
        ' The save dialog does not ask before picking an existing file, so a file that already
        ' existed makes the result False.
        Dim Bija As Boolean = IO.File.Exists(FailaCels)
        DBcreate(FailaCels)
        ' AndAlso stops at the first False: the file was new, now exists, and then opens.
        Return Not Bija AndAlso IO.File.Exists(FailaCels) AndAlso Atvert(Nosaukums, FailaCels)
    End Function

    ''' <summary>
    ''' The code database (table zATVK) next to the program; it is made on first use from the
    ''' schema and data files that ship in Kodi\.
    ''' </summary>
    Friend Function KoduDatubaze() As String
        ' Shared by all company databases and built only once; later calls just return the path.
        Dim Mape As String = AppDomain.CurrentDomain.BaseDirectory & "\Kodi\"
        Dim Fails As String = Mape & "Kodi.vdb6"
        If IO.File.Exists(Fails) Then Return Fails
        Using cnn As New VistaDB.Provider.VistaDBConnection("Open Mode = ExclusiveReadWrite")
            ' One command creates the database with its password and then runs the schema script
            ' from zATVK.sql.
            Using cmd As New VistaDB.Provider.VistaDBCommand("CREATE DATABASE '" & Replace(Fails, "'", "''") & "', PASSWORD " & PendingText & ";" & IO.File.ReadAllText(Mape & "zATVK.sql"), cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Using cnn As New VistaDB.Provider.VistaDBConnection(cnnStrMultiUserReadWrite & Fails)
            cnn.Open()
            ' The first line of zATVK.txt is skipped as a header; each other line is "ATK;ATN",
            ' split on the semicolon into the two columns.
            For Each Rinda As String In IO.File.ReadAllLines(Mape & "zATVK.txt").Skip(1)
                Using cmd As New VistaDB.Provider.VistaDBCommand("INSERT INTO zATVK (ATK, ATN) VALUES (@ATK, @ATN)", cnn)
                    cmd.Parameters.AddWithValue("@ATK", Rinda.Split(";"c)(0))
                    cmd.Parameters.AddWithValue("@ATN", Rinda.Split(";"c)(1))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return Fails
    End Function

    Private Sub Saglabat()
        ' The reverse of the constructor's reading: one "name|file" line per grid row, joined with
        ' vbLf.
        My.Settings.Datubazes = String.Join(vbLf, DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Nosaukums").Value & "|" & r.Cells("FailaCels").Value))
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A double-click on a row opens it too; a missing file is told and the dialog stays, while a
    ''' successful Atvert closes it with OK so Sakt moves on to login.
    ''' </summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click, DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If Not IO.File.Exists(DataGridView1.CurrentRow.Cells("FailaCels").Value) Then
            MessageBox.Show("Datubāzes fails nav atrasts: " & DataGridView1.CurrentRow.Cells("FailaCels").Value, WelvadexVersija(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Atvert(DataGridView1.CurrentRow.Cells("Nosaukums").Value, DataGridView1.CurrentRow.Cells("FailaCels").Value) Then
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' A blank company name stops here; the new database joins the saved list only if Izveidot
    ''' succeeds, and then the dialog closes with OK.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Dim Nosaukums As String = ""
        If TextInputBoxes.InputBoxx("Jauna datubāze", "Uzņēmuma nosaukums:", Nosaukums) <> DialogResult.OK OrElse Nosaukums.Trim = "" Then Exit Sub
        Using Dialogs As New SaveFileDialog With {.Title = "Jaunās datubāzes fails", .Filter = "Datubāze (*.vdb6)|*.vdb6", .OverwritePrompt = False}
            If Dialogs.ShowDialog() <> DialogResult.OK Then Exit Sub
            If Izveidot(Nosaukums.Trim, Dialogs.FileName) Then
                DataGridView1.Rows.Add(Nosaukums.Trim, Dialogs.FileName)
                Saglabat()
                DialogResult = DialogResult.OK
            End If
        End Using
    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        Using Dialogs As New OpenFileDialog With {.Title = "Esošās datubāzes fails", .Filter = "Datubāze (*.vdb6)|*.vdb6|Visi faili (*.*)|*.*"}
            If Dialogs.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The suggested name is the file name without extension, so "Firma.vdb6" offers
            ' "Firma"; the file is only listed here, not opened.
            Dim Nosaukums As String = IO.Path.GetFileNameWithoutExtension(Dialogs.FileName)
            If TextInputBoxes.InputBoxx("Datubāze", "Uzņēmuma nosaukums:", Nosaukums) <> DialogResult.OK Then Exit Sub
            DataGridView1.Rows.Add(Nosaukums, Dialogs.FileName)
            Saglabat()
        End Using
    End Sub

    ''' <summary>
    ''' Only the list entry is removed and the list saved; the database file is not touched here.
    ''' </summary>
    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
        Saglabat()
    End Sub

    ''' <summary>Prints the list: arsplash, which reads DataGridView1, in the report preview.</summary>
    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        ' The report is run first and its document then shown in the preview, modal over this
        ' dialog.
        Dim forma1 As New PrePrintForm
        Dim report As New arsplash
        report.Run()
        forma1.Viewer1.Document = report.Document
        forma1.ShowDialog(Me)
    End Sub
End Class
