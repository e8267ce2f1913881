' A SectionReport whose constructor calls InitializeComponent once the base report has been
' constructed.
Imports GrapeCity.ActiveReports

Partial Public Class VatDeclarationReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Base disposal runs whether or not disposing is true.
        MyBase.Dispose(disposing)
    End Sub

End Class
