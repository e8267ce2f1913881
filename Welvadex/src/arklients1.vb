''' <summary>
''' Fills an envelope layout, with the sender block built from GetAtslega values and the recipient
''' block from whichever client screen SetDataSource named. SetDataSource must therefore be called
''' before the DataInitialize event fires.
''' </summary>
Public Class arklients1
    Dim DataAvots As String
    ''' <summary>
    ''' Stores the source name. Only "frmklientu_sar" and "frmklients" are matched, and the
    ''' comparison is case-sensitive; any other value leaves Label2 unset.
    ''' </summary>
    Public Function SetDataSource(ByVal avots As String) As Boolean
        DataAvots = avots
    End Function
    ''' <summary>
    ''' From the list screen, the recipient comes from grid columns 1, 4, 5 and 6 of the current
    ''' row; with no row selected it shows an error and Label2 stays empty. From the single-client
    ''' screen, two text boxes are joined with a space to form the first line.
    ''' </summary>
    Private Sub arjklienti1_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
10:     On Error GoTo Err
100:    Label1.Text = GetAtslega("Company") & vbCrLf & GetAtslega("Iela") & vbCrLf & GetAtslega("Pilseta") & vbCrLf & GetAtslega("PastsID")
200:    If DataAvots = "frmklientu_sar" Then
210:        If IsNothing(frmKlientu_sar.IGrid1.CurRow) Then
220:            MessageBox.Show("Nav izvēlēts klients, kuru datus drukāt uz aploksnes!", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
221:        Else
222:            Label2.Text = frmKlientu_sar.IGrid1.Cells(frmKlientu_sar.IGrid1.CurRow.Index, 1).Text & vbCrLf & _
                          frmKlientu_sar.IGrid1.Cells(frmKlientu_sar.IGrid1.CurRow.Index, 4).Text & vbCrLf & _
                          frmKlientu_sar.IGrid1.Cells(frmKlientu_sar.IGrid1.CurRow.Index, 5).Text & vbCrLf & _
                          frmKlientu_sar.IGrid1.Cells(frmKlientu_sar.IGrid1.CurRow.Index, 6).Text
223:        End If
224:    ElseIf DataAvots = "frmklients" Then
230:        Label2.Text = frmklients.TextBox2.Text & " " & frmklients.TextBox0.Text & vbCrLf & _
                       frmklients.Text7.Text & vbCrLf & _
                       frmklients.Text1.Text & vbCrLf & _
                       frmklients.IGrid2.Cells(0, 0).Text
240:    End If

9999:   Exit Sub
' Erl reports the numeric label of the failing statement, which is why the body carries numbered
' labels.
Err:
10020:  Call Kluda(Me.Name, "arklients1_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
End Class
