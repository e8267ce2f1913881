Partial Class LabelReport2
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
