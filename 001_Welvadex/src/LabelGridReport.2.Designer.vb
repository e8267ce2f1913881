Partial Public Class LabelGridReport
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
