''' <summary>The cash payment order, printed by arkasesizdevord or PublicationReport; Label7 is its total.</summary>
Public Class frmizdevieraksts
    Inherits KasesOrderis

    Public Sub New()
        MyBase.New("Kases izdevumu orderis", IzdevumuOrderis, "txt-izdevier-", {"Kases izdevumu orderis", "Izdevumu dokuments"})
    End Sub

    Friend ReadOnly Property Label7 As Label
        Get
            Return Kopsumma
        End Get
    End Property

    ''' <summary>The order's print in the layout chosen in ComboBox3.</summary>
    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        If ComboBox3.SelectedIndex = 0 Then Return New arkasesizdevord
        Return New PublicationReport
    End Function
End Class
