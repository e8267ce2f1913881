''' <summary>The cash payment order, printed by arkasesizdevord or PublicationReport; Label7 is its total.</summary>
Public Class frmizdevieraksts
    Inherits KasesOrderis

    Public Sub New()
        MyBase.New("Kases izdevumu orderis", IzdevumuOrderis, "txt-izdevier-", ("Kases izdevumu orderis", Function() New arkasesizdevord), ("Izdevumu dokuments", Function() New PublicationReport))
    End Sub

    Friend ReadOnly Property Label7 As Label
        Get
            Return Kopsumma
        End Get
    End Property
End Class
