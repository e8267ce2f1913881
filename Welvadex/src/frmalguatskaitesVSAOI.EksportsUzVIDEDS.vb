Imports TenTec.Windows.iGridLib
Imports VB = Microsoft.VisualBasic
Imports DataTable = System.Data.DataTable

Partial Friend Class frmalguatskaitesVSAOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of three export routines by the year and month chosen in DateTimePicker1.
    ''' </summary>
    Private Sub EksportsUzVIDEDSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EksportsUzVIDEDSToolStripMenuItem.Click
        If DateTimePicker1.Value.Year >= 2009 And DateTimePicker1.Value.Year <= 2016 Then
            Eksport_To_VIDEDS_2009_2016()
        ElseIf DateTimePicker1.Value.Year >= 2018 And (DateTimePicker1.Value.ToString("yyyyMM") <= "202206") Then
            ' Six-digit "yyyyMM" strings compare in the same order as the months they spell, so
            ' text comparison works here; June 2022 gives "202206" and still lands in this branch.
            Eksport_To_VIDEDS_2020_xxxx()
        ElseIf DateTimePicker1.Value.ToString("yyyyMM") >= "202207" Then
            ' July 2022 gives "202207", fails the previous test, and matches here.
            Eksport_To_VIDEDS_2022()
        Else
            ' Only years before 2009 and the year 2017 reach this message.
            MessageBox.Show("Šis eksporta variants par " & DateTimePicker1.Value.Year & ".gadu netiek veidots!", WelvadexVersija(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class 'frmalguatskaitesVSAOI
