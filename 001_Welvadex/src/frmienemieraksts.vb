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

    ''' <summary>The order's print in the layout chosen in ComboBox3.</summary>
    Protected Overrides Function Atskaite() As GrapeCity.ActiveReports.SectionReport
        If ComboBox3.SelectedIndex = 0 Then Return New arkasesienemord
        Return New ReceiptReport
    End Function
End Class
