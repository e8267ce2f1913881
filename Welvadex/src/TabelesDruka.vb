Imports GrapeCity.ActiveReports.SectionReportModel
''' <summary>
''' The printed controls of the two timesheet prints, ardarbatabele and ardarbatabele1, which share
''' their headers and footers: positions and sizes in inches, texts in Arial.
''' </summary>
Friend Module TabelesDruka
    Friend Const Stils As String = "font-family: Arial; font-size: 7pt; text-align: center"
    Friend Const KreisaisStils As String = "font-family: Arial; font-size: 8pt; text-align: left"
    Friend Const LabaisStils As String = "font-family: Arial; font-size: 8pt; text-align: right"
    Friend Const VirsrakstaStils As String = "font-family: Arial; font-size: 12pt; font-weight: bold"

    Friend Function Uzraksts(nosaukums As String, teksts As String, x As Single, y As Single, w As Single, h As Single, Optional stils As String = Stils) As Label
        Return New Label With {.Name = nosaukums, .Text = teksts, .Left = x, .Top = y, .Width = w, .Height = h, .Style = stils}
    End Function

    ''' <summary>A text box that prints the report's field of that name.</summary>
    Friend Function Lauks(nosaukums As String, datuLauks As String, x As Single, y As Single, w As Single, h As Single, Optional stils As String = Stils) As TextBox
        Return New TextBox With {.Name = nosaukums, .DataField = datuLauks, .Text = datuLauks, .Left = x, .Top = y, .Width = w, .Height = h, .Style = stils}
    End Function

    Friend Function Linija(nosaukums As String, x1 As Single, y1 As Single, x2 As Single, y2 As Single) As Line
        Return New Line With {.Name = nosaukums, .X1 = x1, .Y1 = y1, .X2 = x2, .Y2 = y2, .Left = Math.Min(x1, x2), .Top = Math.Min(y1, y2), .Width = Math.Abs(x2 - x1), .Height = Math.Abs(y2 - y1)}
    End Function

    ''' <summary>Frames the section's texts: on all four sides, or (the rows of a block) below only.</summary>
    Friend Sub Ramis(sadala As Section, visapkart As Boolean)
        For Each c In sadala.Controls.OfType(Of TextControl)()
            c.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            If visapkart Then
                c.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                c.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                c.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            End If
        Next
    End Sub
End Module
