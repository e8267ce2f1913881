''' <summary>
''' A forecast non-taxable minimum per month for a period (AlgaNeapliekMin) of the employee shown on
''' Frmdarbinieks: a new one while its IGridPrognNeapliekMinimums.Tag is -1, else the period whose id
''' the Tag holds. Dates as in frmAlgaNodGramatinaJauns.
''' </summary>
Partial Class frmAlgaPrognNeaapliekMinJauns
    ''' <summary>
    ''' Holds -1 for a new period, else the AlgaNeapliekMin id; it is read from the card grid's Tag
    ''' on load, and the save picks INSERT or UPDATE by it.
    ''' </summary>
    Private AlgaNeapliekMinID As Integer

    ''' <summary>
    ''' RāditPeriodu fills the pickers and caption; the amount shows 0.00 for a new period, else the
    ''' stored sum formatted to two decimals.
    ''' </summary>
    Private Sub frmAlgaPrognNeaapliekMinJauns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler
20:     AlgaNeapliekMinID = CInt(Frmdarbinieks.IGridPrognNeapliekMinimums.Tag)
30:     Dim Periods As DataTable = Zalktis_DAL.DAL.GetDataTable(Name, "SELECT * FROM AlgaNeapliekMin WHERE AlgaNeapliekMinID = @ID", {"@ID"}, {AlgaNeapliekMinID})
40:     frmAlgaNodGramatinaJauns.RāditPeriodu(Me, Periods, DateTimePickerNo, DateTimePickerLidz)
50:     TextBox1.Text = If(Periods.Rows.Count = 0, 0D, CDec(Periods.Rows(0)("AlgaNeapliekMinimums"))).ToString("0.00")
9999:   Exit Sub
' Any failure above is logged by Kluda with the Erl label it stopped at, then cleared, leaving the
' dialog open.
ErrorHandler:
10020:  Kluda(Me.Name, "frmAlgaPrognNeaapliekMinJauns_Load", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub

    ''' <summary>
    ''' Val reads the leading number with a period as the decimal point, so "25.50" saves 25.5 and
    ''' text with no leading number saves 0; both statements get the same five parameters.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
10:     On Error GoTo ErrorHandler
20:     If Not frmAlgaNodGramatinaJauns.PeriodsDerigs(DateTimePickerNo, DateTimePickerLidz, AlgaNeapliekMinID = -1) Then Exit Sub
30:     Zalktis_DAL.DAL.CRUD(Name, If(AlgaNeapliekMinID = -1, "INSERT INTO AlgaNeapliekMin (KlientsID, DatumsNo, DatumsLidz, AlgaNeapliekMinimums) VALUES (@KlientsID, @DatumsNo, @DatumsLidz, @Summa)",
                                      "UPDATE AlgaNeapliekMin SET DatumsNo = @DatumsNo, DatumsLidz = @DatumsLidz, AlgaNeapliekMinimums = @Summa WHERE AlgaNeapliekMinID = @ID"),
                             {"@ID", "@KlientsID", "@DatumsNo", "@DatumsLidz", "@Summa"},
                             {AlgaNeapliekMinID, Frmdarbinieks.KlientsID, DateTimePickerNo.Value.Date, frmAlgaNodGramatinaJauns.PeriodaBeigas(DateTimePickerLidz), CDec(Val(TextBox1.Text))})
40:     Frmdarbinieks.paradit()
50:     Me.Close()
9999:   Exit Sub
' Same handling as on load: logged with the Erl label, cleared, and the dialog stays open, so
' nothing is refreshed.
ErrorHandler:
10020:  Kluda(Me.Name, "ToolStripMenuItem1_Click", Erl, Err.Number, Err.Source, Err.Description)
10030:  Err.Clear()
    End Sub
End Class
