Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' What the VAT reports' InitializeComponent lays out with: a section added to the report, and a
''' label, data box or line placed on a section (in inches). A framed label or box is one of the
''' form's boxes; a data box prints its field, or the sum of the field over the rows.
''' </summary>
Friend Module ArIzkartojums
    Friend Function ArSadala(Of T As {Section, New})(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Augstums As Single) As T
        Dim Sadala As New T With {.Height = Augstums, .Name = GetType(T).Name}
        Atskaite.Sections.Add(Sadala)
        Return Sadala
    End Function

    Friend Function ArUzraksts(ByVal Sadala As Section, ByVal X As Single, ByVal Y As Single, ByVal Platums As Single, ByVal Augstums As Single,
                               Optional ByVal Teksts As String = "", Optional ByVal Ramis As Boolean = True, Optional ByVal Stils As String = "font-size: 8pt; text-align: center") As Label
        Return Novietot(Sadala, New Label With {.Text = Teksts, .Style = Stils}, X, Y, Platums, Augstums, Ramis)
    End Function

    Friend Function ArLauks(ByVal Sadala As Section, ByVal Lauks As String, ByVal X As Single, ByVal Y As Single, ByVal Platums As Single, ByVal Augstums As Single,
                            Optional ByVal Formats As String = Nothing, Optional ByVal Kopsumma As Boolean = False) As TextBox
        Return Novietot(Sadala, New TextBox With {.DataField = Lauks, .OutputFormat = Formats, .Style = "font-size: 8pt",
                                                  .SummaryType = If(Kopsumma, SummaryType.GrandTotal, SummaryType.None)}, X, Y, Platums, Augstums, True)
    End Function

    ''' <summary>The page's number, or with Kopskaits the number of pages.</summary>
    Friend Function ArLappuse(ByVal Sadala As Section, ByVal X As Single, ByVal Kopskaits As Boolean) As TextBox
        Return Novietot(Sadala, New TextBox With {.SummaryType = SummaryType.PageCount, .Style = "font-size: 8pt; text-align: center",
                                                  .SummaryRunning = If(Kopskaits, SummaryRunning.None, SummaryRunning.All)}, X, 0, 0.3, 0.2, False)
    End Function

    Friend Function ArLinija(ByVal Sadala As Section, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single) As Line
        Dim Linija As New Line With {.X1 = X1, .Y1 = Y1, .X2 = X2, .Y2 = Y2, .Left = X1, .Top = Y1}
        Sadala.Controls.Add(Linija)
        Return Linija
    End Function

    ''' <summary>
    ''' Fills a VAT print's boxes as the reports' DataInitialize do: the year's digits, the month's two
    ''' digits or the tick of the quarter or half-year, and the company's VAT number after its country
    ''' code, one character a box.
    ''' </summary>
    Friend Sub ArPeriods(ByVal Gads As ComboBox, ByVal Periods As ComboBox, ByVal GadaLodzini As Label(), ByVal MenesaLodzini As Label(), ByVal Atzimes As Label(), ByVal PvnLodzini As Label())
        For i As Integer = 0 To 3
            GadaLodzini(i).Text = Mid(Gads.Text.Trim, i + 1, 1)
        Next
        If Periods.SelectedIndex >= 12 Then
            Atzimes(Periods.SelectedIndex - 12).Text = "√"
        Else
            MenesaLodzini(0).Text = Mid((Periods.SelectedIndex + 1).ToString("00"), 1, 1)
            MenesaLodzini(1).Text = Mid((Periods.SelectedIndex + 1).ToString("00"), 2, 1)
        End If
        Dim Pvn As String = GetAtslega("PVN")
        For i As Integer = 0 To PvnLodzini.Length - 1
            PvnLodzini(i).Text = Mid(Pvn, i + 3, 1)
        Next
    End Sub

    ''' <summary>
    ''' Hands a report the next row of a form's grid as the reports' FetchData do: the grid's columns
    ''' named in Kolonnas (by spaces) into the fields "1" on; the data ends after the last row.
    ''' </summary>
    Friend Sub ArRinda(ByVal Atskaite As GrapeCity.ActiveReports.SectionReport, ByVal Rezgis As TenTec.Windows.iGridLib.iGrid, ByRef Rinda As Integer,
                       ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs, ByVal Kolonnas As String)
        eArgs.EOF = Rinda >= Rezgis.Rows.Count
        If eArgs.EOF Then Exit Sub
        Dim Vardi = Kolonnas.Split(" "c)
        For Nr As Integer = 1 To Vardi.Length
            Atskaite.Fields(CStr(Nr)).Value = Rezgis.Cells(Rinda, Vardi(Nr - 1)).Value
        Next
        Rinda += 1
    End Sub

    ''' <summary>The responsible person as the prints sign: the director or, if so set, the accountant.</summary>
    Friend Function ArAtbildigais() As String
        If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then Return "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
        Return "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
    End Function

    Private Function Novietot(Of T As TextControl)(ByVal Sadala As Section, ByVal Kontrole As T, ByVal X As Single, ByVal Y As Single, ByVal Platums As Single, ByVal Augstums As Single, ByVal Ramis As Boolean) As T
        Kontrole.Left = X : Kontrole.Top = Y : Kontrole.Width = Platums : Kontrole.Height = Augstums
        If Ramis Then
            With Kontrole.Border
                .TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid : .BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                .LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid : .RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            End With
        End If
        Sadala.Controls.Add(Kontrole)
        Return Kontrole
    End Function
End Module
