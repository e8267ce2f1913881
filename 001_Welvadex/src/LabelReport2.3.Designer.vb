Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class LabelReport2
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
