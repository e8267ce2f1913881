Partial Public Class LabelLayoutReport
    Inherits GrapeCity.ActiveReports.SectionReport


End Class
