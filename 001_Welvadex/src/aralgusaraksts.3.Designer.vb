Partial Public Class aralgusaraksts
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
