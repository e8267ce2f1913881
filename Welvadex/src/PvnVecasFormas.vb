Imports TenTec.Windows.iGridLib

''' <summary>
''' What the forms of the older VAT declarations share, exactly as their prints read them:
''' the year (ComboBox1) and the period (ComboBox2: months, then quarters and half-years, as the
''' prints read SelectedIndex), the rows in IGrid1, and a button a print, which runs the report on
''' the form's entries and shows it in PrePrintForm. The user enters the values; the form keeps no
''' rules of its own.
''' </summary>
Friend MustInherit Class PvnVecaForma
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As New ComboBox With {.Width = 70}
    Friend WithEvents ComboBox2 As New ComboBox With {.Width = 110, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents IGrid1 As New iGrid With {.Dock = DockStyle.Fill}
    ''' <summary>The print buttons, in the order of the reports given.</summary>
    Friend ReadOnly Drukat As New List(Of Button)
    Protected ReadOnly Josla As FlowLayoutPanel

    Protected Sub New(ByVal Virsraksts As String, ByVal Periodi As Integer, ParamArray Atskaites() As (Teksts As String, Jauna As Func(Of GrapeCity.ActiveReports.SectionReport)))
        Text = Virsraksts
        ClientSize = New Size(900, 600)
        For Gads As Integer = 2005 To Now.Year
            ComboBox1.Items.Add(CStr(Gads))
        Next
        ComboBox1.Text = CStr(Now.Year)
        ComboBox2.Items.AddRange({"Janvāris", "Februāris", "Marts", "Aprīlis", "Maijs", "Jūnijs", "Jūlijs", "Augusts", "Septembris", "Oktobris", "Novembris", "Decembris",
                                  "1.ceturksnis", "2.ceturksnis", "3.ceturksnis", "4.ceturksnis", "1.pusgads", "2.pusgads"}.Take(Periodi).ToArray())
        ComboBox2.SelectedIndex = Now.Month - 1
        Josla = PvnJosla(New Label With {.Text = "Periods:", .AutoSize = True}, ComboBox1, ComboBox2)
        For Each Atskaite In Atskaites
            Dim Jauna = Atskaite.Jauna
            Dim Poga As New Button With {.Text = Atskaite.Teksts, .AutoSize = True}
            AddHandler Poga.Click, Sub() Dokumenti.Drukat(Jauna())
            Drukat.Add(Poga)
        Next
        Josla.Controls.AddRange(Drukat.ToArray())
        Controls.AddRange({IGrid1, Josla})
    End Sub

    ''' <summary>The grid's columns: key, heading and, for an amount or a date, its type (shown with two decimals or as a date).</summary>
    Protected Sub Kolonnas(ParamArray Kolonnas() As (Key As String, Teksts As String, Tips As Type))
        For Each Kolonna In Kolonnas
            IGrid1.Cols.Add(Kolonna.Key, Kolonna.Teksts)
            If Kolonna.Tips IsNot Nothing Then
                IGrid1.Cols(Kolonna.Key).CellStyle.ValueType = Kolonna.Tips
                IGrid1.Cols(Kolonna.Key).CellStyle.FormatString = If(Kolonna.Tips Is GetType(Decimal), "{0:0.00}", "{0:dd.MM.yyyy}")
            End If
        Next
    End Sub
End Class

''' <summary>
''' A PVN1 or PVN2 annex: its rows in IGrid1, added and deleted by hand or calculated (Command1) by
''' the VAT return 2018–2022, which computes the same annex: the return opens beside the form for the same period,
''' calculates, and its annex rows are copied in, column by column in order; then it closes.
''' </summary>
Friend MustInherit Class PvnPielikumaForma
    Inherits PvnVecaForma

    Friend WithEvents Command1 As New Button With {.Text = "Aprēķināt", .AutoSize = True}
    Friend WithEvents Command2 As New Button With {.Text = "Pievienot", .AutoSize = True}
    Friend WithEvents Command3 As New Button With {.Text = "Dzēst", .AutoSize = True}
    Private ReadOnly Pielikums As Func(Of VatInputForm, iGrid)

    Protected Sub New(ByVal Virsraksts As String, ByVal Periodi As Integer, ByVal Atskaite As Func(Of GrapeCity.ActiveReports.SectionReport), ByVal Pielikums As Func(Of VatInputForm, iGrid))
        MyBase.New(Virsraksts, Periodi, ("Drukāt", Atskaite))
        Me.Pielikums = Pielikums
        Josla.Controls.AddRange({Command1, Command2, Command3})
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        Dim Deklaracija As New VatInputForm With {.MdiParent = MdiParent}
        Deklaracija.Show()
        Try
            Deklaracija.ComboBox1.Text = ComboBox1.Text
            Deklaracija.ComboBox2.SelectedIndex = ComboBox2.SelectedIndex
            Deklaracija.ToolStripButton4.PerformClick()
            IGrid1.Rows.Clear()
            For Each Rinda As iGRow In Pielikums(Deklaracija).Rows
                Dim Jauna As iGRow = IGrid1.Rows.Add()
                For k As Integer = 0 To IGrid1.Cols.Count - 1
                    Jauna.Cells(k).Value = Rinda.Cells(k).Value
                Next
            Next
        Finally
            Deklaracija.Close()
        End Try
    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click
        IGrid1.CurRow = IGrid1.Rows.Add()
    End Sub

    Private Sub Command3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command3.Click
        If IGrid1.CurRow IsNot Nothing Then IGrid1.Rows.Remove(IGrid1.CurRow)
    End Sub
End Class

''' <summary>
''' A declaration: its rows in IGrid1 (the text, then the code and the value of columns 2, 4 and 6
''' as the prints read them), the refund of the overpaid tax to an account (CheckBox2, the sum
''' TextBox1, the account TextBox2 printed a character a box) and the responsible person (position
''' TextBox3, signature TextBox4, name TextBox5, phone TextBox6).
''' </summary>
Friend MustInherit Class PvnDeklaracijasForma
    Inherits PvnVecaForma

    Friend WithEvents CheckBox2 As New CheckBox With {.Text = "Pārmaksāto nodokli pārskaitīt uz kontu", .AutoSize = True}
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents TextBox2 As New TextBox With {.Width = 200}
    Friend WithEvents TextBox3 As New TextBox With {.Width = 150}
    Friend WithEvents TextBox4 As New TextBox With {.Width = 150}
    Friend WithEvents TextBox5 As New TextBox With {.Width = 150}
    Friend WithEvents TextBox6 As New TextBox
    Protected ReadOnly Lauki As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 100}

    Protected Sub New(ByVal Virsraksts As String, ByVal Rindas As List(Of (Kods As String, Teksts As String, Kolonna As Integer)), ParamArray Atskaites() As (Teksts As String, Jauna As Func(Of GrapeCity.ActiveReports.SectionReport)))
        MyBase.New(Virsraksts, 18, Atskaites)
        Kolonnas(("0", "Rādītājs", Nothing), ("1", "", Nothing), ("2", "Summa", GetType(Decimal)), ("3", "", Nothing), ("4", "Priekšnodoklis", GetType(Decimal)), ("5", "", Nothing), ("6", "PVN", GetType(Decimal)))
        For Each Kolonna In {"0", "1", "3", "5"}
            IGrid1.Cols(Kolonna).CellStyle.ReadOnly = iGBool.True
        Next
        For Each Rinda In Rindas
            Dim Jauna As iGRow = IGrid1.Rows.Add()
            Jauna.Cells(0).Value = Rinda.Teksts
            Dim Kodi = Rinda.Kods.Split("/"c)
            For k As Integer = 0 To Kodi.Length - 1
                Jauna.Cells(If(Rinda.Kolonna = 46, 3 + 2 * k, Rinda.Kolonna - 1)).Value = Kodi(k).Trim()
            Next
        Next
        IGrid1.Cols("0").Width = 420
        Lauki.Controls.AddRange({CheckBox2, Uzraksts("Summa:"), TextBox1, Uzraksts("Konts:"), TextBox2, Uzraksts("Amats:"), TextBox3,
                                 Uzraksts("Paraksts:"), TextBox4, Uzraksts("Vārds, uzvārds:"), TextBox5, Uzraksts("Tālrunis:"), TextBox6})
        Controls.Add(Lauki)
    End Sub

    Protected Shared Function Uzraksts(ByVal Teksts As String) As Label
        Return New Label With {.Text = Teksts, .AutoSize = True}
    End Function
End Class

''' <summary>
''' The VAT declaration (frmpvn05) with the overpaid tax directed to other taxes (CheckBox1 and the
''' tax, code and sum of up to six taxes in IGrid2) and the date of the declaration; printed on the
''' declaration form (LabelGridReport) or with the directed tax (LabelReport).
''' </summary>
Friend Class frmpvn05
    Inherits PvnDeklaracijasForma

    Friend WithEvents CheckBox1 As New CheckBox With {.Text = "Pārmaksāto nodokli novirzīt citu nodokļu maksājumiem", .AutoSize = True}
    Friend WithEvents IGrid2 As New iGrid With {.Width = 500, .Height = 150}
    Friend WithEvents DateTimePicker2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}

    Public Sub New()
        MyBase.New("PVN deklarācija", PvnDeklaracijasRindas(False, True), ("Drukāt", Function() New LabelGridReport), ("Drukāt ar novirzīto pārmaksu", Function() New LabelReport))
        For Each Kolonna In {"Nodoklis", "Kods", "Summa"}
            IGrid2.Cols.Add(Kolonna, Kolonna)
        Next
        IGrid2.Rows.Count = 6
        Lauki.Height = 280
        Lauki.Controls.AddRange({Uzraksts("Datums:"), DateTimePicker2, CheckBox1, IGrid2})
    End Sub
End Class

''' <summary>The VAT declaration with row 41¹ (frmpvn06) and the overpaid tax of earlier periods (TextBox7).</summary>
Friend Class frmpvn06
    Inherits PvnDeklaracijasForma

    Friend WithEvents TextBox7 As New TextBox

    Public Sub New()
        MyBase.New("PVN deklarācija (ar 41¹ rindu)", PvnDeklaracijasRindas(True, False), ("Drukāt", Function() New LabelLayoutReport))
        Lauki.Controls.AddRange({Uzraksts("Iepriekšējos periodos pārmaksātā nodokļa summa:"), TextBox7})
    End Sub
End Class

''' <summary>PVN1 part I, purchases at home, as printed by DataSectionReport4.</summary>
Friend Class frmpvn35
    Inherits PvnPielikumaForma

    Public Sub New()
        MyBase.New("PVN1 I daļa", 18, Function() New DataSectionReport4, Function(d) d.IGridPVN1I)
        Kolonnas(("1", "Darījuma partneris", Nothing), ("2", "PVN numurs", Nothing), ("3", "Darījuma veids", Nothing), ("4", "Vērtība bez PVN", GetType(Decimal)),
                 ("5", "PVN", GetType(Decimal)), ("6", "Dok.veids", Nothing), ("7", "Numurs", Nothing), ("8", "Datums", GetType(Date)))
    End Sub
End Class

''' <summary>PVN1 part I, purchases at home, as printed by DataReport.</summary>
Friend Class frmpvn35_1
    Inherits PvnPielikumaForma

    Public Sub New()
        MyBase.New("PVN1 I daļa", 18, Function() New DataReport, Function(d) d.IGridPVN1I)
        Kolonnas(("DarPartneris", "Darījuma partneris", Nothing), ("PVNnumurs", "PVN numurs", Nothing), ("DarVeids", "Darījuma veids", Nothing), ("Summa", "Vērtība bez PVN", GetType(Decimal)),
                 ("PVN", "PVN", GetType(Decimal)), ("DokVeids", "Dok.veids", Nothing), ("DokNumurs", "Numurs", Nothing), ("DokDatums", "Datums", GetType(Date)))
    End Sub
End Class

''' <summary>PVN1 part II, goods and services received from EU states.</summary>
Friend Class frmpvn36
    Inherits PvnPielikumaForma

    Public Sub New()
        MyBase.New("PVN1 II daļa", 18, Function() New DataSectionReport5, Function(d) d.PvnSummaryGrid)
        Kolonnas(("1", "Darījuma partneris", Nothing), ("2", "PVN numurs", Nothing), ("3", "K*", Nothing), ("4", "Vērtība", GetType(Decimal)), ("5", "PVN", GetType(Decimal)),
                 ("6", "Summa valūtā", GetType(Decimal)), ("7", "Val.kods", Nothing), ("8", "Numurs", Nothing), ("9", "Datums", GetType(Date)))
    End Sub
End Class

''' <summary>PVN1 part III, sales at home, as printed by SummaryReport.</summary>
Friend Class frmpvn37
    Inherits PvnPielikumaForma

    Public Sub New()
        MyBase.New("PVN1 III daļa", 18, Function() New SummaryReport, Function(d) d.VatGrid)
        Kolonnas(("1", "Darījuma partneris", Nothing), ("2", "PVN numurs", Nothing), ("3", "PVN dekl.r.nr.", Nothing), ("4", "Vērtība bez PVN", GetType(Decimal)),
                 ("5", "PVN", GetType(Decimal)), ("6", "Dok.veids", Nothing), ("7", "Numurs", Nothing), ("8", "Datums", GetType(Date)))
    End Sub
End Class

''' <summary>PVN1 part III, sales at home, as printed by DataSectionReport6.</summary>
Friend Class frmpvn37_1
    Inherits PvnPielikumaForma

    Public Sub New()
        MyBase.New("PVN1 III daļa", 18, Function() New DataSectionReport6, Function(d) d.VatGrid)
        Kolonnas(("DarPartneris", "Darījuma partneris", Nothing), ("PVNnumurs", "PVN numurs", Nothing), ("PVNdeklnr", "PVN dekl.r.nr.", Nothing), ("Summa", "Vērtība bez PVN", GetType(Decimal)),
                 ("PVN", "PVN", GetType(Decimal)), ("DokVeids", "Dok.veids", Nothing), ("DokNumurs", "Numurs", Nothing), ("DokDatums", "Datums", GetType(Date)))
    End Sub
End Class

''' <summary>PVN2, supplies of goods and services in the EU territory, of a month.</summary>
Friend Class frmpvn2v01
    Inherits PvnPielikumaForma

    Public Sub New()
        MyBase.New("PVN2", 12, Function() New EuSupplyReportResources, Function(d) d.IGridPVN2)
        Kolonnas(("Klients", "Klients", Nothing), ("ValstsKods", "Valsts kods", Nothing), ("PvnNr", "Darījuma partnera PVN reģ.numurs", Nothing),
                 ("Summa", "Preču piegādes vai pakalpojumu summa", GetType(Decimal)), ("K", "K", Nothing))
    End Sub
End Class
