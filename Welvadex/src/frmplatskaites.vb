' Lets the user pick filter values from four combo boxes filled from the database on load, and
' starts one of five reports, each placed in a PrePrintForm that is passed to ParaditF. In every
' combo the first entry carries item data -1, meaning no restriction, and each other entry carries
' the row ID read with it. Atlasebezdatuma turns the current selections into SQL AND fragments.
' ParbauditIrPL uses those fragments to count matching assets before Command2 and Command3 run
' their reports, so those two buttons stop with a message when nothing matches. Every routine
' sends its errors to Kluda with the form name, a routine label, Erl and the Err details.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' Holds no fields; the filter state lives only in the combos' selected items, so Atlasebezdatuma
''' reads the controls afresh each time it is called.
''' </summary>
Friend Class frmplatskaites
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Builds and runs arpl1 without calling ParbauditIrPL, so the filters are not checked first;
	''' the wait cursor covers report.Run and is reset before the form is handed to ParaditF.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        'jānosauc PirmsDruka forma
10:     On Error GoTo ErrorHandler
20:     Windows.Forms.Cursor.Current = Cursors.WaitCursor

100:    Dim forma1 As New PrePrintForm
110:    Dim report As New arpl1
120:    report.Run()
140:    forma1.Viewer1.Document = report.Document
150:    Windows.Forms.Cursor.Current = Cursors.Default
170:    ParaditF(forma1)

9000:   Exit Sub
' Resets the cursor before logging, because an error thrown by report.Run would otherwise leave
' the wait cursor set.
ErrorHandler:
9020:   Windows.Forms.Cursor.Current = Cursors.Default
9030:   Kluda(Me.Name, "ToolStripButton4_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' Checks first that the current filters match at least one asset; the cursor is switched to
    ''' waiting only after that check, so the message box appears with the normal cursor.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
10:     On Error GoTo ErrorHandler

30:     If ParbauditIrPL() = False Then
70:         MsgBox("Ar šādiem atlases nosacījumiem nav neviena pamatlīdzekļa. Mainiet atlases nosacījumus.")
71:         Exit Sub
        End If

90:     Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'jānosauc PirmsDruka forma
100:    Dim forma1 As New PrePrintForm
        'jānosauc atskaites parādīšanas Class vai modulis
110:    Dim report As New arpl2
120:    report.Run()
140:    forma1.Viewer1.Document = report.Document
        'jāsakrata atskaite
150:    Windows.Forms.Cursor.Current = Cursors.Default

170:    ParaditF(forma1)

9999:   Exit Sub

' Logs under the label Command2_Click, so Kluda's record names the handler that ran.
ErrorHandler:
10020:  Kluda(Me.Name, "Command2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' This uses the same check as Command2 and prints arpl3, the analytical and depreciation
    ''' card. The button starts hidden in the designer.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
10:     On Error GoTo ErrorHandler

30:     If ParbauditIrPL() = False Then
70:         MsgBox("Ar šādiem atlases nosacījumiem nav neviena pamatlīdzekļa. Mainiet atlases nosacījumus.")
71:         Exit Sub
        End If

90:     Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'jānosauc PirmsDruka forma
100:    Dim forma1 As New PrePrintForm
        'jānosauc atskaites parādīšanas Class vai modulis
110:    Dim report As New arpl3
120:    report.Run()
140:    forma1.Viewer1.Document = report.Document
        'jāsakrata atskaite
150:    Windows.Forms.Cursor.Current = Cursors.Default

170:    ParaditF(forma1)

9999:   Exit Sub

' An error inside ParbauditIrPL does not land here, because that function has its own handler and
' then returns True, so this handler goes on to run the report.
ErrorHandler:
10020:  Kluda(Me.Name, "Command3_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Same flow as Command1 but with arpl4, again with no filter check before the run.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        'jānosauc PirmsDruka forma
10:     On Error GoTo ErrorHandler
20:     Windows.Forms.Cursor.Current = Cursors.WaitCursor

100:    Dim forma1 As New PrePrintForm
110:    Dim report As New arpl4
120:    report.Run()
140:    forma1.Viewer1.Document = report.Document
150:    Windows.Forms.Cursor.Current = Cursors.Default
170:    ParaditF(forma1)

9999:   Exit Sub
' Logs under Command4_Click and then falls through to End Sub.
ErrorHandler:
10020:  Kluda(Me.Name, "Command4_Click", Erl, Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Runs arpl5 the same way as Command1 and Command4, without the ParbauditIrPL check.
    ''' </summary>
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        'jānosauc PirmsDruka forma
10:     On Error GoTo ErrorHandler
20:     Windows.Forms.Cursor.Current = Cursors.WaitCursor

100:    Dim forma1 As New PrePrintForm
110:    Dim report As New arpl5
120:    report.Run()
140:    forma1.Viewer1.Document = report.Document
150:    Windows.Forms.Cursor.Current = Cursors.Default
170:    ParaditF(forma1)

9999:   Exit Sub
ErrorHandler:
10020:  Kluda(Me.Name, "Command5_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

    ''' <summary>
    ''' Fills the date pickers and the four filter combos through one connection and one command,
    ''' replacing CommandText before each query and closing each reader before the next
    ''' ExecuteReader. Opened on 17 March, the date range is 1 March to now. Each combo first gets a
    ''' -1 entry that is selected, so Atlasebezdatuma always finds a valid SelectedIndex. Combo2
    ''' lists Klients rows with Tips 0, or with Tips 10 and Tips1 equal to PasuPersonasKlientsID,
    ''' ordered by Tips so the Tips 0 rows come first.
    ''' </summary>
    Private Sub frmplats_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrorHandler

20:     If Me.WindowState = FormWindowState.Normal Then
            ' Position and width are forced only for a normal window, so a maximized or minimized
            ' start state is left alone.
            Me.Left = 0
            Me.Top = 0
            Me.Width = 485
        End If

30:     Dim cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:     Dim dc As New VistaDB.Provider.VistaDBCommand("", cn)
32:     Dim dr As VistaDB.Provider.VistaDBDataReader
33:     cn.Open()

40:     DateTimePicker1.Value = DateSerial(Now.Year, Now.Month, 1)
43:     DateTimePicker2.Value = Now()

100:    Combo1.Items.Clear()
101:    Combo1.Items.Add("<Visas grupas>")
102:    VB6.SetItemData(Combo1, Combo1.Items.Count - 1, -1)
103:    Combo1.SelectedIndex = 0

110:    dc.CommandText = "SELECT * FROM PLgrupa ORDER BY PLgrupakods"
111:    dr = dc.ExecuteReader
120:    If dr.HasRows Then
130:        Do While dr.Read
140:            Combo1.Items.Add(CType(dr("PLgrupakods"), String) & "  " & CType(dr("PLgrupanosaukums"), String))
150:            VB6.SetItemData(Combo1, Combo1.Items.Count - 1, dr("PLgrupaID"))
170:        Loop
180:    End If
190:    dr.Close()

200:    Combo2.Items.Clear()
210:    Combo2.Items.Add("<Visas struktūrvienības>")
220:    VB6.SetItemData(Combo2, Combo2.Items.Count - 1, -1)
230:    Combo2.SelectedIndex = 0

240:    dc.CommandText = "SELECT KlientsID, Uzvards, Vards FROM Klients WHERE ((Tips = 10 AND Tips1 = " & CType(PasuPersonasKlientsID, String) & ") OR Tips = 0)" & " ORDER BY Tips, Uzvards, Vards"
241:    dr = dc.ExecuteReader
250:    If dr.HasRows Then
260:        Do While dr.Read
270:            Combo2.Items.Add(CType(dr("Uzvards"), String) & " " & CType(dr("Vards"), String))
280:            VB6.SetItemData(Combo2, Combo2.Items.Count - 1, dr("KlientsID"))
300:        Loop
310:    End If
320:    dr.Close()

400:    Combo3.Items.Clear()
410:    Combo3.Items.Add("<Visi darbinieki>")
420:    VB6.SetItemData(Combo3, Combo3.Items.Count - 1, -1)
430:    Combo3.SelectedIndex = 0

440:    dc.CommandText = "SELECT KlientsID, Uzvards, Vards FROM Klients WHERE Tips = 3 ORDER BY Uzvards, Vards"
441:    dr = dc.ExecuteReader
450:    If dr.HasRows Then
460:        Do While dr.Read
470:            Combo3.Items.Add(CType(dr("Uzvards"), String) & " " & CType(dr("Vards"), String))
480:            VB6.SetItemData(Combo3, Combo3.Items.Count - 1, dr("KlientsID"))
500:        Loop
510:    End If
520:    dr.Close()

600:    Combo4.Items.Clear()
610:    Combo4.Items.Add("<Visi pamatlīdzekļi>")
620:    VB6.SetItemData(Combo4, Combo4.Items.Count - 1, -1)
630:    Combo4.SelectedIndex = 0

640:    dc.CommandText = "SELECT PLsarakstsID, PLinvnr, PLnosaukums FROM PLsaraksts ORDER BY PLinvnr"
641:    dr = dc.ExecuteReader
650:    If dr.HasRows Then
660:        Do While dr.Read
670:            Combo4.Items.Add(CType(dr("PLinvnr"), String) & "  -  " & CType(dr("PLnosaukums"), String))
680:            VB6.SetItemData(Combo4, Combo4.Items.Count - 1, dr("PLsarakstsID"))
700:        Loop
710:    End If

1880:   dr.Close()

2550:   dc.Dispose()
2560:   cn.Close()
2570:   cn.Dispose()

9999:   Exit Sub
' Closes whatever was opened before the error; the Nothing checks are needed because the error may
' come before cn, dc or dr was assigned.
ErrorHandler:
10020:  Kluda(Me.Name, "Form_Load", Erl, Err.Number, Err.Source, Err.Description)
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        If dc IsNot Nothing Then dc.Dispose()
        If cn IsNot Nothing Then
            cn.Close()
            cn.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Each combo whose selected item data is not -1 adds one "AND column = id " fragment, in the
    ''' order group, unit, employee, asset, so the result can be appended straight after a WHERE
    ''' that already has a condition. Example: group ID 7 and asset ID 12, with the other two combos
    ''' on their first entry, give "AND PLgrupa.PLgrupaID = 7 AND PLsaraksts.PLsarakstsID = 12 ".
    ''' All four on the first entry give an empty string.
    ''' </summary>
    Function Atlasebezdatuma() As String
10:     On Error GoTo ErrorHandler

20:     Dim atlase As String
30:     atlase = ""
100:    If VB6.GetItemData(Combo1, Combo1.SelectedIndex) <> -1 Then
110:        atlase = atlase & "AND PLgrupa.PLgrupaID = " & VB6.GetItemData(Combo1, Combo1.SelectedIndex) & " "
120:    End If
130:    If VB6.GetItemData(Combo2, Combo2.SelectedIndex) <> -1 Then
140:        atlase = atlase & "AND PLstrukturvienibaID = " & VB6.GetItemData(Combo2, Combo2.SelectedIndex) & " "
150:    End If
160:    If VB6.GetItemData(Combo3, Combo3.SelectedIndex) <> -1 Then
170:        atlase = atlase & "AND PLklientsID = " & VB6.GetItemData(Combo3, Combo3.SelectedIndex) & " "
180:    End If

200:    If VB6.GetItemData(Combo4, Combo4.SelectedIndex) <> -1 Then
210:        atlase = atlase & "AND PLsaraksts.PLsarakstsID = " & VB6.GetItemData(Combo4, Combo4.SelectedIndex) & " "
220:    End If


250:    Atlasebezdatuma = atlase
9999:   Exit Function
' The logged label includes the fragments built so far, which shows how far the function got
' before the error.
ErrorHandler:
10020:  Kluda(Me.Name, "Function Atlasebezdatuma; Atlasebezdatuma=" & atlase, Erl, Err.Number, Err.Source, Err.Description)
        ' Leaves without assigning the result, so the caller receives Nothing, which adds nothing
        ' when concatenated.
        Exit Function

    End Function
    ''' <summary>
    ''' Counts matching assets by joining PLsaraksts to Klients on PLstrukturvienibaID and to
    ''' PLgrupa on PLgrupaID, then appending Atlasebezdatuma's fragments. An asset whose unit or
    ''' group has no matching row is not counted. Returns False only when the count is zero or less.
    ''' </summary>
    Private Function ParbauditIrPL() As Boolean
10:     On Error GoTo ErrorHandler
20:     ParbauditIrPL = True

30:     Dim connection As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
31:     Dim kom As New VistaDB.Provider.VistaDBCommand("", connection)

32:     connection.Open()

40:     Dim c As Integer


50:     Dim SQLvaicajumi As String

1000:   SQLvaicajumi = "SELECT COUNT(*) FROM Klients, PLsaraksts, PLgrupa "
1010:   SQLvaicajumi = SQLvaicajumi & " WHERE PLstrukturvienibaID = KlientsID "
1020:   SQLvaicajumi = SQLvaicajumi & " AND PLsaraksts.PLgrupaID = PLgrupa.PLgrupaID "
1030:   SQLvaicajumi = SQLvaicajumi & Atlasebezdatuma()
1040:   kom.CommandText = SQLvaicajumi

1050:   c = CType(kom.ExecuteScalar, Integer)
1060:   If c <= 0 Then ParbauditIrPL = False

1070:   kom.Dispose()
1080:   connection.Close()
1090:   connection.Dispose()

9999:   Exit Function
' The result was set to True at the start, so after any error the function returns True and the
' calling button goes on to run its report.
ErrorHandler:
10030:  Kluda(Me.Name, "Function ParbauditIrPL", Erl, Err.Number, Err.Source, Err.Description)
        Exit Function

    End Function
End Class
