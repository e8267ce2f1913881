Partial Public Class DesignedSectionReport2
    Private Rinda As Integer

    ''' <summary>
    ''' The PVN1 part I print of Frmpvn09 (frmpvn09), fed as its twin DesignedSectionReport feeds frmpvn08's: the
    ''' period and VAT number boxes, then one line per IGridPVN1I row in fields "1" to "8".
    ''' </summary>
    Private Sub DesignedSectionReport2_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        For Nr As Integer = 1 To 8
            Fields.Add(CStr(Nr))
        Next
        ArPeriods(Frmpvn09.ComboBox1, Frmpvn09.ComboBox2, {Label122, Label123, Label124, Label125}, {Label127, Label128},
                  {Label119, Label131, Label133, Label135, Label137, Label139}, {Label152, Label151, Label150, Label149, Label148, Label147, Label146, Label145, Label144, Label143, Label142})
        Label389.Text = ArAtbildigais()
    End Sub

    Private Sub DesignedSectionReport2_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ArRinda(Me, Frmpvn09.IGridPVN1I, Rinda, eArgs, "1 2 DarVeids Summa PVN 6 7 8")
    End Sub

    Private Sub DesignedSectionReport2_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        arSetAinava(Me)
    End Sub
End Class
