Partial Public Class DataSectionReport3
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
