' Sets up a form holding eight editable grids, a date picker and a combo box, and opens one of
' three report layouts based on the year chosen in the picker. On load, every grid is cleared and
' given the same keyed columns: a person code and a name, six money columns keyed "2" to "7", an
' obligation date and an hours column. IGrid4 also has a work-type column. The print menu item
' runs the report class chosen by the picker's year and passes the viewer form to ParaditF. After
' any cell edit is committed, each grid's handler resizes the edited column to fit its contents.
' Errors in load and print go to Kluda.
Imports TenTec.Windows

Partial Friend Class frmalguatskaitesVSAOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds all eight grids in sequence, then sets the picker and the combo box. Because On Error
    ''' GoTo jumps straight to ErrHandler, a failure in any block leaves the later grids, the picker
    ''' and the combo box unconfigured. Every grid block follows the same order: clear the grid, add
    ''' the columns by key, style the money columns in a loop, then set the date column, the row
    ''' height and the hours format.
    ''' </summary>
    Private Sub frmpar15_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
10:     On Error GoTo ErrHandler

        ' Clearing rows and columns first means the grid is rebuilt from empty. Cells stay
        ' editable because ReadOnly is False, and RowMode False together with MultiSimple lets the
        ' user select several cells rather than whole rows. The keys passed to Cols.Add ("2" to
        ' "7", "OivDatums", "Stundas") are the ones later lookups use, so renaming a key here
        ' means changing every lookup below.
        With IGrid1
110:        .Rows.Clear()
120:        .Cols.Clear()
130:        .Header.AllowPress = False
150:        .Header.AutoHeight()
160:        .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
170:        .RowMode = False
180:        .ReadOnly = False
190:        .ScrollBarSettings.Opacity = 0.8
200:        .Cols.Add("PK", "Pers.kods vai r.nr.")
210:        .Cols.Add("VU", "Vārds,Uzvārds")
220:        .Cols.Add("2", "Darba ienākumi")
230:        .Cols.Add("3", "Aprēķ.VSAOI")
240:        .Cols.Add("4", "Preciz.d.ienākumi")
250:        .Cols.Add("5", "Preciz.aprēķ.VSAOI")
260:        .Cols.Add("6", "Ietur.IIN")
270:        .Cols.Add("7", "Uzņ.d.riska VN")
280:        .Cols.Add("OivDatums", "Obl.iem.v.datums")
281:        .Cols.Add("Stundas", "Stundas")
        End With

        ' The same counter drives the styling loop in all eight grid blocks. CStr(i) turns 2 to 7
        ' into the string keys "2" to "7", so the loop finds the six money columns by key rather
        ' than by position.
        Dim i As Integer
290:    For i = 2 To 7
300:        With IGrid1.Cols.Item(CStr(i)).CellStyle
                ' Money columns are right-aligned and typed as Decimal. They cannot be dragged to
                ' a new position, and "{0:0.00}" always shows two decimals, so 1234.5 displays as
                ' "1234.50".
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
310:            .ValueType = GetType(System.Decimal)
            End With
320:        IGrid1.Cols.Item(CStr(i)).AllowMoving = False
330:        IGrid1.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
340:    Next

350:    With IGrid1.Cols.Item("OivDatums").CellStyle
            ' Typing the column as DateTime lets the format string below apply. "dd.MMM.yyyy"
            ' gives a two-digit day, the current culture's abbreviated month name and a four-digit
            ' year, separated by dots.
            .ValueType = GetType(System.DateTime)
        End With
360:    IGrid1.Cols.Item("OivDatums").AllowMoving = False
370:    IGrid1.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

380:    IGrid1.DefaultRow.Height = IGrid1.GetPreferredRowHeight(True, False)
390:    With IGrid1.Cols.Item("Stundas").CellStyle
            ' Only a format is set for Stundas, with no value type or alignment. "0;-0" shows
            ' whole numbers with the fractional part rounded away, so 7.6 shows "8" and -3.2 shows
            ' "-3".
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid2 gets exactly the same layout as IGrid1. Any change to columns or styles has to be
        ' repeated in each of the eight blocks, because they share no common routine.
        With IGrid2
510:        .Rows.Clear()
520:        .Cols.Clear()
530:        .Header.AllowPress = False
550:        .Header.AutoHeight()
560:        .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
570:        .RowMode = False
580:        .ReadOnly = False
590:        .ScrollBarSettings.Opacity = 0.8
600:        .Cols.Add("PK", "Pers.kods vai r.nr.")
610:        .Cols.Add("VU", "Vārds,Uzvārds")
620:        .Cols.Add("2", "Darba ienākumi")
630:        .Cols.Add("3", "Aprēķ.VSAOI")
640:        .Cols.Add("4", "Preciz.d.ienākumi")
650:        .Cols.Add("5", "Preciz.aprēķ.VSAOI")
660:        .Cols.Add("6", "Ietur.IIN")
670:        .Cols.Add("7", "Uzņ.d.riska VN")
680:        .Cols.Add("OivDatums", "Obl.iem.v.datums")
681:        .Cols.Add("Stundas", "Stundas")
        End With

690:    For i = 2 To 7
700:        With IGrid2.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
710:            .ValueType = GetType(System.Decimal)
            End With
720:        IGrid2.Cols.Item(CStr(i)).AllowMoving = False

730:        IGrid2.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
740:    Next

750:    With IGrid2.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
760:    IGrid2.Cols.Item("OivDatums").AllowMoving = False
770:    IGrid2.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

780:    IGrid2.DefaultRow.Height = IGrid2.GetPreferredRowHeight(True, False)
790:    With IGrid2.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid3 is configured the same way as the first two grids.
        With IGrid3
1010:       .Rows.Clear()
1020:       .Cols.Clear()
1030:       .Header.AllowPress = False
1050:       .Header.AutoHeight()
1060:       .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
1070:       .RowMode = False
1080:       .ReadOnly = False
1090:       .ScrollBarSettings.Opacity = 0.8
1100:       .Cols.Add("PK", "Pers.kods vai r.nr.")
1110:       .Cols.Add("VU", "Vārds,Uzvārds")
1120:       .Cols.Add("2", "Darba ienākumi")
1130:       .Cols.Add("3", "Aprēķ.VSAOI")
1140:       .Cols.Add("4", "Preciz.d.ienākumi")
1150:       .Cols.Add("5", "Preciz.aprēķ.VSAOI")
1160:       .Cols.Add("6", "Ietur.IIN")
1170:       .Cols.Add("7", "Uzņ.d.riska VN")
1180:       .Cols.Add("OivDatums", "Obl.iem.v.datums")
1181:       .Cols.Add("Stundas", "Stundas")
        End With

1190:   For i = 2 To 7
1200:       With IGrid3.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
1210:           .ValueType = GetType(System.Decimal)
            End With
1220:       IGrid3.Cols.Item(CStr(i)).AllowMoving = False
1230:       IGrid3.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
1240:   Next

1250:   With IGrid3.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
1260:   IGrid3.Cols.Item("OivDatums").AllowMoving = False
1270:   IGrid3.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

1280:   IGrid3.DefaultRow.Height = IGrid3.GetPreferredRowHeight(True, False)
1290:   With IGrid3.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid4 differs from the other grids only by the extra work-type column.
        With IGrid4
1510:       .Rows.Clear()
1520:       .Cols.Clear()
1530:       .Header.AllowPress = False
1550:       .Header.AutoHeight()
1560:       .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
1570:       .RowMode = False
1580:       .ReadOnly = False
1590:       .ScrollBarSettings.Opacity = 0.8
1600:       .Cols.Add("PK", "Pers.kods vai r.nr.")
1610:       .Cols.Add("VU", "Vārds,Uzvārds")
            ' DarbaVeids is inserted third, which moves every later column one position to the
            ' right. The styling loop and the date and hours lookups still work because they find
            ' columns by key. This column gets no style of its own.
            .Cols.Add("DarbaVeids", "Darba Veids")
1620:       .Cols.Add("2", "Darba ienākumi")
1630:       .Cols.Add("3", "Aprēķ.VSAOI")
1640:       .Cols.Add("4", "Preciz.d.ienākumi")
1650:       .Cols.Add("5", "Preciz.aprēķ.VSAOI")
1660:       .Cols.Add("6", "Ietur.IIN")
1670:       .Cols.Add("7", "Uzņ.d.riska VN")
1680:       .Cols.Add("OivDatums", "Obl.iem.v.datums")
1681:       .Cols.Add("Stundas", "Stundas")
        End With

1690:   For i = 2 To 7
1700:       With IGrid4.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
1710:           .ValueType = GetType(System.Decimal)
            End With
1720:       IGrid4.Cols.Item(CStr(i)).AllowMoving = False
1730:       IGrid4.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
1740:   Next

1750:   With IGrid4.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
1760:   IGrid4.Cols.Item("OivDatums").AllowMoving = False
1770:   IGrid4.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

1780:   IGrid4.DefaultRow.Height = IGrid4.GetPreferredRowHeight(True, False)
1790:   With IGrid4.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid5 returns to the standard layout without the work-type column.
        With IGrid5
1810:       .Rows.Clear()
1820:       .Cols.Clear()
1830:       .Header.AllowPress = False
1850:       .Header.AutoHeight()
1860:       .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
1870:       .RowMode = False
1880:       .ReadOnly = False
1890:       .ScrollBarSettings.Opacity = 0.8
1900:       .Cols.Add("PK", "Pers.kods vai r.nr.")
1910:       .Cols.Add("VU", "Vārds,Uzvārds")
1920:       .Cols.Add("2", "Darba ienākumi")
1930:       .Cols.Add("3", "Aprēķ.VSAOI")
1940:       .Cols.Add("4", "Preciz.d.ienākumi")
1950:       .Cols.Add("5", "Preciz.aprēķ.VSAOI")
1960:       .Cols.Add("6", "Ietur.IIN")
1970:       .Cols.Add("7", "Uzņ.d.riska VN")
1980:       .Cols.Add("OivDatums", "Obl.iem.v.datums")
1981:       .Cols.Add("Stundas", "Stundas")
        End With

1990:   For i = 2 To 7
2000:       With IGrid5.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
2010:           .ValueType = GetType(System.Decimal)
            End With
2020:       IGrid5.Cols.Item(CStr(i)).AllowMoving = False
2030:       IGrid5.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
2040:   Next

2050:   With IGrid5.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
2060:   IGrid5.Cols.Item("OivDatums").AllowMoving = False
2070:   IGrid5.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

2080:   IGrid5.DefaultRow.Height = IGrid5.GetPreferredRowHeight(True, False)
2090:   With IGrid5.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid6 uses the standard layout.
        With IGrid6
2110:       .Rows.Clear()
2120:       .Cols.Clear()
2130:       .Header.AllowPress = False
2150:       .Header.AutoHeight()
2160:       .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
2170:       .RowMode = False
2180:       .ReadOnly = False
2190:       .ScrollBarSettings.Opacity = 0.8
2200:       .Cols.Add("PK", "Pers.kods vai r.nr.")
2210:       .Cols.Add("VU", "Vārds,Uzvārds")
2220:       .Cols.Add("2", "Darba ienākumi")
2230:       .Cols.Add("3", "Aprēķ.VSAOI")
2240:       .Cols.Add("4", "Preciz.d.ienākumi")
2250:       .Cols.Add("5", "Preciz.aprēķ.VSAOI")
2260:       .Cols.Add("6", "Ietur.IIN")
2270:       .Cols.Add("7", "Uzņ.d.riska VN")
2280:       .Cols.Add("OivDatums", "Obl.iem.v.datums")
2281:       .Cols.Add("Stundas", "Stundas")
        End With

2290:   For i = 2 To 7
2300:       With IGrid6.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
2310:           .ValueType = GetType(System.Decimal)
            End With
2320:       IGrid6.Cols.Item(CStr(i)).AllowMoving = False
2330:       IGrid6.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
2340:   Next

2350:   With IGrid6.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
2360:   IGrid6.Cols.Item("OivDatums").AllowMoving = False
2370:   IGrid6.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

2380:   IGrid6.DefaultRow.Height = IGrid6.GetPreferredRowHeight(True, False)
2390:   With IGrid6.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid7 uses the standard layout.
        With IGrid7
2400:       .Rows.Clear()
2420:       .Cols.Clear()
2430:       .Header.AllowPress = False
2450:       .Header.AutoHeight()
2460:       .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
2470:       .RowMode = False
2480:       .ReadOnly = False
2490:       .ScrollBarSettings.Opacity = 0.8
2500:       .Cols.Add("PK", "Pers.kods vai r.nr.")
2510:       .Cols.Add("VU", "Vārds,Uzvārds")
2520:       .Cols.Add("2", "Darba ienākumi")
2530:       .Cols.Add("3", "Aprēķ.VSAOI")
2540:       .Cols.Add("4", "Preciz.d.ienākumi")
2550:       .Cols.Add("5", "Preciz.aprēķ.VSAOI")
2560:       .Cols.Add("6", "Ietur.IIN")
2570:       .Cols.Add("7", "Uzņ.d.riska VN")
2580:       .Cols.Add("OivDatums", "Obl.iem.v.datums")
2581:       .Cols.Add("Stundas", "Stundas")
        End With

2590:   For i = 2 To 7
2600:       With IGrid7.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
2610:           .ValueType = GetType(System.Decimal)
            End With
2620:       IGrid7.Cols.Item(CStr(i)).AllowMoving = False
2630:       IGrid7.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
2640:   Next

2650:   With IGrid7.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
2660:   IGrid7.Cols.Item("OivDatums").AllowMoving = False
2670:   IGrid7.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

2680:   IGrid7.DefaultRow.Height = IGrid7.GetPreferredRowHeight(True, False)
2690:   With IGrid7.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

        ' IGrid8 is the last grid. After it, the picker is set to the current date and time, and
        ' its year later selects the report layout in the print handler. The combo box is switched
        ' to DropDownList so only its three entries can be chosen, and index 1 (the second entry)
        ' is selected by default.
        With IGrid8
2710:       .Rows.Clear()
2720:       .Cols.Clear()
2730:       .Header.AllowPress = False
2750:       .Header.AutoHeight()
2760:       .SelectionMode = iGridLib.iGSelectionMode.MultiSimple
2770:       .RowMode = False
2780:       .ReadOnly = False
2790:       .ScrollBarSettings.Opacity = 0.8
2800:       .Cols.Add("PK", "Pers.kods vai r.nr.")
2810:       .Cols.Add("VU", "Vārds,Uzvārds")
2820:       .Cols.Add("2", "Darba ienākumi")
2830:       .Cols.Add("3", "Aprēķ.VSAOI")
2840:       .Cols.Add("4", "Preciz.d.ienākumi")
2850:       .Cols.Add("5", "Preciz.aprēķ.VSAOI")
2860:       .Cols.Add("6", "Ietur.IIN")
2870:       .Cols.Add("7", "Uzņ.d.riska VN")
2880:       .Cols.Add("OivDatums", "Obl.iem.v.datums")
2881:       .Cols.Add("Stundas", "Stundas")
        End With

2890:   For i = 2 To 7
2900:       With IGrid8.Cols.Item(CStr(i)).CellStyle
                .TextAlign = iGridLib.iGContentAlignment.MiddleRight
2910:           .ValueType = GetType(System.Decimal)
            End With
2920:       IGrid8.Cols.Item(CStr(i)).AllowMoving = False
2930:       IGrid8.Cols.Item(CStr(i)).CellStyle.FormatString = "{0:0.00}"
2940:   Next

2950:   With IGrid8.Cols.Item("OivDatums").CellStyle
            .ValueType = GetType(System.DateTime)
        End With
2960:   IGrid8.Cols.Item("OivDatums").AllowMoving = False
2970:   IGrid8.Cols.Item("OivDatums").CellStyle.FormatString = "{0:dd.MMM.yyyy}"

2980:   IGrid8.DefaultRow.Height = IGrid8.GetPreferredRowHeight(True, False)
2990:   With IGrid8.Cols.Item("Stundas").CellStyle
            .FormatString = "{0:0;-0}"
        End With

3000:   DateTimePicker1.Value = DateTime.Now

3100:   ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
3110:   ComboBox1.Items.Add("nerādīt")
3120:   ComboBox1.Items.Add("rādīt no algu saraksta")
3130:   ComboBox1.Items.Add("rādīt no darba laika uzskaites saraksta")
3140:   ComboBox1.SelectedIndex = 1

9000:   Exit Sub

' Any statement that fails in the load routine lands here. The cursor is restored, and Kluda
' receives the form name, the routine label "Form_Load", Erl (the label of the failing statement),
' and the error number, source and description. The error is then cleared and the form stays open
' with whatever setup had finished.
ErrHandler:
9020:   Cursor.Current = Cursors.Default
9030:   Kluda(Me.Name, "Form_Load", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
    ''' <summary>
    ''' Closes the form from the menu; the grids' contents are not saved here.
    ''' </summary>
    Private Sub IzietToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IzietToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each report object is created before the year is checked, but only the matching one is run.
    ''' For a year before 2009 the first class is used; for 2009 or 2010 the second, so a picker
    ''' year of 2010 takes the middle branch; from 2011 on, the third. Together the three conditions
    ''' cover every year. The chosen report's Document is handed to the viewer on PrePrintForm, and
    ''' the wait cursor is reset before ParaditF shows that form.
    ''' </summary>
    Private Sub DrukātToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrukātToolStripMenuItem.Click
10:     On Error GoTo ErrHandler
20:     Cursor.Current = Cursors.WaitCursor
100:    Dim frmPar As New PrePrintForm
110:    Dim rptobjectAOI As New aralguatskaitesVSAOI
111:    Dim rptobjectAOI2009 As New aralguatskaitesVSAOI1
112:    Dim rptobjectAOI2011 As New aralguatskaitesVSAOI2

115:    If DateTimePicker1.Value.Year < 2009 Then
120:        rptobjectAOI.Run()
130:        frmPar.Viewer1.Document = rptobjectAOI.Document
        ElseIf DateTimePicker1.Value.Year >= 2009 And DateTimePicker1.Value.Year <= 2010 Then
141:        rptobjectAOI2009.Run()
142:        frmPar.Viewer1.Document = rptobjectAOI2009.Document
        ElseIf DateTimePicker1.Value.Year >= 2011 Then
144:        rptobjectAOI2011.Run()
145:        frmPar.Viewer1.Document = rptobjectAOI2011.Document
        End If
150:    Cursor.Current = Cursors.Default
170:    ParaditF(frmPar)
9000:   Exit Sub
' On failure, the cursor is reset and the error is passed to Kluda under this routine's name.
' Unlike the load handler, this one does not call Err.Clear.
ErrHandler:
9020:   Cursor.Current = Cursors.Default
9030:   Kluda(Me.Name, "DrukātToolStripMenuitem_Click", Erl, Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Runs after an edit is committed. e.ColIndex is the position of the edited column, so
    ''' AutoWidth resizes that column to fit the new value. In IGrid4 that position includes the
    ''' extra work-type column.
    ''' </summary>
    Private Sub IGrid1_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid1.AfterCommitEdit
        IGrid1.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    Private Sub IGrid2_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid2.AfterCommitEdit
        IGrid2.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    Private Sub IGrid3_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid3.AfterCommitEdit
        IGrid3.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    Private Sub IGrid4_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid4.AfterCommitEdit
        IGrid4.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    Private Sub IGrid5_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid5.AfterCommitEdit
        IGrid5.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    Private Sub IGrid6_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid6.AfterCommitEdit
        IGrid6.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    Private Sub IGrid7_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid7.AfterCommitEdit
        IGrid7.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
    ''' <summary>
    ''' IGrid8 uses the same resize-after-edit handling as the other seven grids.
    ''' </summary>
    Private Sub IGrid8_AfterCommitEdit1(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGrid8.AfterCommitEdit
        IGrid8.Cols.Item(e.ColIndex).AutoWidth()
        Exit Sub
    End Sub
End Class
