''' <summary>The cash receipt order, printed by arkasesienemord or ReceiptReport; Label8 is its total.</summary>
Public Class frmienemieraksts
    Inherits KasesOrderis

    Public Sub New()
        MyBase.New("Kases ieņēmumu orderis", IenemumuOrderis, "txt-ienemier-", {"Kases ieņēmumu orderis", "Ieņēmumu dokuments"})
    End Sub

    Friend ReadOnly Property Label8 As Label
        Get
            Return Kopsumma
        End Get
    End Property

    Protected Overrides Function Atskaite(ByVal Izdruka As Integer) As GrapeCity.ActiveReports.SectionReport
        If Izdruka = 0 Then Return New arkasesienemord
        Return New ReceiptReport
    End Function
End Class
