Imports System.Reflection
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The layouts of the older VAT declarations' prints. The three declaration prints
''' (LabelReport, LabelGridReport, LabelLayoutReport) share one form, and the five PVN1 annex prints
''' (DataReport, DataSectionReport4/5/6, SummaryReport) another, each under its own control names:
''' a control placed here goes into the report's member of the same name where the report declares
''' one, so that its DataInitialize fills it.
''' </summary>
Friend Module PvnVecasAtskaites

    ''' <summary>The declaration's rows: code, text and the grid column of the value (46: both 4 and 6).</summary>
    Friend Function PvnDeklaracijasRindas(ByVal Ar411 As Boolean, ByVal Ar6858 As Boolean) As List(Of (Kods As String, Teksts As String, Kolonna As Integer))
        Dim Rindas As New List(Of (Kods As String, Teksts As String, Kolonna As Integer)) From {
            ("40", "KOPĒJĀ DARĪJUMU VĒRTĪBA, no tās:", 2), ("41", "Ar PVN standartlikmi apliekamie darījumi", 2),
            ("42", "Ar PVN samazināto likmi apliekamie darījumi", 2), ("43", "Ar PVN 0% likmi apliekamie darījumi, tai skaitā:", 2),
            ("44", " - darījumi, kas veikti brīvostās un SEZ", 2), ("45", " - uz ES dalībvalstīm piegādātās preces", 2),
            ("46", " - ārpuskopienas preču piegādes muitas noliktavās un brīvajās zonās", 2), ("47", " - uz ES dalībvalstīm piegādātie jaunie transportlīdzekļi", 2),
            ("48", " - par sniegtajiem pakalpojumiem", 2), ("48¹", " - eksportētās preces", 2), ("48²", "Citās valstīs veiktie darījumi", 2),
            ("49", "Ar PVN neapliekamie darījumi", 2), ("50", "No ES dalībvalstīm saņemtās preces un pakalpojumi (standartlikme)", 2),
            ("51", "No ES dalībvalstīm saņemtās preces (samazinātā likme)", 2),
            ("52", "Ar PVN standartlikmi apliekamiem darījumiem", 6), ("53", "Ar PVN samazināto likmi apliekamiem darījumiem", 6),
            ("54", "Par saņemtajiem pakalpojumiem", 6), ("55", "Par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm (standartlikme)", 6),
            ("56", "Par precēm, kas saņemtas no ES dalībvalstīm (samazinātā likme)", 6), ("57", "Aprēķinātā nodokļa palielinājums", 6),
            ("60", "PVN SUMMA PAR SAŅEMTAJĀM PRECĒM UN PAKALPOJUMIEM, no tās:", 4), ("61", "Par importētajām precēm", 4),
            ("62", "Par precēm un pakalpojumiem iekšzemē", 4), ("63", "Aprēķinātā PVN summa par saņemtajiem pakalpojumiem", 4),
            ("64", "Aprēķinātā PVN summa par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm", 4),
            ("65", "Lauksaimniekiem izmaksātā kompensācija", 4), ("66", "PVN summa, kas nav atskaitāma kā priekšnodoklis", 4),
            ("67 / 58", "Korekcijas", 46), ("68 / 59", "Iepriekšējo taksācijas periodu korekcijas", 46),
            ("P / S", "KOPSUMMA (atskaitāmais priekšnodoklis un aprēķinātais nodoklis)", 46),
            ("70", "No budžeta atmaksājamā vai uz nākamo periodu attiecināmā nodokļa summa, ja P>S", 4),
            ("80", "Budžetā maksājamā nodokļa summa, ja P<S", 6)}
        If Ar411 Then Rindas.Insert(2, ("41¹", "Iekšzemē veiktie darījumi, par kuriem nodokli maksā preču vai pakalpojumu saņēmējs", 2))
        If Not Ar6858 Then Rindas.RemoveAt(Rindas.FindIndex(Function(r) r.Kods = "68 / 59"))
        Return Rindas
    End Function

    ''' <summary>The report's member of that name, where the report declares one, gets the control.</summary>
    Private Function Nosaukt(Of T)(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Vards As String, ByVal Kontrole As T) As T
        Lauks(Atskaite, Vards)?.SetValue(Atskaite, Kontrole)
        If TypeOf CObj(Kontrole) Is ARControl Then DirectCast(CObj(Kontrole), ARControl).Name = Vards
        Return Kontrole
    End Function

    Private Function Lauks(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Vards As String) As PropertyInfo
        Return Atskaite.GetType().GetProperty(Vards, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
    End Function

    Private Function L(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Vards As String, ByVal Sadala As Section, ByVal X As Single, ByVal Y As Single, ByVal Platums As Single, ByVal Augstums As Single,
                       Optional ByVal Teksts As String = "", Optional ByVal Ramis As Boolean = True, Optional ByVal Stils As String = "font-size: 8pt; text-align: center") As Label
        Return Nosaukt(Atskaite, Vards, ArUzraksts(Sadala, X, Y, Platums, Augstums, Teksts, Ramis, Stils))
    End Function

    ''' <summary>Boxes side by side, one a name, from X on.</summary>
    Private Sub Rutinas(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Sadala As Section, ByVal X As Single, ByVal Y As Single, ByVal Platums As Single, ByVal Numuri As IEnumerable(Of Integer))
        For Each Nr In Numuri
            L(Atskaite, "Label" & Nr, Sadala, X, Y, Platums, 0.2) : X += Platums
        Next
    End Sub

    Private Function No(ByVal Pirmais As Integer, ByVal Pedejais As Integer) As IEnumerable(Of Integer)
        Return If(Pirmais <= Pedejais, Enumerable.Range(Pirmais, Pedejais - Pirmais + 1), Enumerable.Range(Pedejais, Pirmais - Pedejais + 1).Reverse())
    End Function

    ''' <summary>The period (year boxes, month boxes, a tick for a quarter or a half-year) and the VAT number.</summary>
    Private Sub PeriodsUnNumurs(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Sadala As Section, ByVal Y As Single)
        L(Atskaite, "Label120", Sadala, 0, Y, 1.7, 0.2, "Taksācijas periods:", False, "font-size: 8pt")
        Rutinas(Atskaite, Sadala, 1.7, Y, 0.25, No(122, 125))
        L(Atskaite, "Label126", Sadala, 2.75, Y, 0.45, 0.2, "gada", False)
        Rutinas(Atskaite, Sadala, 3.2, Y, 0.25, {127, 128})
        L(Atskaite, "Label129", Sadala, 3.75, Y, 0.6, 0.2, "mēnesis", False)
        Dim X As Single = 0
        For Each Periods In {(130, 119, "1.ceturksnis"), (132, 131, "2.ceturksnis"), (134, 133, "3.ceturksnis"), (136, 135, "4.ceturksnis"), (138, 137, "1.pusgads"), (140, 139, "2.pusgads")}
            L(Atskaite, "Label" & Periods.Item1, Sadala, X, Y + 0.25, 0.8, 0.2, Periods.Item3, False)
            L(Atskaite, "Label" & Periods.Item2, Sadala, X + 0.8, Y + 0.25, 0.2, 0.2) : X += 1.2!
        Next
        L(Atskaite, "Label141", Sadala, 0, Y + 0.55, 3, 0.2, "Apliekamās personas PVN reģistrācijas numurs:", False, "font-size: 8pt")
        L(Atskaite, "Label153", Sadala, 3.1, Y + 0.55, 0.25, 0.2, "LV")
        Rutinas(Atskaite, Sadala, 3.35, Y + 0.55, 0.25, No(152, 142))
    End Sub

    ''' <summary>A4 paper with narrow margins, so that the form's width fits across.</summary>
    Private Sub Papirs(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Platums As Single)
        Atskaite.PrintWidth = Platums
        Atskaite.PageSettings.PaperKind = Printing.PaperKind.A4
        Atskaite.PageSettings.Margins.Left = 0.4 : Atskaite.PageSettings.Margins.Right = 0.4
        Atskaite.PageSettings.Margins.Top = 0.5 : Atskaite.PageSettings.Margins.Bottom = 0.5
    End Sub

    ''' <summary>The date in boxes (day, month, year) with their captions.</summary>
    Private Sub Datums(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Sadala As Section, ByVal X As Single, ByVal Y As Single)
        Rutinas(Atskaite, Sadala, X, Y, 0.25, No(384, 377))
        L(Atskaite, "Label385", Sadala, X, Y + 0.2, 0.5, 0.2, "Diena", False)
        L(Atskaite, "Label386", Sadala, X + 0.5, Y + 0.2, 0.5, 0.2, "Mēnesis", False)
        L(Atskaite, "Label387", Sadala, X + 1, Y + 0.2, 1, 0.2, "Gads", False)
    End Sub

    ''' <summary>
    ''' The declaration (portrait, two pages). Vertibas names the labels of the rows' values in the
    ''' order of the rows, a pair "LabelA,LabelB" for a row with values in both columns 4 and 6.
    ''' The block of IGrid2 (Label313–337), the entry of Parmaksa (the overpaid sum of earlier
    ''' periods) and the boxes of the account follow
    ''' where the report declares them.
    ''' </summary>
    Friend Sub PvnDeklaracija(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Rindas As List(Of (Kods As String, Teksts As String, Kolonna As Integer)), ByVal Vertibas As String,
                              Optional ByVal Parmaksa As String = "Label6")
        Papirs(Atskaite, 7.3)
        Nosaukt(Atskaite, "PageHeader", ArSadala(Of PageHeader)(Atskaite, 0))
        Dim D = Nosaukt(Atskaite, "Detail", ArSadala(Of Detail)(Atskaite, 14))
        Dim Kaja = Nosaukt(Atskaite, "PageFooter", ArSadala(Of PageFooter)(Atskaite, 0.25))
        L(Atskaite, "Label17", D, 0, 0, 7.3, 0.3, "Pievienotās vērtības nodokļa deklarācija", False, "font-size: 12pt; font-weight: bold; text-align: center")
        PeriodsUnNumurs(Atskaite, D, 0.45)
        L(Atskaite, "Label156", D, 0, 1.3, 2.3, 0.2, "Apliekamās personas nosaukums:", False, "font-size: 8pt")
        L(Atskaite, "Label158", D, 2.3, 1.3, 5, 0.2, "", True, "font-size: 8pt")
        L(Atskaite, "Label159", D, 0, 1.65, 5.35, 0.2, "Rādītāji", True, "font-size: 8pt; font-weight: bold")
        L(Atskaite, "Label160", D, 5.35, 1.65, 2, 0.2, "Summa", True, "font-size: 8pt; font-weight: bold")
        ' The rows of columns 2 and 6 on the first page, those of column 4 on the second.
        Dim Vardi = Vertibas.Split(" "c)
        Dim Y As Single = 1.9
        For i As Integer = 0 To Rindas.Count - 1
            If i = Rindas.FindIndex(Function(r) r.Kolonna = 4) Then
                D.Controls.Add(Nosaukt(Atskaite, "PageBreak1", New PageBreak With {.Top = Y + 0.1!}))
                L(Atskaite, "Label281", D, 0, Y + 0.2!, 3, 0.2, "Apliekamās personas PVN reģistrācijas numurs:", False, "font-size: 8pt")
                L(Atskaite, "Label279", D, 3.1, Y + 0.2!, 0.25, 0.2, "LV")
                Rutinas(Atskaite, D, 3.35, Y + 0.2!, 0.25, {280, 278, 277, 276, 275, 274, 273, 272, 271, 270, 269})
                Y += 0.55!
            End If
            ArUzraksts(D, 0, Y, 4.8, 0.2, Rindas(i).Teksts, True, "font-size: 7pt")
            ArUzraksts(D, 4.8, Y, 0.55, 0.2, Rindas(i).Kods, True, "font-size: 7pt; text-align: center")
            Dim Pari = Vardi(i).Split(","c)
            For k As Integer = 0 To Pari.Length - 1
                L(Atskaite, Pari(k), D, If(Rindas(i).Kolonna = 6 OrElse k = 1, 6.35!, 5.35!), Y, 1, 0.2, "", True, "font-size: 8pt; text-align: right")
            Next
            Y += 0.22!
        Next
        Y += 0.15!
        If Lauks(Atskaite, "Label319") IsNot Nothing Then
            L(Atskaite, "Label337", D, 0, Y, 0.2, 0.2)
            L(Atskaite, "Label338", D, 0.25, Y, 6, 0.2, "Pārmaksāto nodokļa summu novirzīt citu nodokļu maksājumiem", False, "font-size: 8pt")
            Y += 0.25!
            Dim Galvas = {"Nodoklis", "Kods", "Summa"}
            For k As Integer = 0 To 2
                L(Atskaite, "Label" & (313 + k), D, 1.8! * k, Y, 1.8, 0.2, Galvas(k), True, "font-size: 7pt; text-align: center")
                For r As Integer = 0 To 5
                    L(Atskaite, "Label" & (319 + 3 * r + k), D, 1.8! * k, Y + 0.2! * (r + 1), 1.8, 0.2, "", True, "font-size: 8pt")
                Next
            Next
            Y += 1.5!
        End If
        L(Atskaite, "Label343", D, 0, Y, 0.2, 0.2)
        L(Atskaite, "Label344", D, 0.25, Y, 5, 0.2, "Pārmaksāto nodokļa summu pārskaitīt uz norādīto kontu", False, "font-size: 8pt")
        L(Atskaite, "Label345", D, 0, Y + 0.25!, 1.2, 0.2, "Summa:", False, "font-size: 8pt")
        L(Atskaite, "Label346", D, 1.2, Y + 0.25!, 1.3, 0.2, "", True, "font-size: 8pt; text-align: right")
        L(Atskaite, "Label347", D, 0, Y + 0.5!, 1.2, 0.2, "Konts:", False, "font-size: 8pt")
        Rutinas(Atskaite, D, 1.2, Y + 0.5!, 0.2, No(348, 368))
        Y += 0.8!
        If Lauks(Atskaite, Parmaksa) IsNot Nothing Then
            L(Atskaite, "Label7", D, 0, Y, 5.35, 0.2, "Iepriekšējos taksācijas periodos pārmaksātā nodokļa summa", True, "font-size: 7pt")
            L(Atskaite, Parmaksa, D, 5.35, Y, 1, 0.2, "", True, "font-size: 8pt; text-align: right")
            Y += 0.3!
        End If
        For Each Persona In {(370, 369, "Amats:"), (372, 373, "Vārds, uzvārds:"), (374, 371, "Paraksts:"), (376, 375, "Tālrunis:")}
            L(Atskaite, "Label" & Persona.Item1, D, 0, Y, 1.2, 0.2, Persona.Item3, False, "font-size: 8pt")
            L(Atskaite, "Label" & Persona.Item2, D, 1.2, Y, 3, 0.2, "", True, "font-size: 8pt") : Y += 0.25!
        Next
        Datums(Atskaite, D, 0.2, Y + 0.05!)
        D.Height = Y + 0.5!
        L(Atskaite, "Label388", Kaja, 0, 0, 7.3, 0.2, "", False, "font-size: 7pt; text-align: right")
    End Sub

    ''' <summary>
    ''' A PVN1 annex (landscape): the period and the VAT number, the column heads and their numbers
    ''' on each page, one line per row bound to the fields "1" on, the sums of fields 4 and 5, the
    ''' date and the responsible person, the page numbers. Lauki names the detail boxes in the order
    ''' of the fields, Kopsummas the two sum boxes, Lapas the boxes of the page number and count.
    ''' The heads of the value and VAT columns are Label18 and Label19, which ListingReport and
    ''' DataListReport word by their own text.
    ''' </summary>
    Friend Sub PvnPielikums(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Virsraksts As String, ByVal Kolonnas As (Teksts As String, Platums As Single, Formats As String)(),
                            ByVal Lauki As String, ByVal Kopsummas As String, ByVal Lapas As String)
        Papirs(Atskaite, 10.8)
        Dim Galva = Nosaukt(Atskaite, "ReportHeader", ArSadala(Of ReportHeader)(Atskaite, 2.2))
        Dim Lapa = Nosaukt(Atskaite, "PageHeader", ArSadala(Of PageHeader)(Atskaite, 0.17))
        Dim D = Nosaukt(Atskaite, "Detail", ArSadala(Of Detail)(Atskaite, 0.17))
        Dim Beigas = Nosaukt(Atskaite, "ReportFooter", ArSadala(Of ReportFooter)(Atskaite, 1))
        Dim Kaja = Nosaukt(Atskaite, "PageFooter", ArSadala(Of PageFooter)(Atskaite, 0.22))
        L(Atskaite, "Label8", Galva, 0, 0.25, 10.8, 0.3, Virsraksts, False, "font-size: 10pt; font-weight: bold; text-align: center")
        Nosaukt(Atskaite, "Line1", ArLinija(Galva, 0, 0.6, 10.8, 0.6))
        PeriodsUnNumurs(Atskaite, Galva, 0.7)
        Dim Vardi = Lauki.Split(" "c), Summas = Kopsummas.Split(" "c), X As Single = 0
        For i As Integer = 0 To Kolonnas.Length - 1
            L(Atskaite, "Label" & {16, 17, 20, 18, 19, 21, 22, 23, 24}(i), Galva, X, 1.5, Kolonnas(i).Platums, 0.65, Kolonnas(i).Teksts, True, "font-size: 7pt; text-align: center")
            L(Atskaite, "Label" & (26 + i), Lapa, X, 0, Kolonnas(i).Platums, 0.17, CStr(i + 1), True, "font-size: 7pt; text-align: center")
            Nosaukt(Atskaite, Vardi(i), ArLauks(D, CStr(i + 1), X, 0, Kolonnas(i).Platums, 0.17, Kolonnas(i).Formats))
            If i = 3 OrElse i = 4 Then Nosaukt(Atskaite, Summas(i - 3), ArLauks(Beigas, CStr(i + 1), X, 0, Kolonnas(i).Platums, 0.17, Kolonnas(i).Formats, True))
            If i = 3 Then ArUzraksts(Beigas, 0, 0, X, 0.17, "Kopā:", False, "font-size: 8pt; text-align: right")
            X += Kolonnas(i).Platums
        Next
        Datums(Atskaite, Beigas, 0.2, 0.45)
        L(Atskaite, "Label389", Beigas, 5, 0.4, 4, 0.25, "", False)
        Nosaukt(Atskaite, "Line2", ArLinija(Beigas, 5, 0.68, 9, 0.68))
        L(Atskaite, "Label390", Beigas, 5, 0.7, 4, 0.2, "Atbildīgās personas paraksts un tā atšifrējums", False)
        Dim Lappuses = Lapas.Split(" "c)
        L(Atskaite, "Label391", Kaja, 4.6, 0, 0.4, 0.2, "Lapa", False)
        Nosaukt(Atskaite, Lappuses(0), ArLappuse(Kaja, 5, False))
        L(Atskaite, "Label392", Kaja, 5.3, 0, 0.3, 0.2, "no", False)
        Nosaukt(Atskaite, Lappuses(1), ArLappuse(Kaja, 5.6, True))
    End Sub

    ''' <summary>The boxes of the fields "1" on, named Prieksvards and the numbers 2, 5, 6 and on, then TextBox1 for a ninth.</summary>
    Friend Function PvnLauki(ByVal Prieksvards As String, ByVal Pedejais As Integer, ByVal ArTextBox1 As Boolean) As String
        Return String.Join(" ", {2}.Concat(Enumerable.Range(5, Pedejais - 4)).Select(Function(n) Prieksvards & n)) & If(ArTextBox1, " TextBox1", "")
    End Function

    Friend Const PvnPielikumaIVirsraksts As String = "PVN1 I daļa. Nodokļa summas par iekšzemē iegādātajām precēm un saņemtajiem pakalpojumiem"
    Friend Const PvnPielikumaIIVirsraksts As String = "PVN1 II daļa. Nodokļa summas par precēm un pakalpojumiem, kas saņemti no Eiropas Savienības dalībvalstīm"
    Friend Const PvnPielikumaIIIVirsraksts As String = "PVN1 III daļa. Nodokļa summas par iekšzemē piegādātajām precēm un sniegtajiem pakalpojumiem"

    ''' <summary>The columns of the PVN1 annex parts: I (purchases at home), II (from the EU), III (sales at home).</summary>
    Friend ReadOnly PvnPielikumaI As (Teksts As String, Platums As Single, Formats As String)() = {
        ("Darījuma partnera nosaukums", 2.6!, Nothing), ("Darījuma partnera PVN reģistrācijas numurs", 1.5!, Nothing), ("Darījuma veids", 0.8!, Nothing),
        ("Darījuma vērtība bez PVN", 1.3!, "0.00"), ("PVN", 1.1!, "0.00"), ("Dokumenta veids", 1!, Nothing), ("Dokumenta numurs", 1.3!, Nothing), ("Dokumenta datums", 1.2!, "dd.MM.yyyy")}
    Friend ReadOnly PvnPielikumaII As (Teksts As String, Platums As Single, Formats As String)() = {
        ("Darījuma partnera nosaukums", 2.5!, Nothing), ("Darījuma partnera PVN reģistrācijas numurs", 1.4!, Nothing), ("K*", 0.4!, Nothing),
        ("Vērtība, no kuras aprēķināts PVN", 1.3!, "0.00"), ("PVN", 1.1!, "0.00"), ("Vērtība ārvalstu valūtā", 1.1!, "0.00"), ("Valūtas kods", 0.6!, Nothing),
        ("Dokumenta numurs", 1.3!, Nothing), ("Dokumenta datums", 1!, "dd.MM.yyyy")}
    Friend ReadOnly PvnPielikumaIII As (Teksts As String, Platums As Single, Formats As String)() = {
        ("Darījuma partnera nosaukums", 2.6!, Nothing), ("Darījuma partnera PVN reģistrācijas numurs", 1.5!, Nothing), ("PVN deklarācijas rindas numurs", 0.8!, Nothing),
        ("Darījuma vērtība bez PVN", 1.3!, "0.00"), ("PVN", 1.1!, "0.00"), ("Dokumenta veids", 1!, Nothing), ("Dokumenta numurs", 1.3!, Nothing), ("Dokumenta datums", 1.2!, "dd.MM.yyyy")}

    ''' <summary>The labels of frmpvn05's rows' values in LabelReport and LabelGridReport.</summary>
    Friend Const PvnVertibas05 As String = "Label161 Label164 Label169 Label170 Label173 Label176 Label179 Label182 Label185 Label188 Label191 Label194 Label197 Label200 " &
        "Label203 Label206 Label209 Label212 Label215 Label218 Label221 Label224 Label227 Label230 Label233 Label3 Label284 Label290,Label291 Label306,Label307 Label308,Label309 Label310 Label311"
End Module

Partial Public Class LabelReport
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The declaration with the overpaid tax directed to other taxes (IGrid2), from frmpvn05.</summary>
    Private Sub InitializeComponent()
        PvnDeklaracija(Me, PvnDeklaracijasRindas(False, True), PvnVertibas05)
    End Sub
End Class

Partial Public Class LabelGridReport
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The declaration of frmpvn05.</summary>
    Private Sub InitializeComponent()
        PvnDeklaracija(Me, PvnDeklaracijasRindas(False, True), PvnVertibas05)
    End Sub
End Class

Partial Public Class LabelLayoutReport
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The declaration of frmpvn06, with row 41¹ and the overpaid sum of earlier periods.</summary>
    Private Sub InitializeComponent()
        PvnDeklaracija(Me, PvnDeklaracijasRindas(True, False), "Label161 Label164 Label9 Label169 Label170 Label173 Label176 Label179 Label182 Label185 Label188 Label191 Label194 Label197 Label200 " &
                       "Label203 Label206 Label209 Label212 Label215 Label218 Label221 Label224 Label227 Label230 Label233 Label3 Label284 Label290,Label291 Label308,Label309 Label310 Label311")
    End Sub
End Class

Partial Public Class DataReport
    ''' <summary>PVN1 part I of frmpvn35_1.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIVirsraksts, PvnPielikumaI, PvnLauki("ValueBox", 11, False), "TextBox2 TextBox1", "ValueBox3 ValueBox4")
    End Sub
End Class

Partial Public Class DataSectionReport4
    ''' <summary>PVN1 part I of frmpvn35.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIVirsraksts, PvnPielikumaI, PvnLauki("DetailField", 11, False), "TextBox2 TextBox1", "DetailField3 DetailField4")
    End Sub
End Class

Partial Public Class DataSectionReport5
    ''' <summary>PVN1 part II of frmpvn36.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIVirsraksts, PvnPielikumaII, "DataBoxTwo DataBoxFive DataBoxSix DataBoxSeven DataBoxEight DataBoxNine DataBoxTen DataBoxEleven TextBox1", "TextBox2 TextBox3", "DataBoxThree DataBoxFour")
    End Sub
End Class

Partial Public Class DataSectionReport6
    ''' <summary>PVN1 part III of frmpvn37_1.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIIVirsraksts, PvnPielikumaIII, PvnLauki("FieldTextBox", 10, True), "TextBox2 TextBox3", "FieldTextBox3 FieldTextBox4")
    End Sub
End Class

Partial Public Class SummaryReport
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>PVN1 part III of frmpvn37.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIIVirsraksts, PvnPielikumaIII, PvnLauki("Field", 10, True), "TextBox2 TextBox3", "Field3 Field4")
    End Sub
End Class
