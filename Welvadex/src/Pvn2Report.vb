Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The PVN2 annex print (supplies of goods and services in the EU territory) of a VAT-return form's
''' IGridPVN2: the period, the company's name and VAT number, one line per grid row with the country
''' code, the partner's VAT number, the sum and the kind K, then the total and the responsible
''' person. New Pvn2Report prints Frmpvn09's grid; another form hands in its own.
''' </summary>
Public Class Pvn2Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Private ReadOnly Rezgis As TenTec.Windows.iGridLib.iGrid
    Private ReadOnly Gads, Periods As ComboBox
    Private ReadOnly Virsraksts, Uznemums, Persona As Label
    Private Rinda As Integer

    Public Sub New()
        Me.New(Frmpvn09.IGridPVN2, Frmpvn09.ComboBox1, Frmpvn09.ComboBox2)
    End Sub

    Friend Sub New(ByVal Rezgis As TenTec.Windows.iGridLib.iGrid, ByVal Gads As ComboBox, ByVal Periods As ComboBox)
        Me.Rezgis = Rezgis : Me.Gads = Gads : Me.Periods = Periods
        Dim Galva = ArSadala(Of ReportHeader)(Me, 1.5), Rindas = ArSadala(Of Detail)(Me, 0.2), Beigas = ArSadala(Of ReportFooter)(Me, 0.9)
        Virsraksts = ArUzraksts(Galva, 0, 0, 7.1, 0.45, "", False, "font-size: 10pt; font-weight: bold; text-align: center")
        Uznemums = ArUzraksts(Galva, 0, 0.55, 7.1, 0.4, "", False, "font-size: 8pt")
        Dim x As Single = 0, Nr As Integer = 0
        For Each Kolonna In {(0.9!, "Valsts kods", ""), (2.6!, "Darījuma partnera PVN reģistrācijas numurs", ""), (2.2!, "Preču piegādes vai pakalpojumu summa (euro)", "0.00"), (0.6!, "K", "")}
            Nr += 1
            ArUzraksts(Galva, x, 1.05, Kolonna.Item1, 0.45, Kolonna.Item2, True, "font-size: 7pt; text-align: center")
            Fields.Add(CStr(Nr))
            ArLauks(Rindas, CStr(Nr), x, 0, Kolonna.Item1, 0.2, Kolonna.Item3)
            x += Kolonna.Item1
        Next
        ArUzraksts(Beigas, 1.5, 0, 2.0, 0.2, "Kopā:")
        ArLauks(Beigas, "3", 3.5, 0, 2.2, 0.2, "0.00", True)
        Persona = ArUzraksts(Beigas, 3.0, 0.45, 4.1, 0.25, "", False)
        ArUzraksts(Beigas, 3.0, 0.7, 4.1, 0.2, "Atbildīgās personas paraksts un tā atšifrējums", False)
    End Sub

    Private Sub Pvn2Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        arSetPortrets(Me)
        Rinda = 0
        Virsraksts.Text = "PVN2. Pārskats par preču piegādēm un sniegtajiem pakalpojumiem Eiropas Savienības teritorijā" & vbCrLf & Gads.Text & ". gada " & Periods.Text
        Uznemums.Text = "Apliekamā persona: " & GetAtslega("Company") & vbCrLf & "PVN reģistrācijas numurs: " & GetAtslega("PVN")
        Persona.Text = ArAtbildigais()
    End Sub

    Private Sub Pvn2Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ArRinda(Me, Rezgis, Rinda, eArgs, "ValstsKods PVNNr Summa K")
    End Sub
End Class

''' <summary>The PVN2 annex print of VatInputForm, the VAT return 2018–2022.</summary>
Public Class IntraEuSuppliesReport
    Inherits Pvn2Report

    Public Sub New()
        MyBase.New(VatInputForm.IGridPVN2, VatInputForm.ComboBox1, VatInputForm.ComboBox2)
    End Sub
End Class
