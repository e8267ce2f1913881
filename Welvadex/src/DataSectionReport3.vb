' A section report whose constructor runs InitializeComponent after base setup, with disposal
' handled entirely by the base report.
Partial Public Class DataSectionReport3
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
