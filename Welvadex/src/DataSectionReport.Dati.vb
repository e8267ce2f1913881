Partial Public Class DataSectionReport

    ''' <summary>
    ''' The return print of VatEntryForm (frmpvn07), filled as its twin DataSectionReport3 fills
    ''' frmpvn08's: the period and VAT number boxes (on both pages), the company, each return row's
    ''' amount from IGridPVN by row key and column, the refund to the account and the responsible person.
    ''' </summary>
    Private Sub DataSectionReport_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        ' Boxes run from Label152 down to Label142 and take characters 3 to 13 of the VAT number,
        ' as ArPeriods fills them.
        Dim Pvn() As GrapeCity.ActiveReports.SectionReportModel.Label = {Label152, Label151, Label150, Label149, Label148, Label147, Label146, Label145, Label144, Label143, Label142}
        ArPeriods(VatEntryForm.ComboBox1, VatEntryForm.ComboBox2, {Label122, Label123, Label124, Label125}, {Label127, Label128}, {Label119, Label131, Label133, Label135, Label137, Label139}, Pvn)
        ' The second page's boxes copy the first page's text index by index, so both arrays must
        ' keep the same length and order.
        Dim Pvn2() As GrapeCity.ActiveReports.SectionReportModel.Label = {Label280, Label278, Label277, Label276, Label275, Label274, Label273, Label272, Label271, Label270, Label269}
        For i As Integer = 0 To Pvn.Length - 1
            Pvn2(i).Text = Pvn(i).Text
        Next
        Label158.Text = GetAtslega("Company")
        ' Each tuple is the box, the IGridPVN row key and the column; "67-57" and "P-S" appear
        ' twice to fill one box from column 4 and one from column 6.
        For Each Lodzins In {(Label161, "40", 2), (Label164, "41", 2), (Label6, "4101", 2), (Label169, "42", 2), (Label170, "43", 2), (Label173, "44", 2),
                             (Label176, "45", 2), (Label179, "46", 2), (Label182, "47", 2), (Label185, "48", 2), (Label188, "4801", 2), (Label191, "4802", 2),
                             (Label194, "49", 2), (Label197, "50", 2), (Label200, "51", 2), (Label206, "52", 6), (Label209, "53", 6), (Label212, "54", 6),
                             (Label215, "55", 6), (Label218, "56", 6), (Label221, "60", 4), (Label224, "61", 4), (Label227, "62", 4), (Label230, "63", 4),
                             (Label233, "64", 4), (Label3, "65", 4), (Label284, "66", 4), (Label290, "67-57", 4), (Label291, "67-57", 6),
                             (Label308, "P-S", 4), (Label309, "P-S", 6), (Label310, "70", 4), (Label311, "80", 6)}
            Lodzins.Item1.Text = VatEntryForm.IGridPVN.Cells(Lodzins.Item2, Lodzins.Item3).Text
        Next
        ' The box is cleared when CheckBox2 is not ticked, so an earlier mark never stays.
        Label343.Text = If(VatEntryForm.CheckBox2.Checked, "X", "")
        Label346.Text = VatEntryForm.TextBox1.Text
        Dim Iban() As GrapeCity.ActiveReports.SectionReportModel.Label = {Label348, Label349, Label350, Label351, Label352, Label353, Label354, Label355, Label356, Label357, Label358,
                                                                          Label359, Label360, Label361, Label362, Label363, Label364, Label365, Label366, Label367, Label368}
        ' Each box takes one character of TextBox2, up to the first 21; Mid returns an empty
        ' string past the end, so a shorter text leaves the trailing boxes blank and a longer one
        ' is cut off.
        For i As Integer = 0 To Iban.Length - 1
            Iban(i).Text = Mid(VatEntryForm.TextBox2.Text, i + 1, 1)
        Next
        ' Unlike ArAtbildigais, this page always prints the director's title and name, whatever
        ' atbildigapersona holds.
        Label369.Text = GetAtslega("DirektorsAmats")
        Label373.Text = GetAtslega("Direktors")
        Label375.Text = GetAtslega("Phone")
        Label388.Text = WelvadexVersija()
    End Sub

    Private Sub DataSectionReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        arSetPortrets(Me)
    End Sub
End Class
