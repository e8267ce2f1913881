Partial Public Class ActiveSectionReport
    Private Rinda As Integer

    ''' <summary>
    ''' The PVN1 part II print of VatInputForm, fed as its twin ActiveListingReport feeds frmpvn09's:
    ''' the period and VAT number boxes, then one line per PvnSummaryGrid row in fields "1" to "9".
    ''' </summary>
    Private Sub ActiveSectionReport_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        For Nr As Integer = 1 To 9
            Fields.Add(CStr(Nr))
        Next
        ArPeriods(VatInputForm.ComboBox1, VatInputForm.ComboBox2, {Label122, Label123, Label124, Label125}, {Label127, Label128},
                  {Label119, Label131, Label133, Label135, Label137, Label139}, {Label152, Label151, Label150, Label149, Label148, Label147, Label146, Label145, Label144, Label143, Label142})
        Label389.Text = ArAtbildigais()
    End Sub

    Private Sub ActiveSectionReport_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ArRinda(Me, VatInputForm.PvnSummaryGrid, Rinda, eArgs, "1 2 3 4 5 6 7 8 9")
    End Sub

    Private Sub ActiveSectionReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        arSetAinava(Me)
    End Sub
End Class
