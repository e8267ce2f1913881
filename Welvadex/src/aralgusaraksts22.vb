' Holds the designer-generated part of a section report: its page header and footer sections, the
' lines and labels placed on them, and a VistaDB reader field.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports VistaDB.Provider
Imports Welvadex.modGeneral

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class aralgusaraksts22
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label99 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label100 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class subscribe to these sections'
    ''' events.
    ''' </summary>
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' This is Nothing until it is assigned, and as a class field it is visible to every method of
    ''' the report.
    ''' </summary>
    Dim dread As VistaDBDataReader

End Class
