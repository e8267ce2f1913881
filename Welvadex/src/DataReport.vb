Partial Public Class DataReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        'This call is required by the Active Reports Designer
        '
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Dispose method override
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Runs whether or not disposing is True, so the base report always releases its resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
