Partial Public Class ActiveListingReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        ' The base report must exist before the designer adds its sections.
        MyBase.New()
        '
        'This call is required by the designer.
        '
        InitializeComponent()
    End Sub

    'Clean up any resources being used.
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        ' Runs on both explicit and finalizer paths so the base report always releases resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
