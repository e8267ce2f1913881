Partial Public Class ListingReport
    Inherits GrapeCity.ActiveReports.SectionReport
    
    Public Sub New()
        MyBase.New
        
        'This call is required by the ActiveReports designer
        'Do not modify the following line
        Call InitializeComponent
        
    End Sub
    
    '''<summary>
    '''Clean up any resources being used.
    '''</summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
