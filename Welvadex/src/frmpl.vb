''' <summary>
''' The fixed-asset card, opened from frmplsaraksts: uzstadijumi(ID) shows one PLsaraksts row and its
''' PLdati entries (PLdatikods: 0 note, 1 acquisition, 2 capital investment, 3 write-off, 4
''' revaluation, 5 liquidation value, 10 financial and 11 tax depreciation); Saglabāt writes the card
''' through AddPLsaraksts and the entries through AddPLdati, which refuses dates in a locked period.
''' </summary>
Public Class frmpl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo1 lists the groups, Combo2 the clients of Tips 0 plus the structural units (Tips 10) of
    ''' the first of them, and Combo3 the employees (Tips 3) after a "&lt;nav&gt;" item of ID 0.
    ''' Saraksts binds each list, so SelectedValue is the ID.
    ''' </summary>
    Friend WithEvents Combo1, Combo2, Combo3 As ComboBox
    ''' <summary>
    ''' In order, Text1 to Text6 hold the inventory number, card number, name, start document, and
    ''' the financial and tax depreciation rates. The last two must parse as numbers before the card
    ''' can be saved.
    ''' </summary>
    Friend WithEvents Text1, Text2, Text3, Text4, Text5, Text6 As TextBox
    Friend WithEvents DateTimePicker1 As DateTimePicker
    ''' <summary>
    ''' The grid is bound to Rindas. Because the loaded rows are accepted, only the user's edits
    ''' reach the save as Added, Modified or Deleted rows. An entry whose code is not in Operacijas
    ''' shows as the bare code.
    ''' </summary>
    Friend WithEvents Grid1 As DataGridView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1, ToolStripButton2 As ToolStripButton

    ''' <summary>The kinds of entry (PLdatikods), each written after its code.</summary>
    Friend Shared ReadOnly Operacijas() As String = {"0 piezīme", "1 iegāde", "2 kapitālie ieguldījumi", "3 norakstīšana", "4 pārvērtēšana", "5 likvidācijas vērtība", "10 finansu nolietojums", "11 nodokļu nolietojums"}

    ''' <summary>The card's PLdati entries as the grid edits them (Operacija is one of Operacijas); PLdatiID is -1 on a new row.</summary>
    Friend Rindas As DataTable
    ''' <summary>
    ''' This is the card shown. uzstadijumi sets it, and the save uses it both to write the card and
    ''' as the owner of each entry.
    ''' </summary>
    Private PLsarakstsID As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        ClientSize = New Size(700, 425)
        Dim Uzraksti() As String = {"Grupa:", "Struktūrvienība:", "Atbildīgais darbinieks:", "Inventāra nr.:", "Kartītes nr.:", "Nosaukums:", "Sākuma datums:", "Sākuma dokuments:", "Finansu nolietojums, %:", "Nodokļu nolietojums, %:"}
        Combo1 = New ComboBox With {.Name = "Combo1", .DropDownStyle = ComboBoxStyle.DropDownList}
        Combo2 = New ComboBox With {.Name = "Combo2", .DropDownStyle = ComboBoxStyle.DropDownList}
        Combo3 = New ComboBox With {.Name = "Combo3", .DropDownStyle = ComboBoxStyle.DropDownList}
        Text1 = New TextBox With {.Name = "Text1"} : Text2 = New TextBox With {.Name = "Text2"} : Text3 = New TextBox With {.Name = "Text3"}
        DateTimePicker1 = New DateTimePicker With {.Name = "DateTimePicker1", .Format = DateTimePickerFormat.Short}
        Text4 = New TextBox With {.Name = "Text4"} : Text5 = New TextBox With {.Name = "Text5"} : Text6 = New TextBox With {.Name = "Text6"}
        Dim Lauki() As Control = {Combo1, Combo2, Combo3, Text1, Text2, Text3, DateTimePicker1, Text4, Text5, Text6}
        For i As Integer = 0 To Lauki.Length - 1
            Controls.Add(New Label With {.Text = Uzraksti(i), .Location = New Point(8 + 345 * (i \ 5), 11 + 28 * (i Mod 5)), .Size = New Size(170, 20)})
            Lauki(i).SetBounds(180 + 345 * (i \ 5), 8 + 28 * (i Mod 5), 160, 23)
            Lauki(i).TabIndex = i
            Controls.Add(Lauki(i))
        Next
        Grid1 = New DataGridView With {.Name = "Grid1", .Location = New Point(8, 150), .Size = New Size(684, 240), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right,
            .AutoGenerateColumns = False, .AllowUserToAddRows = True, .AllowUserToDeleteRows = True, .TabIndex = 10}
        Grid1.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "PLdatidatums", .HeaderText = "Datums", .Width = 85, .DefaultCellStyle = New DataGridViewCellStyle With {.Format = "d"}})
        Dim Operacija As New DataGridViewComboBoxColumn With {.DataPropertyName = "Operacija", .HeaderText = "Operācija", .Width = 180}
        Operacija.Items.AddRange(Operacijas)
        Grid1.Columns.Add(Operacija)
        Grid1.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "PLsumplus", .HeaderText = "Palielinājums", .Width = 95})
        Grid1.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "PLsumminus", .HeaderText = "Samazinājums", .Width = 95})
        Grid1.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "PLpiezime", .HeaderText = "Piezīmes", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        ToolStripButton1 = New ToolStripButton("Saglabāt") With {.Name = "ToolStripButton1"}
        ToolStripButton2 = New ToolStripButton("Aizvērt") With {.Name = "ToolStripButton2"}
        ToolStrip1 = New ToolStrip With {.Name = "ToolStrip1", .Dock = DockStyle.Bottom}
        ToolStrip1.Items.AddRange({ToolStripButton1, ToolStripButton2})
        Controls.AddRange({Grid1, ToolStrip1})
        Font = New Font("Arial", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(186, Byte))
        Name = "frmpl"
        Text = "Pamatlīdzekļa kartīte"
    End Sub

    ''' <summary>Shows the card ID with its entries; the lists of groups, units and employees are read anew.</summary>
    Public Sub uzstadijumi(ByVal ID As Integer)
10:     On Error GoTo ErrorHandler
20:     PLsarakstsID = ID
30:     Saraksts(Combo1, "SELECT PLgrupaID, PLgrupakods, PLgrupanosaukums FROM PLgrupa ORDER BY PLgrupakods")
40:     Saraksts(Combo2, "SELECT KlientsID, Uzvards, Vards FROM Klients WHERE (Tips = 10 AND Tips1 = (SELECT MIN(KlientsID) FROM Klients WHERE Tips = 0)) OR Tips = 0 ORDER BY Tips, Uzvards, Vards")
50:     Saraksts(Combo3, "SELECT KlientsID, Uzvards, Vards FROM Klients WHERE Tips = 3 ORDER BY Uzvards, Vards", "<nav>")

100:    Dim Karte As DataRow = Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT * FROM PLsaraksts WHERE PLsarakstsID = @ID", {"@ID"}, {ID}).Rows(0)
110:    Combo1.SelectedValue = Karte("PLgrupaID")
120:    Combo2.SelectedValue = Karte("PLstrukturvienibaID")
130:    Combo3.SelectedValue = Karte("PLklientsID")
140:    Text1.Text = Karte("PLinvnr") : Text2.Text = Karte("PLkartnr") : Text3.Text = Karte("PLnosaukums")
150:    DateTimePicker1.Value = Karte("PLsakdatums")
160:    Text4.Text = Karte("PLsakdokuments") : Text5.Text = CDec(Karte("PLfinnoliet")).ToString("0.##") : Text6.Text = CDec(Karte("PLnodnoliet")).ToString("0.##")

200:    Rindas = New DataTable
210:    Rindas.Columns.Add("PLdatiID", GetType(Integer)).DefaultValue = -1
220:    Rindas.Columns.Add("PLdatidatums", GetType(Date)).DefaultValue = Today
230:    Rindas.Columns.Add("Operacija", GetType(String)).DefaultValue = Operacijas(1)
240:    Rindas.Columns.Add("PLsumplus", GetType(Decimal)).DefaultValue = 0D
250:    Rindas.Columns.Add("PLsumminus", GetType(Decimal)).DefaultValue = 0D
260:    Rindas.Columns.Add("PLpiezime", GetType(String)).DefaultValue = ""
270:    For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Me.Name, "SELECT PLdatiID, PLdatidatums, PLdatikods, PLsumplus, PLsumminus, PLpiezime FROM PLdati WHERE PLsarakstsID = @ID ORDER BY PLdatidatums, PLdatiID", {"@ID"}, {ID}).Rows
280:        Rindas.Rows.Add(r(0), r(1), If(Operacijas.FirstOrDefault(Function(o) Val(o) = r(2)), CStr(r(2))), r(3), r(4), r(5))
        Next
290:    Rindas.AcceptChanges()
300:    Grid1.DataSource = Rindas
9000:   Exit Sub
' Any error while loading lands here and is passed to Kluda with the failing line's label from
' Erl. That includes a missing PLsaraksts row, which fails when Rows(0) is read.
ErrorHandler:
9030:   Kluda(Me.Name, "uzstadijumi", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Fills a list with the rows of SQL (an ID and two texts), after a "none" item of ID 0 when Nav is given.</summary>
    Private Sub Saraksts(ByVal Combo As ComboBox, ByVal SQL As String, Optional ByVal Nav As String = Nothing)
        Dim t As New DataTable
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add("Teksts", GetType(String))
        ' The "none" item comes first with ID 0, so a card whose value is 0 selects it.
        If Nav IsNot Nothing Then t.Rows.Add(0, Nav)
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Me.Name, SQL).Rows
            ' The second and third columns are joined with a space and trimmed: a group "01" named
            ' "Ēkas" shows as "01 Ēkas", and an empty second text leaves no trailing space.
            t.Rows.Add(r(0), Trim(r(1) & " " & r(2)))
        Next
        ' The display and value members are set before the data source, so SelectedValue yields
        ' the ID column.
        Combo.DisplayMember = "Teksts"
        Combo.ValueMember = "ID"
        Combo.DataSource = t
    End Sub

    ''' <summary>
    ''' Saglabāt: the card, then its entries: deleted rows are removed (not in a locked period), new
    ''' and changed rows are written. The card is shown again as saved.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
10:     On Error GoTo ErrorHandler
20:     Dim FinNoliet, NodNoliet As Decimal
30:     If Not Decimal.TryParse(Text5.Text, FinNoliet) Or Not Decimal.TryParse(Text6.Text, NodNoliet) Then
40:         MessageBox.Show("Nolietojuma likmei jābūt skaitlim!", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
50:         Exit Sub
        End If
60:     Grid1.EndEdit()
70:     If AddPLsaraksts(PLsarakstsID, If(Combo1.SelectedValue, 0), If(Combo2.SelectedValue, 0), If(Combo3.SelectedValue, 0), Text1.Text, Text2.Text, Text3.Text, DateTimePicker1.Value, Text4.Text, FinNoliet, NodNoliet) = -1 Then Exit Sub

100:    For Each r As DataRow In Rindas.Rows
110:        Select Case r.RowState
                ' A deleted row can only be read through its Original version. Its removal is
                ' refused when that date lies in a locked period, and the row then comes back when
                ' the card is reloaded. Added and modified rows go to AddPLdati with the code that
                ' Val reads from Operacija's leading digits, so "10 finansu nolietojums" gives 10;
                ' a new row carries PLdatiID -1. A row added and then deleted before saving is no
                ' longer in Rindas and is never written.
                Case DataRowState.Deleted
120:                If IrBloketsDatums(CDate(r("PLdatidatums", DataRowVersion.Original))) Then
130:                    MessageBox.Show("Nav iespējams dzēst ierakstu noblokētā laika periodā.", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
140:                    DELrindaIDtabulaa(r("PLdatiID", DataRowVersion.Original), "PLdati")
                    End If
150:            Case DataRowState.Added, DataRowState.Modified
160:                AddPLdati(r("PLdatiID"), PLsarakstsID, r("PLdatidatums"), r("PLsumplus"), r("PLsumminus"), CInt(Val(r("Operacija"))), r("PLpiezime") & "")
            End Select
        Next
200:    uzstadijumi(PLsarakstsID)
9000:   Exit Sub
' Errors while saving are passed to Kluda, and the card is reloaded only when the whole loop has
' run. When AddPLsaraksts returns -1, none of the entries is written.
ErrorHandler:
9030:   Kluda(Me.Name, "ToolStripButton1_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Closes the card without calling the save.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
