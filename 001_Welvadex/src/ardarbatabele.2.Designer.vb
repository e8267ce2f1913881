Partial Public Class ardarbatabele
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
