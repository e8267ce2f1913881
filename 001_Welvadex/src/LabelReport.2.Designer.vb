Partial Public Class LabelReport
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
