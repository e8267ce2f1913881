' Defines an ActiveReports section report whose constructor runs designer-generated setup and
' whose disposal defers to the base report.
Imports GrapeCity.ActiveReports.Document

Partial Public Class DesignedSectionReport2
    Inherits GrapeCity.ActiveReports.SectionReport

    Sub New()
        MyBase.New()
        'Required for Windows Form Designer support
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Called whatever the flag's value, so the base report always gets to release its
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
