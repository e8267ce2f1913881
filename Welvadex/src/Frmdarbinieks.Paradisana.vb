' Fills the employee form's tabs from the database and handles three buttons on the events and
' leave tabs. ParādīšanasOperācijas looks at which SSTab1 tab is selected and loads only that tab.
' Single settings each come from one KlientaNotikums record per code, fetched through
' GetKlientaNotikumsUniKlientsIDunTips using one shared tTKN object. List tabs are cleared and
' rebuilt from SQL queries filtered by the form's KlientsID. The button handlers open entry forms
' or delete the selected event, and each routine reports errors through Kluda together with the
' Erl line label.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Frmdarbinieks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads only the tab that is currently selected, matched by its lower-cased Name. Each list
    ''' tab is cleared before it is refilled, so calling this again reloads the tab instead of
    ''' adding duplicate rows. When the Select ends, including the unknown-tab branch, the tab name
    ''' is stored in PedejaisAizpildesTabID; an error jumps to ErrorHandler and skips that
    ''' assignment.
    ''' </summary>
    Private Sub ParādīšanasOperācijas()
10:     On Error GoTo ErrorHandler
20:     Dim tTKN As New TabulaKlientaNotikums
        ' One reader variable is reused by every list case, and each case closes it before
        ' leaving, so only one reader is open on the connection at a time.
        Dim dr As VistaDB.Provider.VistaDBDataReader

70:     Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
71:         Using mycmd As New VistaDB.Provider.VistaDBCommand("", cnn)

100:            cnn.Open()
200:            Select Case SSTab1.SelectedTab.Name.ToLower
                    ' Each setting on this tab is kept as a text value in a KlientaNotikums record
                    ' with its own code. The pattern is always the same: set the code and the
                    ' client, call the lookup, then read KlientaNotikumsID and
                    ' KlientaNotikumaTeksts back from the same tTKN object.
                    Case "pamatdati"
2760:
2770:                   tTKN.KlientaNotikumaKods = "10001"
                        ' KlientsID is set again before every lookup because the same tTKN
                        ' instance is reused for all codes in this routine.
                        tTKN.KlientsID = KlientsID
2771:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)
2780:                   If tTKN.KlientaNotikumsID > -1 Then
                            ' The stored text is turned into a number with Val and handed to
                            ' AutoSetIDCombo, so the combo is set from a stored ID value rather
                            ' than from a list position.
                            AutoSetIDCombo(Combo1, Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            ' With no record, Combo1 is left with nothing selected, unlike the
                            ' other combos, which fall back to their first item.
                            Combo1.SelectedIndex = -1
                        End If

2790:                   tTKN.KlientaNotikumaKods = "10011"
                        tTKN.KlientsID = KlientsID
2800:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)
2810:                   If tTKN.KlientaNotikumsID > -1 Then
                            ' This value is stored as whole hundredths. For example, the text
                            ' "12345" becomes 12345 / 100 = 123.45 and is shown as "123.45".
                            ' Non-numeric text gives Val = 0 and is shown as "0.00".
                            TextBox1.Text = CDec(Val(tTKN.KlientaNotikumaTeksts) / 100).ToString("0.00")
                        Else
                            TextBox1.Text = "0.00"
                        End If

2820:                   tTKN.KlientaNotikumaKods = "10012"
                        tTKN.KlientsID = KlientsID
2830:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)
2840:                   If tTKN.KlientaNotikumsID > -1 Then
                            ' This value is stored in ten-thousandths. For example, "12500" gives
                            ' 1.25 and is shown as "1.25", while "12345" gives 1.2345 and keeps
                            ' all four decimals because of the optional ## digits.
                            TextBox2.Text = CDec(Val(tTKN.KlientaNotikumaTeksts) / 10000).ToString("0.00##")
                        Else
                            TextBox2.Text = "0.00"
                        End If

2850:                   tTKN.KlientaNotikumaKods = "10013"
                        tTKN.KlientsID = KlientsID
2860:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)

2870:                   If tTKN.KlientaNotikumsID > -1 Then
                            ' This text and the code below are shown exactly as stored, with no
                            ' number conversion. A missing record clears the box so that a value
                            ' left from another client does not remain.
                            Text3.Text = tTKN.KlientaNotikumaTeksts
                        Else
                            Text3.Text = ""
                        End If

2880:                   tTKN.KlientaNotikumaKods = "10014"
                        tTKN.KlientsID = KlientsID
2890:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)

2900:                   If tTKN.KlientaNotikumsID > -1 Then
                            txtProfesijasKods.Text = tTKN.KlientaNotikumaTeksts
                        Else
                            txtProfesijasKods.Text = ""
                        End If

3040:                   tTKN.KlientaNotikumaKods = "10024"
                        tTKN.KlientsID = KlientsID
3050:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)

3060:                   If tTKN.KlientaNotikumsID > -1 Then
                            AutoSetIDCombo(Combo3, Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            ' With no record the first item is selected, so Combo3 always shows
                            ' some choice.
                            Combo3.SelectedIndex = 0
                        End If


3250:                   tTKN.KlientaNotikumaKods = "10026"
                        tTKN.KlientsID = KlientsID
3260:                   GetKlientaNotikumsUniKlientsIDunTips(tTKN)

3270:                   If tTKN.KlientaNotikumsID > -1 Then
                            ' Copied as stored; a missing record gives an empty box.
                            Text8.Text = tTKN.KlientaNotikumaTeksts
                        Else
                            Text8.Text = ""
                        End If


                    ' Lists the client's general events. The LEN filter keeps only types shorter
                    ' than four characters, so five-character codes such as the '10050' leave
                    ' records and the per-setting codes are left out. Rows are ordered by date and
                    ' then by type.
                    Case "notikumi"
3300:                   IGrid1.Rows.Clear()

3320:                   mycmd.CommandText = "SELECT * FROM KlientaNotikums WHERE KlientsID = " & KlientsID & " AND LEN(KlientaNotikumaTips) < 4 ORDER BY KlientaNotikumaDatums,KlientaNotikumaTips"

3330:                   dr = mycmd.ExecuteReader()

3340:                   Do While dr.Read()

3350:                       IGrid1.Rows.Add()

3360:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "0").Value = CInt(dr("KlientaNotikumsID"))
3370:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "1").Value = CDate(dr("KlientaNotikumaDatums"))
3380:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "2").Value = Convert.ToString(dr("KlientaNotikumaDokuments"))
3381:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "3").Value = Convert.ToString(dr("KlientaNotikumaDokumentsNr"))
3390:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "4").Value = CStr(dr("KlientaNotikumaTips"))
3400:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "5").Value = Convert.ToString(dr("KlientaNotikumaTeksts"))
3410:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "ValstsKods").Value = Convert.ToString(dr("ValstsKods"))
3411:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "ProfKods").Value = Convert.ToString(dr("ProfKods"))
3420:
                        Loop
3421:                   dr.Close()

3460:                   IGrid1.Cols.AutoWidth()

3466:                   IGrid1.Rows.AutoHeight()

                    ' Lists only the leave records, type '10050', ordered by start date and then
                    ' by end date. Each row has both a start and an end date, and both are
                    ' converted with CDate.
                    Case "atvalinajumi"
6400:                   IGrid2.Rows.Clear()

6410:                   mycmd.CommandText = "SELECT * FROM KlientaNotikums WHERE KlientsID = " & KlientsID & " AND KlientaNotikumaTips = '10050' ORDER BY KlientaNotikumaDatums,KlientaNotikumaDatumsBeigas"

6420:                   dr = mycmd.ExecuteReader()

6430:                   Do While dr.Read()

6440:                       IGrid2.Rows.Add()

6450:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "0").Value = CInt(dr("KlientaNotikumsID"))
6460:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "1").Value = CDate(dr("KlientaNotikumaDatums"))
6470:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "2").Value = CDate(dr("KlientaNotikumaDatumsBeigas"))
6471:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "3").Value = Convert.ToString(dr("KlientaNotikumaDokuments"))
6480:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "4").Value = Convert.ToString(dr("KlientaNotikumaDokumentsNr"))
6490:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "5").Value = ConvertToDecimal(dr("KlientaNotikumaSumma"))
6491:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "6").Value = Convert.ToString(dr("KlientaNotikumaTeksts"))
6510:
                        Loop

6520:                   dr.Close()
6560:                   IGrid2.Cols("1").AutoWidth()
6570:                   IGrid2.Cols("2").AutoWidth()
6580:                   IGrid2.Cols("3").AutoWidth()
6590:                   IGrid2.Cols("4").AutoWidth()
6600:                   IGrid2.Cols("5").AutoWidth()
6610:                   IGrid2.Cols("6").AutoWidth()

6630:                   IGrid2.Rows.AutoHeight()

                    ' Loads the salary book settings from the same per-code records as the basic
                    ' data tab, then rebuilds the AlgaGramatina period list for this client.
                    Case "algasgramatina"
12950:                  tTKN.KlientaNotikumaKods = "10021"
                        ' Reset before each lookup, as on the basic data tab.
                        tTKN.KlientsID = KlientsID
12960:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

12970:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Text4, Text5 and Text6 below show their stored values unchanged and
                            ' are cleared when no record exists.
                            Text4.Text = tTKN.KlientaNotikumaTeksts
                        Else
                            Text4.Text = ""
                        End If

12980:                  tTKN.KlientaNotikumaKods = "10022"
                        tTKN.KlientsID = KlientsID
12990:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

13000:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Copied as stored; a missing record gives an empty box.
                            Text5.Text = tTKN.KlientaNotikumaTeksts
                        Else
                            Text5.Text = ""
                        End If
13010:                  tTKN.KlientaNotikumaKods = "10023"
                        tTKN.KlientsID = KlientsID
13020:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

13030:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Copied as stored; a missing record gives an empty box.
                            Text6.Text = tTKN.KlientaNotikumaTeksts
                        Else
                            Text6.Text = ""
                        End If
13130:                  tTKN.KlientaNotikumaKods = "10031"
                        tTKN.KlientsID = KlientsID
13140:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

13150:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Set by stored ID through AutoSetIDCombo; a missing record falls back
                            ' to the first item.
                            AutoSetIDCombo(Combo5, Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            Combo5.SelectedIndex = 0
                        End If

13160:                  tTKN.KlientaNotikumaKods = "10032"
                        tTKN.KlientsID = KlientsID
13170:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

13180:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Val keeps the leading number and CInt rounds it to a whole number,
                            ' so "12.7" is shown as "13" and "abc" is shown as "0". With Option
                            ' Strict Off, the Integer is converted to text when it is assigned.
                            Text7.Text = CInt(Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            Text7.Text = CStr(0)
                        End If
13220:                  tTKN.KlientaNotikumaKods = "10034"
                        tTKN.KlientsID = KlientsID
13230:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

13240:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Here the stored number is used directly as the list position, not
                            ' matched as an ID. For example, "2" selects the third item.
                            Combo7.SelectedIndex = CInt(Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            Combo7.SelectedIndex = 0
                        End If

13250:                  tTKN.KlientaNotikumaKods = "10035"
                        tTKN.KlientsID = KlientsID
13260:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

13270:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Also used as a list position; a missing record selects item 0.
                            CBIesniegumsAtbrNo20.SelectedIndex = CInt(Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            CBIesniegumsAtbrNo20.SelectedIndex = 0
                        End If

16400:                  IGridAlgaNodGramatina.Rows.Clear()

16410:                  mycmd.CommandText = "SELECT * FROM AlgaGramatina WHERE KlientsID= " & KlientsID & " ORDER BY DatumsNo, DatumsLidz"

16420:                  dr = mycmd.ExecuteReader()

16430:                  Do While dr.Read()
16440:                      IGridAlgaNodGramatina.Rows.Add()

16450:                      IGridAlgaNodGramatina.Cells(IGridAlgaNodGramatina.Rows.Count - 1, "ID").Value = CInt(dr("AlgaGramatinaID"))
16460:                      IGridAlgaNodGramatina.Cells(IGridAlgaNodGramatina.Rows.Count - 1, "DatumsNo").Value = CDate(dr("DatumsNo"))
                            ' A null end date leaves the cell empty, meaning the period has no
                            ' recorded end.
                            If IsDBNull(dr("DatumsLidz")) Then
16480:
                            Else
                                ' An end date in year 9999 is also left blank, so it is shown the
                                ' same way as a null end.
                                If CDate(dr("DatumsLidz")).Year = 9999 Then
16481:
                                Else
16500:                              IGridAlgaNodGramatina.Cells(IGridAlgaNodGramatina.Rows.Count - 1, "DatumsLidz").Value = CDate(dr("DatumsLidz"))
16510:
                                End If
                            End If
16511:
                        Loop

16520:                  dr.Close()

16560:                  IGridAlgaNodGramatina.Cols.AutoWidth()
16630:                  IGridAlgaNodGramatina.Rows.AutoHeight()

                    ' Rebuilds the list of non-taxable minimum periods with the same blank-end
                    ' rules as the salary book list. The amount is converted with CDec, so a null
                    ' amount raises an error and goes to ErrorHandler.
                    Case "neapliekminimums"
18400:                  IGridPrognNeapliekMinimums.Rows.Clear()

18410:                  mycmd.CommandText = "SELECT * FROM AlgaNeapliekMin WHERE KlientsID= " & KlientsID & " ORDER BY DatumsNo, DatumsLidz"

18420:                  dr = mycmd.ExecuteReader()

18430:                  Do While dr.Read()
18440:                      IGridPrognNeapliekMinimums.Rows.Add()

18450:                      IGridPrognNeapliekMinimums.Cells(IGridPrognNeapliekMinimums.Rows.Count - 1, "ID").Value = CInt(dr("AlgaNeapliekMinID"))
18460:                      IGridPrognNeapliekMinimums.Cells(IGridPrognNeapliekMinimums.Rows.Count - 1, "DatumsNo").Value = CDate(dr("DatumsNo"))
18461:                      If IsDBNull(dr("DatumsLidz")) Then
18462:
                            Else
                                ' Year 9999 end dates are shown blank, the same as nulls.
                                If CDate(dr("DatumsLidz")).Year = 9999 Then
18463:
                                Else
18464:                              IGridPrognNeapliekMinimums.Cells(IGridPrognNeapliekMinimums.Rows.Count - 1, "DatumsLidz").Value = CDate(dr("DatumsLidz"))
18465:
                                End If
                            End If

18466:                      IGridPrognNeapliekMinimums.Cells(IGridPrognNeapliekMinimums.Rows.Count - 1, "AlgaNeapliekMinimums").Value = CDec(dr("AlgaNeapliekMinimums"))
18510:
                        Loop

18520:                  dr.Close()

18560:                  IGridPrognNeapliekMinimums.Cols.AutoWidth()
18630:                  IGridPrognNeapliekMinimums.Rows.AutoHeight()

                    ' Sets the current status combo from code 10025, then rebuilds the history of
                    ' dated social insurance status periods for this client.
                    Case "vsaoistatuss"
19070:                  tTKN.KlientaNotikumaKods = "10025"
                        tTKN.KlientsID = KlientsID
19080:                  GetKlientaNotikumsUniKlientsIDunTips(tTKN)

19090:                  If tTKN.KlientaNotikumsID > -1 Then
                            ' Set by stored ID; a missing record selects the first item.
                            AutoSetIDCombo(Combo4, Val(tTKN.KlientaNotikumaTeksts))
                        Else
                            Combo4.SelectedIndex = 0
                        End If

19400:                  IGridVSAOIStatuss.Rows.Clear()

19410:                  mycmd.CommandText = "SELECT * FROM AlgaVSAOISTatuss WHERE KlientsID= " & KlientsID & " ORDER BY DatumsNo, DatumsLidz"

19420:                  dr = mycmd.ExecuteReader()

19430:                  Do While dr.Read()

19440:                      IGridVSAOIStatuss.Rows.Add()

19450:                      IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "ID").Value = CInt(dr("AlgaVSAOIStatussID"))
19460:                      IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "DatumsNo").Value = CDate(dr("DatumsNo"))
19470:                      If IsDBNull(dr("DatumsLidz")) Then
19480:
                            Else
                                ' Year 9999 end dates are shown blank, the same as nulls.
                                If CDate(dr("DatumsLidz")).Year = 9999 Then
19481:
                                Else
19500:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "DatumsLidz").Value = CDate(dr("DatumsLidz"))
19510:
                                End If
                            End If
19520:                      Select Case CInt(dr("StatussID"))
                                ' Each numeric StatussID is shown as a fixed label. Codes 0 to 6
                                ' and 100 have names, and any other value falls to Case Else.
                                Case 0
19530:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Vispārējā likme"
19540:
                                Case 1
19550:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Pensionārs"
19560:
                                Case 2
19570:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Izdienas pensionārs, invalīds-spec.pens.saņēmējs"
19580:
                                Case 3
19590:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Vispārējā likme soda izciešanas vietā"
19600:
                                Case 4
19610:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Pensionārs soda izciešanas vietā"
19620:
                                Case 5
19630:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Valdes loceklis"
19640:
                                Case 6
19650:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Pensionārs-valdes loceklis"
19660:
                                ' Code 100 is the only named code outside the 0 to 6 run.
                                Case 100
19670:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Neapdrošināts"
19680:

                                ' Any unlisted code, for example 7, is shown as an error status
                                ' instead of raising an exception.
                                Case Else
19690:                              IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.Rows.Count - 1, "StatussID").Value = "Kļūdains statuss"
19700:
                            End Select
20510:
                        Loop

20520:                  dr.Close()

20560:                  IGridVSAOIStatuss.Cols.AutoWidth()
20630:                  IGridVSAOIStatuss.Rows.AutoHeight()
20700:

                    ' Reached only when a tab's Name matches none of the cases. The name is shown
                    ' as it is, without lower-casing.
                    Case Else
20710:                  MessageBox.Show("Neeksistējošis SSTab1 tab vārds:" & SSTab1.SelectedTab.Name, "",
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
20720:
                End Select
20730:          PedejaisAizpildesTabID = SSTab1.SelectedTab.Name
20740:
            End Using
        End Using

29000:  Exit Sub
' Reports the procedure name, the last passed line label and the error details. The routine then
' ends without clearing the error.
ErrorHandler:
29030:  Kluda(Me.Name, "Sub ParādīšanasOperācijas", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Clears the events grid's Tag to -1 before the new-event form is shown, so no earlier value
    ''' left in Tag carries over. Unlike Command3, it does not check KlientsID first.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
10:     On Error GoTo ErrorHandler
1000:   IGrid1.Tag = -1
1010:   ParaditF(frmAlgaNotikumiJauns)
7000:   Exit Sub
ErrorHandler:
7030:   Kluda(Me.Name, "Command1_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Deletes the event on the selected row of IGrid1. It does nothing when no row is selected,
    ''' refuses if the event's date is in a blocked period, and asks for confirmation before
    ''' deleting.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
110:    On Error GoTo ErrorHandler

120:    If IsNothing(IGrid1.CurRow) Then
130:        Exit Sub
        End If
200:    Dim datumsbeigas As Date = CDate(IGrid1.Cells(IGrid1.CurRow.Index, "1").Value)
        ' The value in column "1" is the event date. It is stored in a variable named as an end
        ' date and passed to IrBloketsDatums.
        If IrBloketsDatums(datumsbeigas) Then
210:        MessageBox.Show("Šis ieraksts ir nobloķētā laika periodā." & Environment.NewLine & "To nevar nodzēst!", WelvadexVersija,
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
220:        Exit Sub
        End If

250:    If MessageBox.Show("Vai tiešām vajag jānodzēst to ierakstu?", WelvadexVersija,
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
260:        Exit Sub
        End If

300:
310:    SQLizpilde("DELETE FROM KlientaNotikums WHERE KlientaNotikumsID = " & CInt(IGrid1.Cells(IGrid1.CurRow.Index, 0).Value), Me.Name)
350:    IGrid1.Rows.RemoveAt(IGrid1.CurRow.Index)
7000:   Exit Sub
' The database row is deleted before the grid row is removed. This order lets the ID be read from
' column 0 while the row still exists. If an error occurs, the grid row stays in place.
ErrorHandler:
7030:   Kluda(Me.Name, "Command2_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Opens the new-leave form for the current client. The check below skips this when no client
    ''' is loaded, which is marked by KlientsID = -1.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
10:     On Error GoTo ErrorHandler

50:     If KlientsID = -1 Then
            ' Without a client, no form is opened and IGrid2.Tag is left unchanged.
            Exit Sub
        End If

1000:   IGrid2.Tag = -1
1010:   ParaditF(FrmAlgaAtvalinajumsJauns)
9200:   Exit Sub
' Unlike the other handlers, this one calls Err.Clear after reporting, so the error state does not
' stay set after the Sub ends.
ErrorHandler:
9230:   Kluda(Me.Name, "Command3_Click", Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub
End Class
