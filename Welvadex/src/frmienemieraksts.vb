''' <summary>The cash receipt order, printed by arkasesienemord or ReceiptReport; Label8 is its total.</summary>
Public Class frmienemieraksts
    Inherits KasesOrderis

    Public Sub New()
        MyBase.New("Kases ieņēmumu orderis", IenemumuOrderis, "txt-ienemier-", ("Kases ieņēmumu orderis", Function() New arkasesienemord), ("Ieņēmumu dokuments", Function() New ReceiptReport))
    End Sub

    Friend ReadOnly Property Label8 As Label
        Get
            Return Kopsumma
        End Get
    End Property
End Class
