' Creates or edits one employee's VSAOI status record, a status code with a start date and an
' optional end date. The load handler takes the record ID from the parent form's grid Tag and
' fills the status list. It then reads the matching row; if one is found, the form is in edit
' mode, otherwise it starts a new entry. The save menu item checks date order and blocked periods
' before calling Saglabat. Saglabat writes through AddAlgaVSAOISTatuss, refreshes the parent form
' and closes.
Imports VistaDB.Provider
Imports TenTec.Windows.iGridLib
Imports VB = Microsoft.VisualBasic
Partial Class frmAlgaVSAOIStatussJauns
    ''' <summary>
    ''' Set only in the load handler, True when no row matches the ID. It selects the new-or-edited
    ''' wording in messages and decides whether the load-time blocked-period check runs.
    ''' </summary>
    Private JaunaStatusaIevade As Boolean = False
    Private AlgaVSAOIStatussID As Integer
    Private PersonalID As Integer
    ''' <summary>
    ''' Becomes True only after AddAlgaVSAOISTatuss returns something other than -1, so a failed
    ''' write leaves the form open.
    ''' </summary>
    Private IrSaglabats As Boolean = False

    Public Sub Saglabat()
10:     On Error GoTo ErrorHandler
        ' With no selection, Items(-1) raises an error that ErrorHandler catches, and nothing is
        ' saved.
        Dim State As ComboIeraksts = ComboBox3.Items(ComboBox3.SelectedIndex)
        Dim datumsNo As Date = DateTimePickerNo.Value
        Dim datumsLidz As Date
        If DateTimePickerLidz.Checked Then
            datumsLidz = DateTimePickerLidz.Value
        Else
            ' An unchecked end date is stored as 1/1/9999. The load handler recognises any year of
            ' 9999 and shows the picker unchecked again.
            datumsLidz = #1/1/9999#
        End If
        ' The stored status is the item's ItemData, not its list position: the last entry stores
        ' 100, not 7.
        Dim statussID As Integer = State.ItemData
140:    If AddAlgaVSAOISTatuss(AlgaVSAOIStatussID, PersonalID, datumsNo, datumsLidz, statussID) = -1 Then Exit Sub
        IrSaglabats = True
150:    Frmdarbinieks.paradit()
200:    Me.Close()
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "Sub Saglabat", Erl, Err.Number, Err.Source, Err.Description) 'Apstrādā kļūdas
10030:  Err.Clear()
    End Sub

    Private Sub FrmCitasIzmaksasJauns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
        ' If no row has this ID, the reader returns nothing and the form switches to new-entry
        ' mode.
        AlgaVSAOIStatussID = CInt(Frmdarbinieks.IGridVSAOIStatuss.Tag)
50:     PersonalID = Frmdarbinieks.KlientsID
        ComboBox3.Items.Add(New ComboIeraksts(0, "Vispārējā likme"))
        ComboBox3.Items.Add(New ComboIeraksts(1, "Pensionārs"))
        ComboBox3.Items.Add(New ComboIeraksts(2, "Izdienas pensionārs un invalīds-spec.pens.saņēmējs"))
        ComboBox3.Items.Add(New ComboIeraksts(3, "Vispārējā likme soda izcieš.vietā"))
        ComboBox3.Items.Add(New ComboIeraksts(4, "Pensionārs soda izcieš.vietā"))
        ComboBox3.Items.Add(New ComboIeraksts(5, "Valdes loceklis"))
        ComboBox3.Items.Add(New ComboIeraksts(6, "Pensionārs-valdes loceklis"))
        ComboBox3.Items.Add(New ComboIeraksts(100, "Neapdrošināts"))

70:     Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
71:         Using cmd As New VistaDBCommand("", cnn)
                cnn.Open()
200:            cmd.CommandText = "SELECT * FROM AlgaVSAOIStatuss WHERE AlgaVSAOIStatussID = @AlgaVSAOIStatussID"
                cmd.Parameters.AddWithValue("@AlgaVSAOIStatussID", AlgaVSAOIStatussID)
210:            Dim rdr As VistaDBDataReader = cmd.ExecuteReader()
                If rdr.Read Then
                    JaunaStatusaIevade = False
                    Me.Text = "Labot ziņu par VSAOI statusu darbiniekam:" & Frmdarbinieks.List1.SelectedItem.ToString
                    DateTimePickerNo.Value = rdr("DatumsNo")
                    ' A NULL end date and a 9999 end date are both shown as "no end date". The
                    ' picker is set to today so it holds a usable value if the user ticks it.
                    If IsDBNull(rdr("DatumsLidz")) Then
                        DateTimePickerLidz.Value = Now
                        DateTimePickerLidz.Checked = False
                    Else
                        If CDate(rdr("DatumsLidz")).Year = 9999 Then
                            DateTimePickerLidz.Value = Now
                            DateTimePickerLidz.Checked = False
                        Else
                            DateTimePickerLidz.Value = CDate(rdr("DatumsLidz"))
                            DateTimePickerLidz.Checked = True
                        End If
                    End If
                    ComboIeraksts.SetComboIerakstsID(ComboBox3, CInt(rdr("StatussID")))
                Else
                    JaunaStatusaIevade = True
                    Me.Text = "Jauna ziņa par VSAOI statusu darbiniekam:" & Frmdarbinieks.List1.SelectedItem.ToString
                    DateTimePickerNo.Value = Now
                    DateTimePickerLidz.Value = Now
                    ComboIeraksts.SetComboIerakstsID(ComboBox3, 0)
                End If
260:            rdr.Close()
270:
            End Using
        End Using

        'Pārbauda bloķēto periodu
        If Not JaunaStatusaIevade Then
            ' In edit mode, a ticked end date inside a blocked period disables saving altogether,
            ' not just this one check.
            Dim sarkans As Boolean = IrBloketsDatums(DateTimePickerLidz.Value)
            If sarkans And DateTimePickerLidz.Checked Then
                ToolStripMenuItem1.Enabled = False
            End If
        End If

9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "frmCitasIzmaksasJauns_Load", Erl, Err.Number, Err.Source, Err.Description) 'Apstrādā kļūdas
10030:  Err.Clear()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
10:     On Error GoTo ErrorHandler
        ' The order check applies only when the end date is ticked. For example, from 15.03 and to
        ' 01.03 ticked stops here; unticked, it passes and saves with 9999.
        If DateTimePickerNo.Value > DateTimePickerLidz.Value And DateTimePickerLidz.Checked Then
            MessageBox.Show("Datums 'No' nevar būt lielāks par datumu 'līdz'" & Environment.NewLine & "Mēginiet vēlreiz pareizi ievadīt šos datumus!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' The start date is always checked against blocked periods, whatever the end date's state.
        Dim sarkans As Boolean = IrBloketsDatums(DateTimePickerNo.Value)
        If sarkans Then
            MessageBox.Show("Datums 'No' iekļaujas bloķētā laika periodā un nevar saglabāt kā " & IIf(JaunaStatusaIevade, "jaunu", "labotu") & " ierakstu datubāzē!" & Environment.NewLine & "Mēginiet vēlreiz pareizi ievadīt šos datumus vai mainīt bloķēšanas periodu!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        sarkans = IrBloketsDatums(DateTimePickerLidz.Value)
        If sarkans And DateTimePickerLidz.Checked Then
            MessageBox.Show("Datums 'līdz' iekļaujas bloķētā laika periodā un nevar saglabāt kā " & IIf(JaunaStatusaIevade, "jaunu", "labotu") & " ierakstu datubāzē!" & Environment.NewLine & "Mēginiet vēlreiz pareizi ievadīt šos datumus vai mainīt bloķēšanas periodu!", WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
520:    Saglabat()
530:    If IrSaglabats Then Me.Close()
9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripMenuItem1_Click", Erl, Err.Number, Err.Source, Err.Description) 'Apstrādā kļūdas
10030:  Err.Clear()
    End Sub
End Class
