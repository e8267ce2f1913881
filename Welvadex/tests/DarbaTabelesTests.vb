Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The timesheet list (frmalgastabele, opened from frmMain's Algas menu), its editor
''' frmalgastabelej1 and the two timesheet prints, driven through their own handlers on a fresh
''' company database whose employees are clients of Tips 3.
''' </summary>
Public Class DarbaTabelesTests
    Inherits GalvenaLogaTests

    ''' <summary>Opens the list from the Algas menu.</summary>
    Private Shared Function Saraksts() As frmalgastabele
        Izvelne("Darba laika uzskaites tabeles")
        Return Formas.frmalgastabele
    End Function

    ''' <summary>Makes a timesheet with the list's Jauns button and opens it (the newest, first row) with Atvērt, for the month given.</summary>
    Private Shared Function Tabele(ByVal Numurs As String, ByVal Menesis As Date) As frmalgastabelej1
        Dim frm = Saraksts()
        Using d As New Dialogi(Numurs, "Komentārs")
            frm.Command1.PerformClick()
        End Using
        frm.Command2.PerformClick()
        Formas.frmalgastabelej1.DateTimePicker1.Value = Menesis
        Return Formas.frmalgastabelej1
    End Function

    ''' <summary>The first page of the report last shown in PrePrintForm.</summary>
    Private Shared Function Lapa() As Page
        Return Application.OpenForms.OfType(Of PrePrintForm).Last().Viewer1.Document.Pages(0)
    End Function

    ''' <summary>The text of the control's first print on the page.</summary>
    Private Shared Function Teksts(ByVal Lapa As Page, ByVal Kontrole As String) As String
        Return Lapa.Items.First(Function(i) i.Control.Name = Kontrole).Text
    End Function

    ''' <summary>The days whose column title the page prints in red.</summary>
    Private Shared Function SarkanasDienas(ByVal Lapa As Page) As Integer()
        Return Lapa.Items.Where(Function(i) TypeOf i.Control Is Label AndAlso IsNumeric(i.Text) AndAlso DirectCast(i.Control, Label).ForeColor = Color.Red).Select(Function(i) CInt(i.Text)).OrderBy(Function(d) d).ToArray()
    End Function

    <Fact>
    Public Sub TabeliIzveidoMenesimUnAtver()
        Darbinieks("Bērziņš", "Jānis")
        Dim frm = Saraksts()
        Using d As New Dialogi("7", "Maija tabele")
            frm.Command1.PerformClick()
        End Using
        Assert.Equal({"7", Now.ToString("MMMM yyyy"), "", "Maija tabele"}, {1, 2, 3, 4}.Select(Function(k) frm.IGrid1.Cells(0, k).Text))

        frm.Command2.PerformClick()
        Dim j = Formas.frmalgastabelej1
        Assert.True(j.Visible)
        Assert.Equal("7", j.Text1.Text)
        Assert.Equal(Now.Month, j.DateTimePicker1.Value.Month)
        Assert.Equal({"Jānis Bērziņš", "", "", "", ""}, Enumerable.Range(0, 5).Select(Function(r) j.IGrid1.Cells(r, "Darbinieks").Text))
        Assert.Equal(frmalgastabelej1.Posteni, Enumerable.Range(0, 5).Select(Function(r) j.IGrid1.Cells(r, "Postenis").Text))

        ' The editor saves its number and month; on its return the list shows them on the current row.
        j.Text1.Text = "7a"
        j.DateTimePicker1.Value = #5/15/2023#
        j.Command1.PerformClick()
        j.Close()
        Dim Rinda = frm.IGrid1.CurRow.Index
        Assert.Equal({"7a", #5/15/2023#.ToString("MMMM yyyy"), "Jā"}, {1, 2, 3}.Select(Function(k) frm.IGrid1.Cells(Rinda, k).Text))
    End Sub

    <Fact>
    Public Sub StundasSaglabajasUnNolasas()
        Dim Janis = Darbinieks("Bērziņš", "Jānis"), Anna = Darbinieks("Ozola", "Anna")
        Dim j = Tabele("1", #5/15/2023#)
        Ierakstit(j.IGrid1, 0, "2", "8")
        Ierakstit(j.IGrid1, 0, "3", "8")
        Ierakstit(j.IGrid1, 0, "5", "6")
        Ierakstit(j.IGrid1, 1, "3", "2")
        Ierakstit(j.IGrid1, 5, "2", "4")
        Ierakstit(j.IGrid1, 5, "8", "8")
        Ierakstit(j.IGrid1, 5, "15", "A")
        Ierakstit(j.IGrid1, 5, "16", "123")
        Assert.Equal({"22", "3", "2", "1"}, {j.IGrid1.Cells(0, "32").Text, j.IGrid1.Cells(0, "33").Text, j.IGrid1.Cells(1, "32").Text, j.IGrid1.Cells(1, "33").Text})
        j.Command1.PerformClick()
        j.Close()

        ' Row 0 of each employee, and the overtime row that holds hours; an empty day is "0".
        Dim Rindas = Zalktis_DAL.DAL.GetDataTable("Tests", "SELECT KlientsID, Numurs, D2, D3, D15, D16, D31 FROM Darbatabele ORDER BY DarbatabeleID")
        Assert.Equal({Janis & " 0 8 8 0 0 0", Janis & " 1 0 2 0 0 0", Anna & " 0 4 0 A 12 0"}, Rindas.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))

        Saraksts().Command2.PerformClick()
        j = Formas.frmalgastabelej1
        Assert.Equal(10, j.IGrid1.Rows.Count)
        Assert.Equal({"", "8", "8", "", "6"}, Enumerable.Range(1, 5).Select(Function(d) j.IGrid1.Cells(0, CStr(d)).Text))
        Assert.Equal({"2", "1"}, {j.IGrid1.Cells(1, "32").Text, j.IGrid1.Cells(1, "33").Text})
        Assert.Equal({"Anna Ozola", "4", "8", "A", "12", "24", "3"}, {"Darbinieks", "2", "8", "15", "16", "32", "33"}.Select(Function(k) j.IGrid1.Cells(5, k).Text))
    End Sub

    <Fact>
    Public Sub DrukaAbosIzkartojumosArSvetkuDienamUnSummam()
        SetAtslega("Company", "SIA Tests")
        Darbinieks("Bērziņš", "Jānis")
        Darbinieks("Ozola", "Anna")
        Dim j = Tabele("5", #5/15/2023#)
        Ierakstit(j.IGrid1, 0, "2", "8")
        Ierakstit(j.IGrid1, 0, "3", "8")
        Ierakstit(j.IGrid1, 1, "3", "2")
        Ierakstit(j.IGrid1, 5, "8", "8")
        ' 1, 4 and 29 May 2023 are holidays; the 6th, 7th, ... are weekends.
        Dim Sarkanas = {1, 4, 6, 7, 13, 14, 20, 21, 27, 28, 29}

        ' A fault shows the program's error window, which Dialogi closes and keeps.
        Dim Kludas As New Dialogi()
        j.Command2.PerformClick()
        Dim Tabele1 = Lapa()
        Assert.Equal(Sarkanas, SarkanasDienas(Tabele1))
        Assert.Equal({"Uzņēmums:SIA Tests", "5", #5/15/2023#.ToString("yyyy\.\g\a\d\a  MMMM")}, {"Label181", "Label26", "Label24"}.Select(Function(k) Teksts(Tabele1, k)))
        Assert.Equal({"Jānis Bērziņš", "Nostrādātās stundas", "8", "8", "", "16", "2"}, {"DataField1", "TextBox2", "DataField5", "DataField6", "DataField7", "DataField38", "TextBox1"}.Select(Function(k) Teksts(Tabele1, k)))
        ' The second line of the block (overtime): day 3 and its sums.
        Assert.Equal({"Virsstundas", "2", "2", "1"}, {"TextBox3", "TextBox9", "TextBox38", "TextBox39"}.Select(Function(k) Teksts(Tabele1, k)))
        Assert.Equal(2, Tabele1.Items.Where(Function(i) i.Control.Name = "DataField1").Count())
        Assert.Contains("Anna Ozola", Tabele1.Items.Select(Function(i) i.Text))

        ' The saved rows, one line each: Jānis' hours and overtime, Anna's hours.
        j.Command3.PerformClick()
        Kludas.Dispose()
        Assert.Empty(Kludas.Teksti)
        Dim Tabele2 = Lapa()
        Assert.Equal(Sarkanas, SarkanasDienas(Tabele2))
        Assert.Equal({"Jānis Bērziņš 16 2", "Jānis Bērziņš 2 1", "Anna Ozola 8 1"},
                     Tabele2.Items.Where(Function(i) i.Control.Name = "ReportTextBox1").Select(Function(i) String.Join(" ", Tabele2.Items.Where(Function(k) k.Bounds.Top = i.Bounds.Top AndAlso {"ReportTextBox1", "ReportTextBox38", "TextBox1"}.Contains(k.Control.Name)).Select(Function(k) k.Text))))
    End Sub

    ''' <summary>Saturdays, Sundays and AlguLikmes' holidays by year; the days a month lacks.</summary>
    <Fact>
    Public Sub DienasIezimeArAlguLikmem()
        Darbinieks("Bērziņš", "Jānis")
        Dim j = Tabele("1", #2/15/2023#)
        Dim Iezimetas = Function() Enumerable.Range(1, 31).Where(Function(d) j.IGrid1.Cols(CStr(d)).CellStyle.BackColor = Color.MistyRose).ToArray()
        Assert.Equal({4, 5, 11, 12, 18, 19, 25, 26}, Iezimetas())
        Assert.Equal({True, False, False, False}, {28, 29, 30, 31}.Select(Function(d) j.IGrid1.Cols(CStr(d)).Visible))
        j.Command2.PerformClick()
        Assert.Equal({"28", "", "", ""}, {"Label22", "Label21", "Label1", "Label6"}.Select(Function(k) Teksts(Lapa(), k)))

        ' Easter of 2023 (Friday 7th, Monday 10th) and of no other year.
        j.DateTimePicker1.Value = #4/15/2023#
        Assert.Equal({1, 2, 7, 8, 9, 10, 15, 16, 22, 23, 29, 30}, Iezimetas())
        Assert.True(j.IGrid1.Cols("31").Visible = False AndAlso j.IGrid1.Cols("30").Visible)
        j.DateTimePicker1.Value = #4/15/2022#
        Assert.DoesNotContain(7, Iezimetas())
        ' Christmas Eve is a holiday from 2007 on.
        j.DateTimePicker1.Value = #12/15/2004#
        Assert.Equal({4, 5, 11, 12, 18, 19, 25, 26, 31}, Iezimetas())
        j.DateTimePicker1.Value = #12/15/2008#
        Assert.Equal({6, 7, 13, 14, 20, 21, 24, 25, 26, 27, 28, 31}, Iezimetas())
    End Sub

    <Fact>
    Public Sub TabeliIzdzes()
        Darbinieks("Bērziņš", "Jānis")
        Dim j = Tabele("3", Now)
        Ierakstit(j.IGrid1, 0, "1", "8")
        j.Command1.PerformClick()
        j.Close()
        Assert.Equal({1, 1}, {Skaits("Darbatabelessaraksts"), Skaits("Darbatabele")})
        Dim frm = Formas.frmalgastabele
        Using d As New Dialogi("Yes")
            frm.Command3.PerformClick()
            Assert.Equal({": Vai izdzēst sarakstu ar Nr. 3"}, d.Teksti)
        End Using
        Assert.Equal({0, 0}, {Skaits("Darbatabelessaraksts"), Skaits("Darbatabele")})
        Assert.Equal(0, frm.IGrid1.Rows.Count)
    End Sub

    <Fact>
    Public Sub SlegtaPeriodaTabeliNeizdzes()
        Darbinieks("Bērziņš", "Jānis")
        Dim j = Tabele("4", #5/15/2023#)
        j.Command1.PerformClick()
        j.Close()
        SetAtslega("Beigbilance", "2023/12/31")
        Dim frm = Formas.frmalgastabele
        Using d As New Dialogi("OK")
            frm.Command3.PerformClick()
            Assert.Single(d.Teksti)
            Assert.EndsWith("Šo sarakstu nevar dzest, jo tas ir bloķēta laika periodā !", d.Teksti(0))
        End Using
        Assert.Equal({1, 1}, {Skaits("Darbatabelessaraksts"), Skaits("Darbatabele")})
    End Sub

End Class
