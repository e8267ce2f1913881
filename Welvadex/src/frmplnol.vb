' Computes monthly code-10 or yearly code-11 depreciation entries in PLdati for the assets in
' PLsaraksts, or deletes such entries, depending on the option buttons read in Command1_Click. The
' load handler fills Combo1 with a leading all-assets item, then one item per PLgrupa row whose
' ItemData holds PLgrupaID. Each query adds a PLgrupaID filter only when an index above 0 is
' picked. DateTimePicker1 sets the end of the charge period, the date stamped on new entries and
' the day the delete path matches, so a delete on the same picked day removes what a run on that
' day wrote. Assets with any code-3 entry are left out of all three operations by the same NOT IN
' subquery.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Every operation reads Option1 to Option4, Combo1 and DateTimePicker1 at the moment of the click
''' and keeps nothing between runs, so each run starts again from what PLdati holds.
''' </summary>
Friend Class frmplnol
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Option3 chooses computing and Option4 deleting; when computing, Option1 picks the monthly
	''' code-10 calculation and Option2 the yearly code-11 one. If neither Option3 nor Option4 is
	''' checked, or Option3 is checked without Option1 or Option2, the click does nothing. The
	''' Boolean results of the called functions are not used here.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
10:     On Error GoTo eBailout

100:    If Option3.Checked = True Then    'aprēķināt nolietojumu

101:        If Option1.Checked = True Then
102:            AprekinatFinNolietojumu()
103:        ElseIf Option2.Checked = True Then
104:            AprekinatNodNolietojumu()
105:        End If
120:    ElseIf Option4.Checked = True Then    'Nodzēst nolietojumu
130:        Nodzestnolietojumu()
140:    End If


9200:   Exit Sub
' Only errors raised in this dispatch itself land here, because each called function has its own
' handler that reports and clears its error.
eBailout:
9230:   Kluda(Me.Name, "Command1_Click", Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()

	End Sub
	''' <summary>
	''' For each asset, SakVert is the sum of codes 1, 2 and 4, Noliet the sum of code-10 charges
	''' and LikvVertiba the sum of code-5 amounts. Months are counted from the latest code-10 date,
	''' or else the code-1 date, up to the picked month by comparing yyyyMM numbers: a last charge
	''' in month 3 and a pick in month 6 of the same year give 3. With neither date the start is the
	''' picked date, giving 0 months and no entry. The charge is SakVert x PLfinnoliet :100 :12 x
	''' months, rounded by Apalot, so 1200 at 20 for 3 months gives 60.
	''' </summary>
	Private Function AprekinatFinNolietojumu() As Boolean
10:     On Error GoTo eErrorHandler

30:     Dim Paraksts As String
40:     Dim sSQL As String
50:     Dim DatumsLidz As Date
60:     Dim Nomaksat As Decimal
70:     Dim NoAcumulet As Decimal
80:     Dim Komentari As String
81:     Dim DzestiNolieto As Integer
82:     DzestiNolieto = 0
83:     Dim LikvVertiba As Decimal

85:     Using cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
86:         Using cm As New VistaDB.Provider.VistaDBCommand("", cn)
87:             Dim dr As VistaDB.Provider.VistaDBDataReader

88:             cn.Open()

90:             Paraksts = "SELECT PLsaraksts.PLsarakstsID FROM PLdati, PLsaraksts" & _
                           " WHERE PLdati.PLSarakstsID = PLsaraksts.PLsarakstsID AND PLdatikods = 3"
100:            sSQL = "SELECT PLsaraksts.PLsarakstsID, "
110:            sSQL = sSQL & " SUM(IIF(PLdatikods = 1 OR PLdatikods = 2 OR PLdatikods = 4,PLsumplus,0)) AS SakVert, "
120:            sSQL = sSQL & " SUM(IIF(PLdatikods = 10, PLsumminus,0)) AS Noliet, "
130:            sSQL = sSQL & " MAX(IIF(PLdatikods = 10, PLdatidatums, Null)) AS NolDatums, "
131:            sSQL = sSQL & " MAX(IIF(PLdatikods = 1, PLdatidatums,Null)) AS SanDatums, "
140:            sSQL = sSQL & " MAX(PLfinnoliet) AS PLfinnoliet, "
141:            sSQL = sSQL & " SUM(IIF(PLdatikods=5, PLsumplus,0)) AS LikvVertiba "
150:            sSQL = sSQL & " FROM PLsaraksts, PLdati "
160:            sSQL = sSQL & " WHERE PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID AND "
170:            sSQL = sSQL & " PLsaraksts.PLsarakstsID NOT IN (" & Paraksts & ") "
190:            If Combo1.SelectedIndex > 0 Then
200:                sSQL = sSQL & " AND PLgrupaID = " & CStr(VB6.GetItemData(Combo1, Combo1.SelectedIndex))
210:            End If
220:            sSQL = sSQL & " GROUP BY PLsaraksts.PLsarakstsID"

300:            cm.CommandText = sSQL
310:            dr = cm.ExecuteReader

400:            Do While dr.Read()
410:                If IsNothing(dr.Item("NolDatums")) Or System.DBNull.Value.Equals(dr.Item("NolDatums")) Then
420:                    If IsNothing(dr.Item("SanDatums")) Or System.DBNull.Value.Equals(dr.Item("SanDatums")) Then
430:                        DatumsLidz = Me.DateTimePicker1.Value
440:                    Else
450:                        DatumsLidz = dr.Item("SanDatums")
460:                    End If
470:                Else
480:                    DatumsLidz = dr.Item("NolDatums")
490:                End If
500:                NoAcumulet = 0
510:                Do While Val(DatumsLidz.ToString("yyyyMM")) < Val(Me.DateTimePicker1.Value.ToString("yyyyMM"))
530:                    DatumsLidz = DateAdd(DateInterval.Month, 1, DatumsLidz)
540:                    NoAcumulet = NoAcumulet + 1
550:                Loop
560:                If IsNothing(dr.Item("LikvVertiba")) Or IsDBNull(dr.Item("LikvVertiba")) Then
                        ' A missing code-5 amount counts as 0, so the cap below becomes SakVert
                        ' minus Noliet. With SakVert 1200, LikvVertiba 100 and Noliet 1080 the cap
                        ' is 20, so a computed 60 is cut to 20. A cap at or below 0 gives no
                        ' entry, and a second run in the same month finds 0 months.
                        LikvVertiba = 0
                    Else
                        ' Otherwise the code-5 sum is held back from depreciation, leaving it as
                        ' the floor of the asset's remaining value.
                        LikvVertiba = dr.Item("LikvVertiba")
                    End If
600:                Dim iNolAmatlag As Integer
610:                Nomaksat = Apalot((((CDec(dr("SakVert")) * CDec(dr("PLfinnoliet"))) / 100) / 12) * NoAcumulet)

620:                Komentari = "Aprēķins: " & dr("SakVert") & "x" & dr("PLfinnoliet") & ":100:12x" & NoAcumulet
640:                If Nomaksat > (CDec(dr("Sakvert")) - LikvVertiba) - CDec(dr.Item("Noliet")) Then
650:                    Nomaksat = (CDec(dr("Sakvert")) - LikvVertiba) - CDec(dr.Item("Noliet"))
660:                End If
670:                If Nomaksat < 0 Then
680:                    Nomaksat = 0
690:                End If
700:                If Nomaksat > 0 Then
701:                    DzestiNolieto = DzestiNolieto + 1
710:                    AddPLdati(-1, dr.Item("PLsarakstsID"), Me.DateTimePicker1.Value, 0, Nomaksat, 10, Komentari)
810:                End If
910:            Loop

920:            dr.Close()
1000:        End Using
1010:    End Using

1020:    MessageBox.Show("Pamatlīdzekļu nolietojuma aprēķins veiksmīgi pabeigts " & CStr(DzestiNolieto) & " pamatlīdzekļiem !", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

9200:    Exit Function
' Entries already added through AddPLdati before the error are not undone here, and the message
' with the count of written assets is skipped.
eErrorHandler:
9220:    Me.Cursor = System.Windows.Forms.Cursors.Default
9230:    Kluda(Me.Name, "Function AprekinatFinNolietojumu", Erl, Err.Number, Err.Source, Err.Description)
9240:    Err.Clear()
    End Function
    ''' <summary>
    ''' Tax depreciation is charged once per calendar year on the remaining value. NoAcumulet is set
    ''' to 1, not incremented, so several missed years still charge one year. Example:
    ''' (1000-200)x25:100 = 200, capped at SakVert minus Noliet with no liquidation value. When
    ''' there is no code-11 entry and SanDatums is not null, the start is the last day of the
    ''' year before the picked one, so the first run charges one year. A run in a year that already
    ''' has a code-11 entry writes nothing.
    ''' </summary>
    Private Function AprekinatNodNolietojumu() As Boolean
10:     On Error GoTo eErrorHandler

30:     Dim Paraksts As String
40:     Dim sSQL As String
50:     Dim DatumsLidz As Date
60:     Dim Nomaksat As Decimal
70:     Dim NoAcumulet As Decimal
80:     Dim Komentari As String
81:     Dim DzestiNolieto As Integer
82:     DzestiNolieto = 0

85:     Using cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
86:         Using cm As New VistaDB.Provider.VistaDBCommand("", cn)
87:             Dim dr As VistaDB.Provider.VistaDBDataReader

88:             cn.Open()

90:             Paraksts = "SELECT PLsaraksts.PLsarakstsID FROM PLdati, PLsaraksts" & _
                           " WHERE PLdati.PLSarakstsID = PLsaraksts.PLsarakstsID AND PLdatikods = 3"
100:            sSQL = "SELECT PLsaraksts.PLsarakstsID, "
110:            sSQL = sSQL & " SUM(IIF(PLdatikods = 1 OR PLdatikods = 2 OR PLdatikods = 4,PLsumplus,0)) AS SakVert, "
120:            sSQL = sSQL & " SUM(IIF(PLdatikods = 11, PLsumminus,0)) AS Noliet, "
130:            sSQL = sSQL & " MAX(IIF(PLdatikods = 11, PLdatidatums, Null)) AS NolDatums, "
131:            sSQL = sSQL & " MAX(IIF(PLdatikods = 1, PLdatidatums,Null)) AS SanDatums, "
140:            sSQL = sSQL & " MAX(PLnodnoliet) AS PLnodnoliet "
150:            sSQL = sSQL & " FROM PLsaraksts, PLdati "
160:            sSQL = sSQL & " WHERE PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID AND "
170:            sSQL = sSQL & " PLsaraksts.PLsarakstsID NOT IN (" & Paraksts & ") "
190:            If Combo1.SelectedIndex > 0 Then
200:                sSQL = sSQL & " AND PLgrupaID = " & CStr(VB6.GetItemData(Combo1, Combo1.SelectedIndex))
210:            End If
220:            sSQL = sSQL & " GROUP BY PLsaraksts.PLsarakstsID"

300:            cm.CommandText = sSQL
310:            dr = cm.ExecuteReader
400:            Do While dr.Read()
410:                If IsNothing(dr.Item("NolDatums")) Or System.DBNull.Value.Equals(dr.Item("NolDatums")) Then
420:                    If IsNothing(dr.Item("SanDatums")) Or System.DBNull.Value.Equals(dr.Item("SanDatums")) Then
430:                        DatumsLidz = Me.DateTimePicker1.Value
440:                    Else
450:                        DatumsLidz = New Date(Me.DateTimePicker1.Value.Year - 1, 12, 31)
460:                    End If
470:                Else
480:                    DatumsLidz = dr.Item("NolDatums")
490:                End If
500:                NoAcumulet = 0
510:                Do While DatumsLidz.Year < Me.DateTimePicker1.Value.Year
530:                    DatumsLidz = DateAdd(DateInterval.Year, 1, DatumsLidz)
540:                    NoAcumulet = 1
550:                Loop
600:                Dim iNolAmatlag As Integer
610:                Nomaksat = NoAcumulet * Apalot(((CDec(dr("SakVert")) - CDec(dr("Noliet"))) * CDec(dr("PLnodnoliet"))) / 100)
620:                Komentari = "Aprēķins: (" & dr("SakVert") & "-" & dr("Noliet") & ")x" & dr("PLnodnoliet") & ":100"
640:                If Nomaksat > CDec(dr("Sakvert")) - CDec(dr("Noliet")) Then
650:                    Nomaksat = CDec(dr("Sakvert")) - CDec(dr("Noliet"))
660:                End If
670:                If Nomaksat < 0 Then
680:                    Nomaksat = 0
690:                End If
700:                If Nomaksat > 0 Then
701:                    DzestiNolieto = DzestiNolieto + 1
710:                    AddPLdati(-1, dr.Item("PLsarakstsID"), Me.DateTimePicker1.Value, 0, Nomaksat, 11, Komentari)
810:                End If
910:            Loop

920:           dr.Close()
1000:       End Using
1009:   End Using

1020:   MessageBox.Show("Pamatlīdzekļu nolietojuma aprēķins veiksmīgi pabeigts " & CStr(DzestiNolieto) & " pamatlīdzekļiem!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

9200:   Exit Function
' On failure the cursor is reset and the error is passed to Kluda with this function's name. The
' success message with its count is not shown for that run.
eErrorHandler:
9220:   Me.Cursor = System.Windows.Forms.Cursors.Default
9230:   Kluda(Me.Name, "Function AprekinatNodNolietojumu", Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Function
    ''' <summary>
    ''' Deletes, in one DELETE with a subquery, the code-10 entries when Option1 is checked or the
    ''' code-11 entries when Option2 is checked. Only entries dated on the picked day between
    ''' 00:00:00 and 23:59:59 are removed, code-3 assets are excluded, and the group filter is
    ''' applied. The day is written as zero-padded text, so month 3 day 7 becomes -03-07. Entries
    ''' stamped on other days, including earlier runs, are kept. The count shown is whatever
    ''' SQLizpilde returns.
    ''' </summary>
    Private Function Nodzestnolietojumu() As Boolean
10:     On Error GoTo eErrorHandler

30:     Dim Paraksts As String
40:     Dim sSQL As String
50:     Dim DzestiNolieto As Integer

90:     Paraksts = "SELECT PLsaraksts.PLsarakstsID FROM PLdati, PLsaraksts" & _
                   " WHERE PLdati.PLSarakstsID = PLsaraksts.PLsarakstsID AND PLdatikods = 3"
100:    sSQL = "SELECT PLdati.PLdatiID FROM PLdati, PLsaraksts WHERE PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID AND "
101:    sSQL = sSQL & " PLsaraksts.PLsarakstsID NOT IN (" & Paraksts & ") AND "
110:    If Option1.Checked = True Then
120:        sSQL = sSQL & " PLdatikods = 10 AND "
130:    ElseIf Option2.Checked = True Then
140:        sSQL = sSQL & " PLdatikods = 11 AND "
150:    End If
160:    sSQL = sSQL & " PLdatidatums >= '" & Me.DateTimePicker1.Value.Year.ToString("0000") & "-" & Me.DateTimePicker1.Value.Month.ToString("00") & "-" & Me.DateTimePicker1.Value.Day.ToString("00") & "T00:00:00' AND"
161:    sSQL = sSQL & " PLdatidatums <= '" & Me.DateTimePicker1.Value.Year.ToString("0000") & "-" & Me.DateTimePicker1.Value.Month.ToString("00") & "-" & Me.DateTimePicker1.Value.Day.ToString("00") & "T23:59:59'"

170:    If Combo1.SelectedIndex > 0 Then
180:        sSQL = sSQL & " AND PLgrupaID = " & CStr(VB6.GetItemData(Combo1, Combo1.SelectedIndex))
190:    End If
200:    DzestiNolieto = SQLizpilde("DELETE FROM PLdati WHERE PLdatiID IN (" & sSQL & ")", Me.Name & ", func Nodzestnolietojumu")

220:    MessageBox.Show("Nodzēšanas operācija veiksmīgi izpildīta " & CStr(DzestiNolieto) & " nolietojuma ierakstiem !", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

9200:   Exit Function
' No count is shown after an error, and Err.Clear lets the form keep running with nothing deleted
' by this call reported.
eErrorHandler:
9220:   Me.Cursor = System.Windows.Forms.Cursors.Default
9230:   Kluda(Me.Name, "Function Nodzestnolietojumu", Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()

    End Function

	
	''' <summary>
	''' Item 0 is the placeholder, and each later item gets its PLgrupaID as ItemData, so index n
	''' above 0 maps to the n-th group in PLgrupakods order. The compute and delete queries rely on
	''' this by treating index 0 as no filter. Selecting index 0 comes last, after the reader and
	''' the connection are closed.
	''' </summary>
	Private Sub frmplnol_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
10:     On Error GoTo eBailout

20:     Dim cn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
21:     Dim cm As New VistaDB.Provider.VistaDBCommand("", cn)
22:     Dim dr As VistaDB.Provider.VistaDBDataReader

23:     cn.Open()

30:     If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
40:         Me.SetBounds(0, 0, 558, 377)
60:     End If

100:    Me.DateTimePicker1.Value = Now
110:    Combo1.Items.Clear()
111:    Combo1.Items.Add("<visi pamatlīdzekļi>")
120:    cm.CommandText = "SELECT * FROM PLgrupa ORDER BY PLgrupakods"
121:    dr = cm.ExecuteReader
130:    Do While dr.Read
140:        Combo1.Items.Add(dr("PLgrupakods") & " - " & dr("PLgrupanosaukums"))
150:        VB6.SetItemData(Combo1, Combo1.Items.Count - 1, CInt(dr("PLgrupaID")))
170:    Loop
180:    dr.Close()
190:    cm.Dispose()

200:    cn.Close()
210:    cn.Dispose()
220:    Combo1.SelectedIndex = 0   'Visi pamati

9200:   Exit Sub
' Resets the cursor, reports through Kluda with the line from Erl and clears the error, so the
' form still opens even when the group list failed to fill.
eBailout:
9220:   Me.Cursor = System.Windows.Forms.Cursors.Default
9230:   Kluda(Me.Name, "Form_KeyPress", Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
	End Sub
End Class
