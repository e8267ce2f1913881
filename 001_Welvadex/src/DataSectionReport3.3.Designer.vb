Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class DataSectionReport3
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
