Partial Public Class DataSectionReport
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
