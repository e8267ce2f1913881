Imports TenTec.Windows.iGridLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The chronological journal: the posted documents between DateTimePicker1 and DateTimePicker2 (an
''' unticked one sets no bound), of the client of Combo1, the kind of Combo3 and with the text of
''' TextBox1, one IGrid1 row a document and posting kind (journal column "5", VAT mode "6"), as
''' arhrono prints them. A row opens its document's screen; Command4 reverses it through Storno.
''' </summary>
Public Class frmhrono
    Inherits ZurnalaForma

    ''' <summary>Hronopaligs.Dokumentaveids of each Combo3 item (0: all).</summary>
    Private ReadOnly Veidi As Integer() = {0, IenemumuOrderis, IzdevumuOrderis, Rekins}
    ''' <summary>
    ''' The start bound defaults to 1 January of the current year. Because ShowCheckBox is set,
    ''' Atlasit uses a picker's date only while that picker is ticked.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True, .Value = New Date(Today.Year, 1, 1)}
    ''' <summary>
    ''' This is the end bound. Atlasit turns its date into an exclusive limit on the following day.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True}
    Friend WithEvents Combo1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents Combo3 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents Kopsumma As New Label
    Friend WithEvents Command3 As New Button With {.Text = "Atvērt"}
    Friend WithEvents Command4 As New Button With {.Text = "Stornēt"}

    Public Sub New()
        MyBase.New("Hronoloģiskais žurnāls", {"HronoID|Nr.|50", "1|Datums|75", "7|Dokuments|150", "Serija|Sērija|50", "Numurs|Numurs|60", "Pamatojums|Pamatojums|160",
                   "5|Saimn. d. ieņ./izdev.|160", "6|PVN režīms|160", "SummaValutaa|Summa|80", "Valuta|Valūta|50", "3|Klients|150", "Veids|Veids|40", "Kontets|Kontets|40"})
        ' The item order must match Veidi, because Atlasit looks up the document kind by
        ' SelectedIndex. Index 0 sets no kind filter.
        Combo3.Items.AddRange({"<visi>", "Kases ieņēmumu orderi", "Kases izdevumu orderi", "Rēķini"})
        Combo3.SelectedIndex = 0
        IGrid1.Cols("1").CellStyle.FormatString = "{0:dd.MM.yyyy}"
        IGrid1.Cols("SummaValutaa").CellStyle.FormatString = "{0:0.00}"
        ' Column 5 shows its values through the list from ZurnalaAilas(True), and the loop below
        ' adds the items of ZurnalaAilas(False) to that same list.
        IGrid1.Cols("5").CellStyle.DropDownControl = ZurnalaAilas(True)
        For Each v In ZurnalaAilas(False).Items
            DirectCast(IGrid1.Cols("5").CellStyle.DropDownControl, iGDropDownList).Items.Add(v)
        Next
        IGrid1.Cols("6").CellStyle.DropDownControl = PVNRezimi()
        ' Veids and Kontets stay hidden, but Command3 reads Veids to choose the document screen
        ' and Command4 reads Kontets to skip reversed documents.
        IGrid1.Cols("Veids").Visible = False
        IGrid1.Cols("Kontets").Visible = False
        Izkartot(Me, {"No:", DateTimePicker1, "Līdz:", DateTimePicker2, "Klients:", Combo1, "Dokumenti:", Combo3, "Teksts:", TextBox1, "Kopā:", Kopsumma},
                 {Command1, Command2, Command3, Command4}, IGrid1)
    End Sub

    ''' <summary>
    ''' This handles both Load and DropDown, so the client list is filled when the form opens and
    ''' read anew each time the list is dropped down.
    ''' </summary>
    Private Sub Combo1_DropDown(sender As Object, e As EventArgs) Handles MyBase.Load, Combo1.DropDown
        PilditKlientus(Combo1, True)
    End Sub

    ''' <summary>Reads the chosen documents into IGrid1, by date, and their total into Kopsumma.</summary>
    Friend Overrides Sub Atlasit()
        ' Nosacijumi collects AND clauses, while Vardi and Vertibas hold the matching parameter
        ' names and values in the same order, so the filter values reach the query only as
        ' parameters.
        Dim Nosacijumi As String = "", Vardi As New List(Of String), Vertibas As New List(Of Object)
        Dim Pievienot = Sub(Nosacijums As String, Vards As String, Vertiba As Object)
                            Nosacijumi &= " AND " & Nosacijums
                            Vardi.Add(Vards)
                            Vertibas.Add(Vertiba)
                        End Sub
        If DateTimePicker1.Checked Then Pievienot("DokDatums >= @No", "@No", DateTimePicker1.Value.Date)
        ' Adding one day and comparing with < keeps the whole end day: an end of 31.03 gives
        ' DokDatums < 01.04, which still includes documents stamped later on 31.03.
        If DateTimePicker2.Checked Then Pievienot("DokDatums < @Lidz", "@Lidz", DateTimePicker2.Value.Date.AddDays(1))
        ' Item data 0 sets no client filter; any other value is the KlientsID to match.
        If VB6.GetItemData(Combo1, Combo1.SelectedIndex) <> 0 Then Pievienot("DokKlientsID = @Klients", "@Klients", VB6.GetItemData(Combo1, Combo1.SelectedIndex))
        If Combo3.SelectedIndex > 0 Then Pievienot("Dokumentaveids = @Veids", "@Veids", Veidi(Combo3.SelectedIndex))
        ' One parameter serves all five LIKE tests, and wrapping the text in % makes it a
        ' substring match, so "ab" finds "Kabinets".
        If TextBox1.Text <> "" Then Pievienot("(Pamatojums LIKE @Teksts OR DokNosaukums LIKE @Teksts OR DokNumurs LIKE @Teksts OR Uzvards LIKE @Teksts OR Vards LIKE @Teksts)", "@Teksts", "%" & TextBox1.Text & "%")
        ' Kolonnas is used both in the SELECT and in the GROUP BY, so the SUM adds SummaValutaa
        ' per document and per IenemIzdevTips/PVNRezims pair, and a document with two journal
        ' columns gives two rows. The inner join drops documents whose client row is missing,
        ' while the left joins keep documents that have no Hronopaligs or HronoGram rows.
        Const Kolonnas As String = "Hrono.HronoID, DokDatums, DokNosaukums, DokSerija, DokNumurs, Pamatojums, Valuta, Kontets, Uzvards, Vards, Dokumentaveids, IenemIzdevTips, PVNRezims"
        Dim Summa As Decimal = 0
        ' Grid updates are suspended while the grid is cleared and refilled, and resumed after the
        ' loop.
        IGrid1.BeginUpdate()
        IGrid1.Rows.Clear()
        For Each r As DataRow In Zalktis_DAL.DAL.GetDataTable(Name, "SELECT " & Kolonnas & ", SUM(SummaValutaa) AS SummaValutaa FROM Hrono INNER JOIN Klients ON DokKlientsID = KlientsID " &
                "LEFT JOIN Hronopaligs ON Hrono.HronoID = Hronopaligs.HronoID LEFT JOIN HronoGram ON Hrono.HronoID = HronoGram.HronoID WHERE 1 = 1" & Nosacijumi &
                " GROUP BY " & Kolonnas & " ORDER BY DokDatums, Hrono.HronoID, IenemIzdevTips, PVNRezims", Vardi.ToArray(), Vertibas.ToArray()).Rows
            Dim Rinda As iGRow = IGrid1.Rows.Add()
            ' Each pair is written as grid key|data column, and these values are copied across
            ' unchanged.
            For Each k In {"HronoID|HronoID", "1|DokDatums", "5|IenemIzdevTips", "6|PVNRezims", "Veids|Dokumentaveids", "Kontets|Kontets"}
                Rinda.Cells(k.Split("|"c)(0)).Value = r(k.Split("|"c)(1))
            Next
            ' Appending "" turns a DBNull text column into an empty string.
            For Each k In {"Serija|DokSerija", "Numurs|DokNumurs", "Pamatojums|Pamatojums", "Valuta|Valuta"}
                Rinda.Cells(k.Split("|"c)(0)).Value = r(k.Split("|"c)(1)) & ""
            Next
            ' Kontets 2 marks a reversed document, so its name gets the note and Command4 refuses
            ' it.
            Rinda.Cells("7").Value = r("DokNosaukums") & If(r("Kontets") = 2, " (stornēts)", "")
            ' Trim removes the space left over when one of the two names is empty.
            Rinda.Cells("3").Value = Trim(r("Uzvards") & " " & r("Vards"))
            Rinda.Cells("SummaValutaa").Value = Skaitlis(r("SummaValutaa"))
            ' The total adds every row's amount as shown, across all currencies and kinds.
            Summa += Rinda.Cells("SummaValutaa").Value
        Next
        IGrid1.EndUpdate()
        Kopsumma.Text = Summa.ToString("0.00")
    End Sub

    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        Return New arhrono
    End Function

    ''' <summary>Shows the current row's document on its own screen.</summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click, IGrid1.DoubleClick
        ' A double click on the grid also comes here; without a current row nothing happens.
        If IGrid1.CurRow Is Nothing Then Return
        Dim frm As DokumentaForma
        ' The hidden Veids cell picks the document screen; any other kind returns without opening
        ' anything.
        Select Case Skaitlis(IGrid1.CurRow.Cells("Veids").Value)
            Case IenemumuOrderis : frm = frmienemieraksts
            Case IzdevumuOrderis : frm = frmizdevieraksts
            Case Rekins : frm = frmrekins
            Case Else : Return
        End Select
        ' The screen is loaded with the row's HronoID before it is shown.
        frm.Atvert(IGrid1.CurRow.Cells("HronoID").Value)
        ParaditF(frm)
    End Sub

    ''' <summary>Asks, then reverses the current row's document through Storno.</summary>
    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles Command4.Click
        ' Nothing is done without a current row, or for a document already reversed (Kontets 2).
        If IGrid1.CurRow Is Nothing OrElse IGrid1.CurRow.Cells("Kontets").Value = 2 Then Return
        If MessageBox.Show("Stornēt šo dokumentu?", "Welvadex", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
        Storno(IGrid1.CurRow.Cells("HronoID").Value)
        ' The list is read again so the reversal appears with its note.
        Atlasit()
    End Sub
End Class
