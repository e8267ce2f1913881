Partial Public Class DataSectionReport5
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        '
        'This call is required by the ActiveReports Designer.
        '
        InitializeComponent()

    End Sub

    'This method is an override in order to clean up the designer's resources after disposal.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
