Imports TenTec.Windows.iGridLib

''' <summary>
''' The payroll screen. IGrid2 lists the pay lists (column 0 AlgassarakstsID) and IGrid1 the rows of
''' the chosen one; IGrid4 the employees (KlientsID, name, personal code) and IGrid5 the years; the
''' payroll prints read those selections, and DateTimePicker1/2 as the period of the employee-status
''' prints.
''' </summary>
Friend Class frmalguatskaites

    ''' <summary>What each row's sums are made of, as the payroll prints add them.</summary>
    Private Const Bruto As String = "Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen"
    Private Const Izmaksa As String = Bruto & " - Socnem - IIN - Iempensijuf - Atvilkumi - Avanss"

    Private Sub frmalguatskaites_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
20:     DateTimePicker1.Value = DateSerial(Now.Year, Now.Month, 1)
30:     DateTimePicker2.Value = Now
40:     DateTimePicker3.Value = DateSerial(Now.Year, Now.Month, 1)
50:     DateTimePicker4.Value = DateSerial(Now.Year, Now.Month + 1, 10)
60:     Aizpildit(IGrid4, "SELECT KlientsID, Uzvards + ' ' + Vards AS Darbinieks, NMR FROM Klients WHERE Tips = 3 ORDER BY Uzvards, Vards", Nothing, "ID", "Darbinieks", "Personas kods")
70:     ParaditSarakstus()
9000:   Exit Sub
ErrorHandler:
9030:   Kluda(Me.Name, "frmalguatskaites_Load", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Fills a grid with a query's rows under the given headers and makes its first row current.</summary>
    Private Sub Aizpildit(ByVal Grid As iGrid, ByVal Sql As String, ByVal AlgassarakstsID As Object, ByVal ParamArray Virsraksti() As String)
        Grid.FillWithData(Zalktis_DAL.DAL.GetDataTable(Name, Sql, {"@AlgassarakstsID"}, {AlgassarakstsID}).CreateDataReader(), False)
        For i = 0 To Virsraksti.Length - 1
            Grid.Cols(i).Text = Virsraksti(i)
        Next
        Grid.Cols.AutoWidth()
        If Grid.Rows.Count > 0 Then Grid.CurRow = Grid.Rows(0)
    End Sub

    ''' <summary>
    ''' The pay lists, newest first, and the years they fall in; the rows of list ID show, or of the
    ''' newest.
    ''' </summary>
    Private Sub ParaditSarakstus(Optional ByVal ID As Integer = 0)
        Aizpildit(IGrid2, "SELECT AlgassarakstsID, Numurs, AprMenesis, IzmMenesis, Komentari FROM Algassaraksts ORDER BY AprMenesis DESC, AlgassarakstsID DESC", Nothing,
                  "ID", "Numurs", "Aprēķina mēnesis", "Izmaksas datums", "Komentāri")
        For Each Rinda As iGRow In IGrid2.Rows
            If CInt(Rinda.Cells(0).Value) = ID Then IGrid2.CurRow = Rinda
        Next
        IGrid2.Cols(2).CellStyle.FormatString = "{0:MM.yyyy}"
        IGrid2.Cols(3).CellStyle.FormatString = "{0:dd.MM.yyyy}"
        Aizpildit(IGrid5, "SELECT DISTINCT YEAR(AprMenesis) AS Gads FROM Algassaraksts ORDER BY Gads DESC", Nothing, "Gads")
        ParaditAlgas()
    End Sub

    ''' <summary>The rows of the current pay list, with the gross pay, VSAOI, IIN and net pay.</summary>
    Private Sub ParaditAlgas()
        Aizpildit(IGrid1, "SELECT AlgaID, Vards + ' ' + Uzvards AS Darbinieks, Faktdiena, Plandiena, Faktstunda, " & Bruto & " AS Bruto, Socnem, Socdev, IIN, " & Izmaksa & " AS Izmaksa " &
                  "FROM Alga, Klients WHERE Alga.KlientsID = Klients.KlientsID AND AlgassarakstsID = @AlgassarakstsID ORDER BY AlgaID",
                  If(IGrid2.CurRow Is Nothing, -1, IGrid2.CurRow.Cells(0).Value),
                  "ID", "Darbinieks", "Nostr. dienas", "Plānotās dienas", "Nostr. stundas", "Bruto", "VSAOI darba ņēmēja", "VSAOI darba devēja", "IIN", "Izmaksa")
        For i = 5 To 9
            IGrid1.Cols(i).CellStyle.FormatString = "{0:0.00}"
        Next
    End Sub

    Private Sub IGrid2_CellMouseDown(ByVal sender As Object, ByVal e As iGCellMouseDownEventArgs) Handles IGrid2.CellMouseDown
        IGrid2.CurRow = IGrid2.Rows(e.RowIndex)
        ParaditAlgas()
    End Sub

    ''' <summary>
    ''' A new pay list for the month of DateTimePicker3, paid out on DateTimePicker4's date, with the
    ''' month's working days; it becomes the current list. AddAlgassaraksts refuses a month in the
    ''' closed period.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
10:     On Error GoTo ErrorHandler
20:     Dim ID As Integer = 0
30:     ID = AddAlgassaraksts(Me.Name, ID, Text1.Text, DarbaDienas(DateTimePicker3.Value), Text2.Text, DateTimePicker3.Value, DateTimePicker4.Value)
40:     If ID <> -1 Then ParaditSarakstus(ID)
9000:   Exit Sub
ErrorHandler:
9030:   Kluda(Me.Name, "Command1_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Calculates the current pay list: the list is saved again (AddAlgassaraksts refuses it in the
    ''' closed period), then one row is made for each employee with a monthly salary or an hourly
    ''' rate, over the row that the list already holds for that employee.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click
10:     On Error GoTo ErrorHandler
20:     If IGrid2.CurRow Is Nothing Then Exit Sub
30:     Dim SarakstsID As Integer = CInt(IGrid2.CurRow.Cells(0).Value)
40:     Dim AprMenesis As Date = CDate(IGrid2.CurRow.Cells(2).Value)
50:     If AddAlgassaraksts(Me.Name, SarakstsID, CStr(IGrid2.CurRow.Cells(1).Value), DarbaDienas(AprMenesis), CStr(IGrid2.CurRow.Cells(4).Value), AprMenesis, CDate(IGrid2.CurRow.Cells(3).Value)) = -1 Then Exit Sub
100:    For Each Rinda As iGRow In IGrid4.Rows
110:        Dim a As TabulaAlga = AprekinatAlgu(CInt(Rinda.Cells(0).Value), AprMenesis)
120:        If a.Planalgasdiena = 0 And a.Planalgasstunda = 0 Then Continue For
130:        a.AlgaID = CInt(Zalktis_DAL.DAL.SelectScalar(Me.Name, "SELECT COALESCE(MIN(AlgaID), 0) FROM Alga WHERE AlgassarakstsID = @S AND KlientsID = @K", {"@S", "@K"}, {SarakstsID, a.KlientsID}))
150:        AddAlga(Me.Name, a.AlgaID, SarakstsID, a.KlientsID, a.Faktdiena, a.Plandiena, a.Faktalgasdiena, a.Planalgasdiena, a.Faktstunda, a.Faktalgasstunda, a.Planalgasstunda,
                    a.Piemaksa, a.Piemaksanakts, a.Piemaksavirsst, a.Atvalin, a.Slimiba, a.Neapliekmin, a.Neapliekinval, a.neapliekapg, a.Socnemlikme, a.Socdevlikme, a.Socnem, a.Socdev,
                    a.Iin, a.Atvilkumi, a.Avanss, a.Neapliekien, a.Iinlikme, a.Neapliekpolrep, a.Neaplieknacpretkd, a.Attaisnotieizdev, a.Iempensijuf, a.Neapliekiempensijuf,
                    a.Citiienakumi, a.IriesniegatAlgasGramatina, a.IriesniegtsIesniegumsAtbrNo20, True)
        Next
200:    ParaditAlgas()
9000:   Exit Sub
ErrorHandler:
9030:   Kluda(Me.Name, "Command2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>The month's days that AlguLikmes.SarkanaDiena leaves as working days.</summary>
    Friend Shared Function DarbaDienas(ByVal Menesis As Date) As Integer
        Dim Dienas As Integer = 0
        For d = 1 To Date.DaysInMonth(Menesis.Year, Menesis.Month)
            If Not AlguLikmes.SarkanaDiena(Menesis, d) Then Dienas += 1
        Next
        Return Dienas
    End Function

    ''' <summary>
    ''' One employee's pay for the month of AprMenesis, from what the program holds:
    ''' - the planned days are the month's working days (DarbaDienas), 8 hours each; the worked
    '''   days and hours come from the hours row (Numurs 0) of the month's timesheets where there is
    '''   one, else the planned ones stand;
    ''' - a monthly salary (10011, ×100) is paid for the worked share of the planned days, else the
    '''   hourly rate (10012, ×10000) for the hours;
    ''' - with a tax book submitted, the non-taxable minimum and the allowance for each dependant
    '''   (10032) of AlguLikmes are taken off before IIN; the application of 10035 is noted;
    ''' - VSAOI at the rates of the employee's status, IIN at the year's rate, each rounded to cents.
    ''' </summary>
    Friend Shared Function AprekinatAlgu(ByVal KlientsID As Integer, ByVal AprMenesis As Date) As TabulaAlga
        Dim a As New TabulaAlga With {.KlientsID = KlientsID}
        Dim Alga As Decimal = CDec(Val(GetTekstsnoTabulasKlientaNotikums(KlientsID, 10011))) / 100
        Dim Likme As Decimal = CDec(Val(GetTekstsnoTabulasKlientaNotikums(KlientsID, 10012))) / 10000
        Dim Dienas As Integer = Date.DaysInMonth(AprMenesis.Year, AprMenesis.Month)
        a.Plandiena = DarbaDienas(AprMenesis)
        a.Faktdiena = a.Plandiena
        a.Faktstunda = a.Plandiena * 8
        Dim Tabeles As DataTable = Zalktis_DAL.DAL.GetDataTable("frmalguatskaites", "SELECT Darbatabele.* FROM Darbatabele INNER JOIN Darbatabelessaraksts ON Darbatabelessaraksts.DarbatabelessarakstsID = Darbatabele.DarbatabelessarakstsID " &
            "WHERE Darbatabele.Numurs = '0' AND KlientsID = @KlientsID AND AprMenesis >= @No AND AprMenesis < @Lidz",
            {"@KlientsID", "@No", "@Lidz"}, {KlientsID, DateSerial(AprMenesis.Year, AprMenesis.Month, 1), DateSerial(AprMenesis.Year, AprMenesis.Month + 1, 1)})
        If Tabeles.Rows.Count > 0 Then a.Faktdiena = 0 : a.Faktstunda = 0
        For Each r As DataRow In Tabeles.Rows
            For d = 1 To Dienas
                Dim Stundas As String = CStr(r("D" & d))
                If IsNumeric(Stundas) AndAlso CDec(Stundas) > 0 Then a.Faktdiena += 1 : a.Faktstunda += CDec(Stundas)
            Next
        Next
        If Alga > 0 Then
            a.Planalgasdiena = Alga
            a.Faktalgasdiena = If(a.Plandiena = 0, 0, Apalot(Alga * a.Faktdiena / a.Plandiena))
            a.Faktstunda = 0
        Else
            a.Planalgasstunda = Apalot(Likme * a.Plandiena * 8)
            a.Faktalgasstunda = Apalot(Likme * a.Faktstunda)
            a.Faktdiena = 0
        End If

        a.IriesniegatAlgasGramatina = AlguLikmes.IrIesniegtaAlgasNodGrāmatiņa(AprMenesis, KlientsID)
        a.IriesniegtsIesniegumsAtbrNo20 = Val(GetTekstsnoTabulasKlientaNotikums(KlientsID, 10035)) = 1
        If a.IriesniegatAlgasGramatina Then
            a.Neapliekmin = AlguLikmes.IegūtNeapliekmin(AprMenesis, KlientsID)
            a.neapliekapg = AlguLikmes.IegūtNeapliekapg(AprMenesis) * CDec(Val(GetTekstsnoTabulasKlientaNotikums(KlientsID, 10032)))
        End If

        Dim VSAOI As AlguLikmes.VSAOILikmjuKomplekts = AlguLikmes.IegūtVSAOIlikmes(AprMenesis, KlientsID)
        Dim Ienakumi As Decimal = a.Faktalgasdiena + a.Faktalgasstunda
        a.Socnemlikme = VSAOI.VSAOIDarbaŅēmējaAktuālāLikme
        a.Socdevlikme = VSAOI.VSAOIDarbaDevējaAktuālāLikme
        a.Socnem = Apalot(Ienakumi * a.Socnemlikme / 100)
        a.Socdev = Apalot(Ienakumi * a.Socdevlikme / 100)
        a.Iinlikme = AlguLikmes.IegūtIINlikmi(AprMenesis)
        a.Iin = Apalot(Math.Max(0, Ienakumi - a.Socnem - a.Neapliekmin - a.neapliekapg) * a.Iinlikme / 100)
        Return a
    End Function

    ''' <summary>Runs a payroll print for the selection it reads and shows it in the preview.</summary>
    Private Sub Drukat(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport)
10:     On Error GoTo ErrorHandler
20:     Windows.Forms.Cursor.Current = Cursors.WaitCursor
100:    Dokumenti.Drukat(Atskaite)
150:    Windows.Forms.Cursor.Current = Cursors.Default
9000:   Exit Sub
ErrorHandler:
9020:   Windows.Forms.Cursor.Current = Cursors.Default
9030:   Kluda(Me.Name, "Drukat " & Atskaite.Name, Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>Command3 to Command10: the payroll prints, in the order of their buttons.</summary>
    Private Sub Command3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command3.Click, Command4.Click, Command5.Click, Command6.Click, Command7.Click, Command8.Click, Command9.Click, Command10.Click
        Select Case True
            Case sender Is Command3 : Drukat(New aralgusaraksts)
            Case sender Is Command4 : Drukat(New aralgusaraksts1)
            Case sender Is Command5 : Drukat(New aralgusaraksts5)
            Case sender Is Command6 : Drukat(New aralgusaraksts6)
            Case sender Is Command7 : Drukat(New aralgusaraksts7)
            Case sender Is Command8 : Drukat(New aralgusaraksts71)
            Case sender Is Command9 : Drukat(New aralgusaraksts21)
            Case sender Is Command10 : Drukat(New aralgusaraksts22)
        End Select
    End Sub
End Class
