Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The monthly employer report of frmalguatskaitesVSAOI as printed for the years before 2009: the
''' month, the company and the payout day, then the rows of each rate group's grid that has any
''' (IGrid1 to IGrid6, under its tab's name) with the group's sums, and the sums of all groups. Each
''' row gives the personal code, the name, the pay, VSAOI, their corrections, the IIN withheld and the
''' risk duty; the later layouts add the payment date and the hours.
''' </summary>
Public Class aralguatskaitesVSAOI
    Inherits GrapeCity.ActiveReports.SectionReport

    Private ReadOnly Grupas As Integer
    Private ReadOnly Uznemums, Persona As Label
    Private ReadOnly Kopa As New List(Of Label)
    Private ReadOnly Rindas As New List(Of Object())
    Private Rinda As Integer

    Public Sub New()
        Me.New("ZIŅOJUMS PAR VALSTS SOCIĀLĀS APDROŠINĀŠANAS OBLIGĀTAJĀM IEMAKSĀM UN IEDZĪVOTĀJU IENĀKUMA NODOKLI", 6, False)
    End Sub

    ''' <summary>The layout: its title, how many of the form's grids it prints, and whether with the payment date and hours.</summary>
    Protected Sub New(ByVal Nosaukums As String, ByVal Grupas As Integer, ByVal ArStundam As Boolean)
        Me.Grupas = Grupas
        Dim Galva = ArSadala(Of ReportHeader)(Me, 1.75), Rindai = ArSadala(Of Detail)(Me, 0.2), Beigas = ArSadala(Of ReportFooter)(Me, 0.9)
        ArUzraksts(Galva, 0, 0, 10.8, 0.45, Nosaukums, False, "font-size: 10pt; font-weight: bold; text-align: center")
        Uznemums = ArUzraksts(Galva, 0, 0.5, 10.8, 0.6, "", False, "font-size: 8pt")
        Dim Kolonnas As New List(Of (Single, String, String, String)) From {(0.35!, "Nr.", "Nr", ""), (1.1!, "Personas kods", "PK", ""), (2.2!, "Vārds, uzvārds", "VU", ""),
            (0.95!, "Darba ienākumi", "2", "0.00"), (0.95!, "Aprēķinātās VSAOI", "3", "0.00"), (0.95!, "Precizētie ienākumi", "4", "0.00"),
            (0.95!, "Precizētās VSAOI", "5", "0.00"), (0.95!, "Ieturētais IIN", "6", "0.00"), (0.95!, "Riska nodeva", "7", "0.00")}
        If ArStundam Then Kolonnas.AddRange({(0.9!, "Iemaksu datums", "OivDatums", "dd.MM.yyyy"), (0.6!, "Stundas", "Stundas", "0")})
        Dim x As Single = 0
        For Each Kolonna In Kolonnas
            ArUzraksts(Galva, x, 1.2, Kolonna.Item1, 0.5, Kolonna.Item2, True, "font-size: 7pt; text-align: center")
            Fields.Add(Kolonna.Item3)
            ArLauks(Rindai, Kolonna.Item3, x, 0, Kolonna.Item1, 0.2, Kolonna.Item4)
            If Kolonna.Item4 = "0.00" Then Kopa.Add(ArUzraksts(Beigas, x, 0, Kolonna.Item1, 0.2, "", True, "font-size: 8pt; text-align: right"))
            x += Kolonna.Item1
        Next
        ArUzraksts(Beigas, 0, 0, 3.65, 0.2, "Kopā visās grupās:", True, "font-size: 8pt; font-weight: bold")
        Persona = ArUzraksts(Beigas, 5.5, 0.45, 5.3, 0.25, "", False)
        ArUzraksts(Beigas, 5.5, 0.7, 5.3, 0.2, "Atbildīgās personas paraksts un tā atšifrējums", False)
    End Sub

    ''' <summary>
    ''' Takes the form's rows as they stand, edits included: for each grid with rows a line with its
    ''' tab's name, its rows numbered from 1, and a line of its sums; the sums of all go to the footer.
    ''' </summary>
    Private Sub aralguatskaitesVSAOI_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        arSetAinava(Me)
        Dim frm = frmalguatskaitesVSAOI
        Uznemums.Text = "Pārskata periods: " & frm.DateTimePicker1.Value.ToString("MM.yyyy") & vbCrLf & "Darba devējs: " & GetAtslega("Company") & vbCrLf &
                        "Nodokļu maksātāja numurs: " & GetAtslega("NMR") & vbCrLf & "Izmaksas diena: " & frm.Text1.Text
        Persona.Text = ArAtbildigais()
        Rindas.Clear() : Rinda = 0
        Dim Visas(5) As Decimal
        Dim Rezgi = {frm.IGrid1, frm.IGrid2, frm.IGrid3, frm.IGrid4, frm.IGrid5, frm.IGrid6, frm.IGrid7, frm.IGrid8}
        For g = 0 To Grupas - 1
            Dim Rezgis = Rezgi(g)
            If Rezgis.Rows.Count = 0 Then Continue For
            Rindas.Add({Nothing, Nothing, frm.TabControl1.TabPages(g).Text})
            Dim Summas(5) As Decimal, Stundas As Decimal = 0
            For r = 0 To Rezgis.Rows.Count - 1
                Dim Vertibas As New List(Of Object) From {r + 1, Rezgis.Cells(r, "PK").Value, Rezgis.Cells(r, "VU").Value}
                For k = 0 To 5
                    Summas(k) += CDec(Rezgis.Cells(r, CStr(k + 2)).Value)
                    Vertibas.Add(CDec(Rezgis.Cells(r, CStr(k + 2)).Value))
                Next
                Vertibas.Add(Rezgis.Cells(r, "OivDatums").Value)
                Vertibas.Add(Rezgis.Cells(r, "Stundas").Value)
                If IsNumeric(Rezgis.Cells(r, "Stundas").Value) Then Stundas += CDec(Rezgis.Cells(r, "Stundas").Value)
                Rindas.Add(Vertibas.ToArray())
            Next
            Rindas.Add(New Object() {Nothing, Nothing, "Kopā"}.Concat(Summas.Cast(Of Object)).Concat({Nothing, Stundas}).ToArray())
            For k = 0 To 5
                Visas(k) += Summas(k)
            Next
        Next
        For k = 0 To 5
            Kopa(k).Text = Visas(k).ToString("0.00")
        Next
    End Sub

    ''' <summary>One prepared line a call, its values in the order of the layout's fields; the data ends after the last.</summary>
    Private Sub aralguatskaitesVSAOI_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = Rinda >= Rindas.Count
        If eArgs.EOF Then Exit Sub
        For k = 0 To Fields.Count - 1
            Fields(k).Value = If(k < Rindas(Rinda).Length, Rindas(Rinda)(k), Nothing)
        Next
        Rinda += 1
    End Sub
End Class

''' <summary>The monthly employer report as printed for 2009 and 2010: the rate groups of IGrid1 to IGrid6, with the payment date and hours.</summary>
Public Class aralguatskaitesVSAOI1
    Inherits aralguatskaitesVSAOI

    Public Sub New()
        MyBase.New("DARBA DEVĒJA ZIŅOJUMS PAR VSAOI NO DARBA ŅĒMĒJU DARBA IENĀKUMIEM, IIN UN UZŅĒMĒJDARBĪBAS RISKA VALSTS NODEVU", 6, True)
    End Sub
End Class

''' <summary>The monthly employer report as printed from 2011 on: all eight rate groups, with the payment date and hours.</summary>
Public Class aralguatskaitesVSAOI2
    Inherits aralguatskaitesVSAOI

    Public Sub New()
        MyBase.New("DARBA DEVĒJA ZIŅOJUMS PAR VSAOI NO DARBA ŅĒMĒJU DARBA IENĀKUMIEM, IIN UN UZŅĒMĒJDARBĪBAS RISKA VALSTS NODEVU", 8, True)
    End Sub
End Class
