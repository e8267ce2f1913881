''' <summary>
''' The layouts of the VAT returns' prints, on the forms of the older declarations'
''' prints (PvnVecasAtskaites) under each report's own control names: the returns of 2018-2022
''' (DataSectionReport3), 2022+ (LabelReport2) and 2013-2017 (DataSectionReport), and the PVN1 annex
''' parts I, II and III of each.
''' </summary>
Friend Module PvnAtskaites

    ''' <summary>
    ''' The return from 2013: its rows with the labels of their values (a pair for the two columns of
    ''' 67/57 and P/S) and Label9 for the overpaid sum; Ar5 adds the rows of the 5% rate and 45' of
    ''' the returns from 2018.
    ''' </summary>
    Friend Sub PvnDeklaracija13(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Ar5 As Boolean)
        Dim Visas = {("40", "KOPĒJĀ DARĪJUMU VĒRTĪBA (euro), no tās:", 2, "Label161", False), ("41", "Ar PVN standartlikmi apliekamie darījumi", 2, "Label164", False),
            ("41'", "Iekšzemē veiktie darījumi, par kuriem nodokli maksā preču vai pakalpojumu saņēmējs", 2, "Label6", False),
            ("42", "Ar PVN samazināto likmi apliekamie darījumi", 2, "Label169", False), ("42'", "Ar PVN samazināto likmi 5% apliekamie darījumi", 2, "Label13", True),
            ("43", "Ar PVN 0% likmi apliekamie darījumi, tai skaitā:", 2, "Label170", False), ("44", " - darījumi, kas veikti brīvostās un SEZ", 2, "Label173", False),
            ("45", " - uz ES dalībvalstīm piegādātās preces", 2, "Label176", False), ("45'", " - uz ES dalībvalstīm piegādātās preces, minētas 42.p. 16.daļā", 2, "Label16", True),
            ("46", " - ārpuskopienas preču piegādes muitas noliktavās un brīvajās zonās", 2, "Label179", False),
            ("47", " - uz ES dalībvalstīm piegādātie jaunie transportlīdzekļi", 2, "Label182", False), ("48", " - par sniegtajiem pakalpojumiem", 2, "Label185", False),
            ("48'", " - eksportētās preces", 2, "Label188", False), ("48²", "Citās valstīs veiktie darījumi", 2, "Label191", False),
            ("49", "Ar PVN neapliekamie darījumi", 2, "Label194", False), ("50", "No ES dalībvalstīm saņemtās preces un pakalpojumi (standartlikme)", 2, "Label197", False),
            ("51", "No ES dalībvalstīm saņemtās preces (samazinātā likme)", 2, "Label200", False), ("51'", "No ES dalībvalstīm saņemtās preces (samazinātā likme 5%)", 2, "Label20", True),
            ("52", "Ar PVN standartlikmi apliekamiem darījumiem", 6, "Label206", False), ("53", "Ar PVN samazināto likmi apliekamiem darījumiem", 6, "Label209", False),
            ("53'", "Ar PVN samazināto likmi 5% apliekamiem darījumiem", 6, "Label23", True), ("54", "Par saņemtajiem pakalpojumiem", 6, "Label212", False),
            ("55", "Par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm (standartlikme)", 6, "Label215", False),
            ("56", "Par precēm, kas saņemtas no ES dalībvalstīm (samazinātā likme)", 6, "Label218", False),
            ("56'", "Par precēm, kas saņemtas no ES dalībvalstīm (samazinātā likme 5%)", 6, "Label27", True),
            ("60", "PVN SUMMA PAR SAŅEMTAJĀM PRECĒM UN PAKALPOJUMIEM (euro), no tās:", 4, "Label221", False), ("61", "Par importētajām precēm", 4, "Label224", False),
            ("62", "Par precēm un pakalpojumiem iekšzemē", 4, "Label227", False), ("63", "Aprēķinātā PVN summa saskaņā ar likuma 92.panta 1.daļas 4.punktu", 4, "Label230", False),
            ("64", "Aprēķinātā PVN summa par precēm un pakalpojumiem, kas saņemti no ES dalībvalstīm", 4, "Label233", False),
            ("65", "Lauksaimniekiem izmaksātā kompensācija", 4, "Label3", False), ("66", "PVN summa, kas nav atskaitāma kā priekšnodoklis", 4, "Label284", False),
            ("67 / 57", "Korekcijas (iepriekš aprēķinātā nodokļa un atskaitītā priekšnodokļa samazinājums)", 46, "Label290,Label291", False),
            ("P / S", "KOPSUMMA (atskaitāmais priekšnodoklis un aprēķinātais nodoklis)", 46, "Label308,Label309", False),
            ("70", "No budžeta atmaksājamā vai uz nākamo periodu attiecināmā nodokļa summa, ja P>S", 4, "Label310", False),
            ("80", "Budžetā maksājamā nodokļa summa, ja P<S", 6, "Label311", False)}.Where(Function(r) Ar5 OrElse Not r.Item5).ToList()
        PvnDeklaracija(Atskaite, Visas.Select(Function(r) (r.Item1, r.Item2, r.Item3)).ToList(), String.Join(" ", Visas.Select(Function(r) r.Item4)), "Label9")
    End Sub
End Module

Partial Public Class DataSectionReport3
    ''' <summary>The return of VatInputForm (2018-2022).</summary>
    Private Sub InitializeComponent()
        PvnDeklaracija13(Me, True)
    End Sub
End Class

Partial Public Class LabelReport2
    ''' <summary>The return of Frmpvn09 (2022+).</summary>
    Private Sub InitializeComponent()
        PvnDeklaracija13(Me, True)
    End Sub
End Class

Partial Public Class DataSectionReport
    ''' <summary>The return of VatEntryForm (2013-2017).</summary>
    Private Sub InitializeComponent()
        PvnDeklaracija13(Me, False)
    End Sub
End Class

Partial Public Class DesignedSectionReport
    ''' <summary>PVN1 part I of VatInputForm.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIVirsraksts, PvnPielikumaI, PvnLauki("ValueBox", 11, False), "TextBox2 TextBox1", "ValueBox3 ValueBox4")
    End Sub
End Class

Partial Public Class DesignedSectionReport2
    ''' <summary>PVN1 part I of Frmpvn09.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIVirsraksts, PvnPielikumaI, PvnLauki("DataTextBox", 11, False), "TextBox2 TextBox1", "DataTextBox3 DataTextBox4")
    End Sub
End Class

Partial Public Class DataSectionReport2
    ''' <summary>PVN1 part I of VatEntryForm.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIVirsraksts, PvnPielikumaI, PvnLauki("Field", 11, False), "TextBox2 TextBox1", "Field3 Field4")
    End Sub
End Class

Partial Public Class ActiveSectionReport
    ''' <summary>PVN1 part II of VatInputForm.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIVirsraksts, PvnPielikumaII, PvnLauki("ValueBox", 11, True), "TextBox2 TextBox3", "ValueBox3 ValueBox4")
    End Sub
End Class

Partial Public Class ActiveListingReport
    ''' <summary>PVN1 part II of Frmpvn09.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIVirsraksts, PvnPielikumaII, PvnLauki("DataBox", 11, True), "TextBox2 TextBox3", "DataBox3 DataBox4")
    End Sub
End Class

Partial Public Class ListingReport
    ''' <summary>PVN1 part II of VatEntryForm.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIVirsraksts, PvnPielikumaII, PvnLauki("DataTextBox", 11, True), "TextBox2 TextBox3", "DataTextBox3 DataTextBox4")
    End Sub
End Class

Partial Public Class VatDeclarationReport
    ''' <summary>PVN1 part III of VatInputForm.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIIVirsraksts, PvnPielikumaIII, PvnLauki("DataField", 10, True), "TextBox2 TextBox3", "DataField3 DataField4")
    End Sub
End Class

Partial Public Class VatDeclarationReport2
    ''' <summary>PVN1 part III of Frmpvn09.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIIVirsraksts, PvnPielikumaIII, PvnLauki("DetailField", 10, True), "TextBox2 TextBox3", "PageFooterField3 PageFooterField4")
    End Sub
End Class

Partial Public Class DataListReport
    ''' <summary>PVN1 part III of VatEntryForm.</summary>
    Private Sub InitializeComponent()
        PvnPielikums(Me, PvnPielikumaIIIVirsraksts, PvnPielikumaIII, PvnLauki("DataField", 10, True), "TextBox2 TextBox3", "DataField3 DataField4")
    End Sub
End Class
