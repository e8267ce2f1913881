Imports TenTec.Windows.iGridLib

''' <summary>
''' The payroll screen (frmalguatskaites, opened from frmMain's Algas menu), its calculation
''' from the employees' settings, their timesheets and AlguLikmes, and the eight payroll prints.
''' </summary>
Public Class AlgasTests
    Inherits GalvenaLogaTests

    ''' <summary>An employee (a client of Tips 3) with the settings given as code/text pairs.</summary>
    Private Overloads Shared Function Darbinieks(ByVal Uzvards As String, ByVal Vards As String, ByVal PersonasKods As String, ByVal ParamArray Kodi() As String) As Integer
        Dim ID = AddKlients("Tests", -1, 3, 0, Uzvards, Vards, "LV", "LV-1001", "Rīga", "Brīvības iela 1", PersonasKods, "", "", "", "", "", "", "")
        For i = 0 To Kodi.Length - 1 Step 2
            AddKlientaNotikumsUniKlientsIDunTips("Tests", ID, #1/1/2025#, Kodi(i), Kodi(i + 1), #1/1/2025#, 0, "", "", "", "")
        Next
        Return ID
    End Function

    Private Shared Sub Izpildit(ByVal Sql As String, ByVal ParamArray Vertibas() As Object)
        Zalktis_DAL.DAL.CRUD("Tests", Sql, Enumerable.Range(0, Vertibas.Length).Select(Function(i) "@p" & i).ToArray(), Vertibas)
    End Sub

    ''' <summary>A period of the employee in AlgaGramatina, AlgaNeapliekMin (with a sum) or AlgaVSAOIStatuss (with a status).</summary>
    Private Shared Sub Periods(ByVal Tabula As String, ByVal KlientsID As Integer, ByVal No As Date, ByVal Lidz As Date, Optional ByVal Vertiba As Object = Nothing)
        If Vertiba Is Nothing Then
            Izpildit("INSERT INTO " & Tabula & " (KlientsID, DatumsNo, DatumsLidz) VALUES (@p0, @p1, @p2)", KlientsID, No, Lidz)
        Else
            Izpildit("INSERT INTO " & Tabula & " (KlientsID, DatumsNo, DatumsLidz, " & If(Tabula = "AlgaNeapliekMin", "AlgaNeapliekMinimums", "StatussID") & ") VALUES (@p0, @p1, @p2, @p3)", KlientsID, No, Lidz, Vertiba)
        End If
    End Sub

    ''' <summary>A timesheet of the month with an hours row (Numurs 0) for the employee: the texts of days 1, 2, ….</summary>
    Private Shared Sub Tabele(ByVal Menesis As Date, ByVal KlientsID As Integer, ByVal ParamArray Dienas() As String)
        Izpildit("INSERT INTO Darbatabelessaraksts (Numurs, Komentari, AprMenesis, Izversts) VALUES ('1', '', @p0, 0)", Menesis)
        Dim ID = CInt(Zalktis_DAL.DAL.SelectScalar("Tests", "SELECT MAX(DarbatabelessarakstsID) FROM Darbatabelessaraksts"))
        Izpildit("INSERT INTO Darbatabele (DarbatabelessarakstsID, Numurs, KlientsID, " & String.Join(", ", Enumerable.Range(1, 31).Select(Function(d) "D" & d)) & ", Tips1, Tips2) VALUES (@p0, '0', @p1, " &
                 String.Join(", ", Enumerable.Range(2, 31).Select(Function(d) "@p" & d)) & ", 0, 0)",
                 {CObj(ID), KlientsID}.Concat(Enumerable.Range(0, 31).Select(Function(d) If(d < Dienas.Length, Dienas(d), ""))).ToArray())
    End Sub

    ''' <summary>
    ''' Anna Ozola on a monthly salary of 1500.00 with one dependant, a tax book and a non-taxable
    ''' minimum of 100.00 for 2025, hired on 3 February; Jānis Bērziņš on 8.50 an hour, with 38 hours
    ''' on February's timesheet.
    ''' </summary>
    Private Shared Sub Darbinieki()
        SetAtslega("Company", "SIA Algas")
        Dim Ozola = Darbinieks("Ozola", "Anna", "010180-12345", "10011", "150000", "10032", "1")
        Dim Berzins = Darbinieks("Bērziņš", "Jānis", "020290-23456", "10012", "85000")
        Periods("AlgaGramatina", Ozola, #1/1/2025#, #12/31/2025#)
        Periods("AlgaNeapliekMin", Ozola, #1/1/2025#, #12/31/2025#, 100)
        AddKlientaNotikums(-1, Ozola, #2/3/2025#, #2/3/2025#, "Pieņemta darbā", 0, "Rīkojums", "7", "11", "", "")
        Tabele(#2/15/2025#, Berzins, "", "", "8", "8", "8", "8", "6", "", "", "A")
    End Sub

    ''' <summary>The employees of Darbinieki, and the pay list of February 2025 (paid on 10 March) made on the screen and calculated.</summary>
    Private Shared Function Februaris() As frmalguatskaites
        Darbinieki()
        Izvelne("Algu aprēķins")
        Dim frm = Formas.frmalguatskaites
        frm.Text1.Text = "2025/02"
        frm.Text2.Text = "Februāris"
        frm.DateTimePicker3.Value = #2/1/2025#
        frm.DateTimePicker4.Value = #3/10/2025#
        frm.Command1.PerformClick()
        frm.Command2.PerformClick()
        Return frm
    End Function

    ''' <summary>The page texts of the print that a button shows in the preview (an MDI child of frmMain).</summary>
    Private Shared Function Druka(ByVal Poga As Button) As String
        For Each f In Formas.frmMain.MdiChildren.OfType(Of PrePrintForm).ToList()
            f.Close()
        Next
        Poga.PerformClick()
        Return String.Join("|", Formas.frmMain.MdiChildren.OfType(Of PrePrintForm).Single().Viewer1.Document.Pages.SelectMany(Function(p) p.Items).Select(Function(i) i.Text).Where(Function(t) t <> ""))
    End Function

    <Fact>
    Public Sub SarakstsAprekinaBrutoVsaoiIinUnIzmaksu()
        Using d As New Dialogi()
            Dim frm = Februaris()
            Assert.Equal({"Bērziņš Jānis", "Ozola Anna"}, frm.IGrid4.Rows.Cast(Of iGRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
            Assert.Equal("2025/02|02.2025|10.03.2025|Februāris", Rindas(frm.IGrid2).Single().Substring(2))
            Assert.Equal({"2025"}, Rindas(frm.IGrid5))
            ' Jānis: 38 hours × 8.50; VSAOI 10.5 % and 23.59 %; IIN 25.5 % of 323.00 − 33.92.
            ' Anna: the whole month; IIN of 1500.00 − 157.50 − 100.00 − 250.00 (one dependant).
            Dim Algas = {"Jānis Bērziņš|0|20|38|323.00|33.92|76.20|73.72|215.36", "Anna Ozola|20|20|0|1500.00|157.50|353.85|253.09|1089.41"}
            Assert.Equal(Algas, Rindas(frm.IGrid1).Select(Function(r) r.Substring(r.IndexOf("|") + 1)))
            ' Calculating again makes the same rows over the ones the list holds.
            frm.Command2.PerformClick()
            Assert.Equal(Algas, Rindas(frm.IGrid1).Select(Function(r) r.Substring(r.IndexOf("|") + 1)))
            Assert.Equal(20, CInt(Zalktis_DAL.DAL.SelectScalar("Tests", "SELECT DDSkaits FROM Algassaraksts")))
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    <Fact>
    Public Sub AstonasIzdrukasRadaSarakstaSummas()
        Using d As New Dialogi()
            Dim frm = Februaris()
            ' The pay list and the pay slips: each row and the list's totals.
            Dim Saraksts = Druka(frm.Command3)
            Assert.Contains("SIA Algas", Saraksts)
            Assert.Contains("Par periodu: 2025.gada februāri|2025/02|Atļauju izmaksāt 1304.77", Saraksts)
            Assert.Contains("|Jānis Bērziņš|020290-23456|0|0.00|323.00|", Saraksts)
            Assert.Contains("|323.00|33.92|76.20|0.00|0.00|0.00|0.00|0.00|0.00|0.00|73.72|0.00|0.00|0.00|107.64|215.36|", Saraksts)
            Assert.Contains("|1500.00|157.50|353.85|100.00|250.00|0.00|0.00|0.00|0.00|0.00|253.09|0.00|0.00|0.00|410.59|1089.41|", Saraksts)
            Assert.Contains("|1823.00|191.42|430.05|100.00|250.00|0.00|0.00|0.00|0.00|0.00|0.00|326.81|0.00|0.00|0.00|518.23|1304.77|", Saraksts)
            Dim Lapinas = Druka(frm.Command4)
            Assert.Contains("|323.00|33.92|76.20|0.00|0.00|0.00|0.00|0.00|0.00|0.00|289.08|73.72|0.00|0.00|0.00|107.64|215.36|38.00|20|", Lapinas)
            Assert.Contains("Anna Ozola|010180-12345|20|1500.00|", Lapinas)
            Assert.Contains("|992.50|253.09|0.00|0.00|0.00|410.59|1089.41|", Lapinas)

            ' Anna's prints for 2025: her pay card, VSAOI card and wage-tax statements.
            frm.IGrid4.CurRow = frm.IGrid4.Rows(1)
            Dim Kartite = Druka(frm.Command5)
            Assert.Contains("DARBINIEKA ALGU KARTĪTE PAR|2025|.GADU|Vārds, uzvārds:|Ozola Anna|Personas kods:|010180-12345", Kartite)
            Assert.Contains("Mēnešalga:|1500|Stundas likme:|Algas nodokļa grāmatiņa:", Kartite)
            Assert.Contains("03.02.2025" & vbCrLf & "|Rīkojums." & vbCrLf & "|Pieņemta darbā." & vbCrLf, Kartite)
            Assert.Equal(2, Kartite.Split("|"c).Count(Function(t) t = "1089.41"))
            Dim VSAOI = Druka(frm.Command6)
            Assert.Contains("|1500|34.09|10.5|23.59|511.35|157.50|353.85|02.2025|", VSAOI)
            Dim Pazinojums = Druka(frm.Command7)
            Assert.Contains("No 03.02.2025. līdz 31.12.2025.", Pazinojums)
            Assert.Contains("|Bruto ieņēmumi|01|1500.00|", Pazinojums)
            Assert.Contains("|11|992.50|Ieturēts nodoklis|12|253.09|", Pazinojums)
            Dim Pazinojums2 = Druka(frm.Command8)
            Assert.Contains("|03.02.2025. -  31.12.2025|", Pazinojums2)
            Assert.Contains("|Neapliekamais minimums|03|100.00|Atvieglojumi par apgādājamiem|04|250.00|", Pazinojums2)
            Assert.Contains("|Ienākums, no kura aprēķināts nodoklis|09|992.50|Ieturētais nodoklis|10|253.09|", Pazinojums2)

            ' The employees' status events of February, in both layouts.
            frm.DateTimePicker1.Value = #2/1/2025#
            frm.DateTimePicker2.Value = #2/28/2025#
            For Each Poga In {frm.Command9, frm.Command10}
                Dim Zinas = Druka(Poga)
                Assert.Contains("Darba devēja nosaukums:|SIA Algas|", Zinas)
                Assert.Contains("|010180-12345|Anna Ozola|03.02.2025|11|", Zinas)
            Next
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    ''' <summary>The wage-tax statements of an employee with no pay in the year show nil sums.</summary>
    <Fact>
    Public Sub PazinojumiBezAlgasRadaNulles()
        Using d As New Dialogi()
            Darbinieks("Liepa", "Inese", "030390-34567")
            Dim frm = Februaris()
            frm.IGrid4.CurRow = frm.IGrid4.Rows.Cast(Of iGRow).Single(Function(r) CStr(r.Cells(1).Value) = "Liepa Inese")
            Assert.Contains("|Bruto ieņēmumi|01|0.00|", Druka(frm.Command7))
            Assert.Contains("|Ienākums, no kura aprēķināts nodoklis|09|0.00|", Druka(frm.Command8))
            Assert.Empty(d.Teksti)
        End Using
    End Sub

    <Fact>
    Public Sub NoslegtaPeriodaSarakstuAtsaka()
        Using d As New Dialogi()
            Dim frm = Februaris()
            SetAtslega("Beigbilance", "2025/03/01")
            frm.DateTimePicker3.Value = #2/1/2025#
            frm.Command1.PerformClick()
            frm.Command2.PerformClick()
            Assert.Equal(2, d.Teksti.Count)
            Assert.All(d.Teksti, Sub(t) Assert.Contains("Nav iespējams iegrāmatojums noblokētā laika periodā.", t))
            Assert.Single(Rindas(frm.IGrid2))
            Assert.Equal(2, CInt(Zalktis_DAL.DAL.SelectScalar("Tests", "SELECT COUNT(*) FROM Alga")))
            ' March is open: its new list becomes the current one, with no rows yet; clicking
            ' February's list shows its rows again.
            frm.DateTimePicker3.Value = #3/1/2025#
            frm.Command1.PerformClick()
            Assert.Equal(2, Rindas(frm.IGrid2).Length)
            Assert.Equal("03.2025", frm.IGrid2.CurRow.Cells(2).Text)
            Assert.Empty(Rindas(frm.IGrid1))
            frm.GetType().GetMethod("IGrid2_CellMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.IGrid2, New iGCellMouseDownEventArgs(1, 1)})
            Assert.Equal(2, Rindas(frm.IGrid1).Length)
        End Using
    End Sub

    <Fact>
    Public Sub AlguLikmesPecGadaUnStatusa()
        Dim Ieva = Darbinieks("Kalniņa", "Ieva")
        Assert.Equal({25D, 23D, 26D, 24D, 23D, 0D, 25.5D}, {#6/1/2008#, #6/1/2009#, #6/1/2010#, #6/1/2014#, #6/1/2018#, #6/1/2023#, #6/1/2025#}.Select(Function(d) AlguLikmes.IegūtIINlikmi(d)))
        Assert.Equal({80D, 90D, 35D, 60D, 0D}, {#6/1/2008#, #3/1/2009#, #9/1/2009#, #6/1/2017#, #6/1/2025#}.Select(Function(d) AlguLikmes.IegūtNeapliekmin(d, Ieva)))
        Periods("AlgaNeapliekMin", Ieva, #1/1/2025#, #6/30/2025#, 510)
        Assert.Equal({510D, 0D}, {#6/30/2025#, #7/1/2025#}.Select(Function(d) AlguLikmes.IegūtNeapliekmin(d, Ieva)))
        Assert.Equal({70D, 80D, 230D, 250D}, {#6/1/2013#, #7/1/2013#, #6/1/2019#, #6/1/2025#}.Select(Function(d) AlguLikmes.IegūtNeapliekapg(d)))
        Assert.False(AlguLikmes.IrIesniegtaAlgasNodGrāmatiņa(#6/1/2025#, Ieva))
        Periods("AlgaGramatina", Ieva, #6/1/2025#, #12/31/2025#)
        Assert.Equal({False, True}, {#5/31/2025#, #6/1/2025#}.Select(Function(d) AlguLikmes.IrIesniegtaAlgasNodGrāmatiņa(d, Ieva)))

        ' VSAOI: the general rates with no status period, then the rates of the status of each period.
        Dim Likmes = Function(d As Date) As Decimal()
                         Dim l = AlguLikmes.IegūtVSAOIlikmes(d, Ieva)
                         Return {l.VSAOIDarbaDevējaAktuālāLikme, l.VSAOIDarbaŅēmējaAktuālāLikme}
                     End Function
        Assert.Equal({24.09D, 9D}, Likmes(#6/1/2010#))
        Assert.Equal({23.59D, 10.5D}, Likmes(#6/1/2016#))
        Assert.Equal({24.09D, 11D}, Likmes(#6/1/2019#))
        Assert.Equal({23.59D, 10.5D}, Likmes(#6/1/2025#))
        Periods("AlgaVSAOIStatuss", Ieva, #1/1/2019#, #12/31/2019#, CInt(AlguLikmes.VSAOIpersona.Pensionārs))
        Periods("AlgaVSAOIStatuss", Ieva, #1/1/2024#, #12/31/2024#, CInt(AlguLikmes.VSAOIpersona.Valdes_loceklis))
        Periods("AlgaVSAOIStatuss", Ieva, #1/1/2025#, #12/31/2025#, CInt(AlguLikmes.VSAOIpersona.NeApdrosināts))
        Assert.Equal({21.31D, 9.56D}, Likmes(#6/1/2019#))
        Assert.Equal({27.2D, 0D}, Likmes(#6/1/2024#))
        Assert.Equal({0D, 0D}, Likmes(#6/1/2025#))
        ' A board member has no rates before 2017: the error (its Err.Raise) is reported, no rate given.
        Periods("AlgaVSAOIStatuss", Ieva, #1/1/2016#, #12/31/2016#, CInt(AlguLikmes.VSAOIpersona.Valdes_loceklis))
        Using d As New Dialogi()
            Assert.Equal({0D, 0D}, Likmes(#6/1/2016#))
            Assert.Contains("Komandas vārds:Function IegūtVSAOIlikmi;", d.Teksti.First())
            Assert.Contains("Kļūdas rinda:1550", d.Teksti.First())
        End Using
    End Sub

    <Fact>
    Public Sub RindasAprekinsNoZinamiemDatiem()
        ' June 2025 has 21 weekdays; 23 and 24 June are holidays.
        Assert.Equal(19, frmalguatskaites.DarbaDienas(#6/1/2025#))
        ' A monthly salary of 1900.00 for the 16 days with hours on the timesheet (days 1–15 and 18;
        ' a mark and an empty day count none), as a pensioner with a tax book, two dependants and no
        ' non-taxable minimum period.
        Dim Pensionare = Darbinieks("Liepa", "Rūta", "", "10011", "190000", "10032", "2", "10035", "1")
        Periods("AlgaGramatina", Pensionare, #1/1/2025#, #12/31/2025#)
        Periods("AlgaVSAOIStatuss", Pensionare, #1/1/2025#, #12/31/2025#, CInt(AlguLikmes.VSAOIpersona.Pensionārs))
        Tabele(#6/1/2025#, Pensionare, Enumerable.Repeat("7.5", 15).Concat({"S", "", "7.5"}).ToArray())
        Dim a = frmalguatskaites.AprekinatAlgu(Pensionare, #6/30/2025#)
        Assert.Equal({19D, 16D, 0D, 1900D, 1600D, 0D, 0D}, {a.Plandiena, a.Faktdiena, a.Faktstunda, a.Planalgasdiena, a.Faktalgasdiena, a.Planalgasstunda, a.Faktalgasstunda})
        ' VSAOI 9.25 % and 20.77 %; IIN 25.5 % of 1600.00 − 148.00 − 0 − 2 × 250.00.
        Assert.Equal({9.25D, 20.77D, 148D, 332.32D, 0D, 500D, 25.5D, 242.76D}, {a.Socnemlikme, a.Socdevlikme, a.Socnem, a.Socdev, a.Neapliekmin, a.neapliekapg, a.Iinlikme, a.Iin})
        Assert.True(a.IriesniegatAlgasGramatina)
        Assert.True(a.IriesniegtsIesniegumsAtbrNo20)

        ' An hourly rate of 10.00 with no timesheet: the planned hours; no tax book, so no allowances.
        Dim Stundu = Darbinieks("Ābele", "Pēteris", "", "10012", "100000", "10032", "1")
        Dim b = frmalguatskaites.AprekinatAlgu(Stundu, #6/30/2025#)
        Assert.Equal({19D, 0D, 152D, 1520D, 1520D}, {b.Plandiena, b.Faktdiena, b.Faktstunda, b.Planalgasstunda, b.Faktalgasstunda})
        Assert.Equal({159.6D, 0D, 346.9D}, {b.Socnem, b.neapliekapg, b.Iin})
    End Sub
End Class
