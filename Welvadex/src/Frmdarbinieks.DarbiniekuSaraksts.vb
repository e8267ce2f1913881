' Lists employees and opens add, edit and delete actions for several salary-related grids on one
' form. AtjaunotDarbiniekuSarakstu reads Klients rows with Tips = 3 into List1 and attaches each
' row's KlientsID to its list item. The button handlers share one pattern: each puts -1 (new) or
' the selected row's ID (edit) into a grid's Tag and then calls ParaditF with an editor form, or
' deletes the selected row from the database and then from the grid. Most handlers use On Error
' GoTo with numbered lines so that Erl() can pass the failing line to Kluda. The nested
' DropDownCalendar gives iGrid cells a MonthCalendar drop-down for editing dates.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports TenTec.Windows

Partial Friend Class Frmdarbinieks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to it; each item pairs display
    ''' text with a KlientsID set through SetItemData.
    ''' </summary>
    Public WithEvents List1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Calls paradit on close; any error is passed to Kluda with the line label from Erl() and then
    ''' cleared, so closing is not interrupted.
    ''' </summary>
    Private Sub frmdarbinieks_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
10:     On Error GoTo Kludas
20:     Call paradit()
9000:   Exit Sub
Kludas:
9030:   Kluda(Me.Name, "Form_Unload", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Disables the list while paradit runs so the selection cannot change during the refresh; the
    ''' error path re-enables it too, so a failure does not leave the list locked.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
10:     On Error GoTo Kludas
20:     List1.Enabled = False
30:     Call paradit()
40:     List1.Enabled = True
7000:    Exit Sub
Kludas:
7030:    Kluda(Me.Name, "List1_Click", Erl(), Err.Number, Err.Source, Err.Description)
7040:    List1.Enabled = True
    End Sub

    Private Sub IzietToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IzietToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, and one current-culture decimal
    ''' separator. For example, with a "," separator and text "12,5", a second "," finds IndexOf
    ''' &gt;= 0 and is swallowed. Char.IsNumber also accepts non-ASCII numeric characters. Pasted
    ''' text does not pass through KeyPress.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
10:     On Error GoTo Kludas
100:    Dim numericInput As String = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
110:    If e.KeyChar = numericInput Then ' Allow only one numeric separator
120:        If TextBox1.Text.IndexOf(numericInput) > -1 Then
130:            e.Handled = True
140:        End If
150:    ElseIf Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
160:        e.Handled = True
170:    End If
9000:    Exit Sub
Kludas:
9030:   Kluda(Me.Name, "TextBox1_KeyPress", Erl(), Err.Number, Err.Source, Err.Description)
9040:    Err.Clear()
    End Sub

    ''' <summary>
    ''' Same filter as TextBox1_KeyPress, but it checks TextBox2's own text for an existing
    ''' separator.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
10:     On Error GoTo Kludas
100:    Dim numericInput As String = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
110:    If e.KeyChar = numericInput Then ' Allow only one numeric separator
120:        If TextBox2.Text.IndexOf(numericInput) > -1 Then
130:            e.Handled = True
140:        End If
150:    ElseIf Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
160:        e.Handled = True
170:    End If
9000:    Exit Sub
Kludas:
9030:   Kluda(Me.Name, "TextBox2_KeyPress", Erl(), Err.Number, Err.Source, Err.Description)
9040:    Err.Clear()
    End Sub

    ''' <summary>
    ''' Has no Handles clause in this code, so it runs only where it is wired elsewhere; it rebuilds
    ''' the employee list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AtjaunotDarbiniekuSarakstu()
    End Sub

    ''' <summary>
    ''' Rebuilds List1 from the database. It calls paradit, clears the list, loads the Tips = 3 rows
    ''' sorted by surname and then first name, selects the first item and resets SSTab1 to its first
    ''' tab. If no rows come back, it shows a message instead.
    ''' </summary>
    Private Sub AtjaunotDarbiniekuSarakstu()
10:     On Error GoTo Kludas
40:     Call paradit()

50:     List1.Items.Clear()
60:
70:     Using myConnectionread As New VistaDB.Provider.VistaDBConnection(Module1.cnnArTekosoDB_MultiUserReadWrite)
71:         Using myCommandRead As New VistaDB.Provider.VistaDBCommand("", myConnectionread)
                ' The reader is closed explicitly before the command and connection are disposed
                ' by their Using blocks.
                Dim myDataReader As VistaDB.Provider.VistaDBDataReader

                Dim sql As String

                ' The connection must be open before ExecuteReader. A NULL in Uzvards or Vards
                ' makes CStr throw, which jumps to Kludas and leaves only the items added so far.
                myConnectionread.Open()

260:            sql = "SELECT * FROM Klients WHERE Tips = 3 ORDER BY Uzvards,Vards"
290:            myCommandRead.CommandText = sql
295:            myDataReader = myCommandRead.ExecuteReader()
300:            While myDataReader.Read()
310:                List1.Items.Add(CStr(myDataReader("Uzvards")) & " " & CStr(myDataReader("Vards")))
320:                SetItemData(List1, List1.Items.Count - 1, CType(myDataReader("KlientsID"), Integer))
330:            End While
340:            myDataReader.Close()
350:        End Using
360:    End Using

400:    If List1.Items.Count > 0 Then
            ' Clear left SelectedIndex at -1, so setting 0 raises List1_SelectedIndexChanged and
            ' paradit runs again. Setting SSTab1.SelectedIndex afterwards also calls paradit if
            ' the tab actually changes.
            List1.SelectedIndex = 0
        End If

5020:   SSTab1.SelectedIndex = 0

5290:   If List1.Items.Count = 0 Then
5291:       MessageBox.Show("Klientu sarakstā nav neviena atlasīta darbinieka." & vbCrLf & "Ievadiet kaut vienu ar tipu DARBINIEKS." & vbCrLf & "Nevar vairāk ievadīt darbinieku.", "Neizpildāma operacija !", MessageBoxButtons.OK)
5300:   End If
9000:   Exit Sub
' Errors anywhere in the reload, including connection or query failures, end here and are reported
' under the routine's own name.
Kludas:
9030:   Kluda(Me.Name, "AtjaunotDarbiniekuSarakstu", Erl(), Err.Number, Err.Source, Err.Description)
9040:    Err.Clear()
    End Sub

    ''' <summary>
    ''' Any tab switch refreshes the shown data through paradit.
    ''' </summary>
    Private Sub SSTab1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        Call paradit()
    End Sub

    ''' <summary>
    ''' A Tag of -1 is set before the editor form is opened for a new tax-book record, so the value
    ''' is in place when ParaditF runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
10:     On Error GoTo Kludas
1000:   Me.IGridAlgaNodGramatina.Tag = -1
1010:   Call ParaditF(frmAlgaNodGramatinaJauns)
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button1_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Same new-record pattern as Button1, for the VSAOI status grid and its editor form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
10:     On Error GoTo Kludas
1000:   Me.IGridVSAOIStatuss.Tag = -1
1010:   Call ParaditF(frmAlgaVSAOIStatussJauns)
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button3_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Opens the selected VSAOI status for editing. With no current row it only shows an error
    ''' message. Otherwise the row's "ID" cell, converted with CInt, goes into the grid's Tag before
    ''' ParaditF.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
10:     On Error GoTo Kludas
        If IsNothing(IGridVSAOIStatuss.CurRow) Then
30:         MessageBox.Show("Nav iezīmēts konkrēts ieraksts labošanai!" & vbCrLf & "Iezīmē konkrētu labojamu ierakstu un atver labošanai!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
50:         Me.IGridVSAOIStatuss.Tag = CInt(IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.CurRow.Index, "ID").Value)
60:         Call ParaditF(frmAlgaVSAOIStatussJauns)
80:     End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button4_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Deletes the selected VSAOI status. With no current row it returns silently, and any answer
    ''' other than Yes cancels. The database DELETE runs first, so if SQLizpilde raises an error the
    ''' handler jumps to Kludas and the grid row stays.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
10:     On Error GoTo Kludas
100:    If IsNothing(IGridVSAOIStatuss.CurRow) Then
110:        Exit Sub
200:    ElseIf MessageBox.Show("Vai tiešām vajag jānodzēst to ierakstu?", Welvadex.WelvadexVersija, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
210:        Exit Sub
242:    Else : SQLizpilde("DELETE FROM AlgaVSAOIStatuss WHERE AlgaVSAOIStatussID = " & CStr(CInt(IGridVSAOIStatuss.Cells(IGridVSAOIStatuss.CurRow.Index, "ID").Value)), Me.Name)
300:        IGridVSAOIStatuss.Rows.RemoveAt(IGridVSAOIStatuss.CurRow.Index)
        End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button7_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub


    ''' <summary>
    ''' New-record pattern for the non-taxable minimum grid: Tag -1, then its editor form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
10:     On Error GoTo Kludas
1000:   Me.IGridPrognNeapliekMinimums.Tag = -1
1010:   Call ParaditF(frmAlgaPrognNeaapliekMinJauns)
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button3_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Same delete flow as Button7, applied to AlgaGramatina rows through the tax-book grid's "ID"
    ''' cell.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
10:     On Error GoTo Kludas
100:    If IsNothing(IGridAlgaNodGramatina.CurRow) Then
110:        Exit Sub
200:    ElseIf MessageBox.Show("Vai tiešām vajag jānodzēst to ierakstu?", Welvadex.WelvadexVersija, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
210:        Exit Sub
242:    Else : SQLizpilde("DELETE FROM AlgaGramatina WHERE AlgaGramatinaID = " & CStr(CInt(IGridAlgaNodGramatina.Cells(IGridAlgaNodGramatina.CurRow.Index, "ID").Value)), Me.Name)
300:        IGridAlgaNodGramatina.Rows.RemoveAt(IGridAlgaNodGramatina.CurRow.Index)
        End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button2_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Same delete flow as Button7, applied to AlgaNeapliekMin rows through the non-taxable minimum
    ''' grid.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
10:     On Error GoTo Kludas
100:    If IsNothing(IGridPrognNeapliekMinimums.CurRow) Then
110:        Exit Sub
200:    ElseIf MessageBox.Show("Vai tiešām vajag jānodzēst to ierakstu?", Welvadex.WelvadexVersija, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
210:        Exit Sub
242:    Else : SQLizpilde("DELETE FROM AlgaNeapliekMin WHERE AlgaNeapliekMinID = " & CStr(CInt(IGridPrognNeapliekMinimums.Cells(IGridPrognNeapliekMinimums.CurRow.Index, "ID").Value)), Me.Name)
300:        IGridPrognNeapliekMinimums.Rows.RemoveAt(IGridPrognNeapliekMinimums.CurRow.Index)
        End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button6_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Opens the selected non-taxable minimum period for editing, as Button4 does a VSAOI status.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
10:     On Error GoTo Kludas
        If IsNothing(IGridPrognNeapliekMinimums.CurRow) Then
30:         MessageBox.Show("Nav iezīmēts konkrēts ieraksts labošanai!" & vbCrLf & "Iezīmē konkrētu labojamu ierakstu un atver labošanai!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
50:         Me.IGridPrognNeapliekMinimums.Tag = CInt(IGridPrognNeapliekMinimums.Cells(IGridPrognNeapliekMinimums.CurRow.Index, "ID").Value)
60:         Call ParaditF(frmAlgaPrognNeaapliekMinJauns)
80:     End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button11_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Edits the selected leave record. It returns with no message when KlientsID is -1. The ID is
    ''' read from the cell with column key "0", not "ID", before FrmAlgaAtvalinajumsJauns opens.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
10:     On Error GoTo Kludas
50:     If KlientsID = -1 Then Exit Sub
        If IsNothing(IGrid2.CurRow) Then
30:         MessageBox.Show("Nav iezīmēts konkrēts atvaļinājuma ieraksts labošanai!" & vbCrLf & "Iezīmē konkrētu labojamu ierakstu un atver labošanai!", Welvadex.WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
1000:       Me.IGrid2.Tag = CInt(IGrid2.Cells(IGrid2.CurRow.Index, "0").Value)
1010:       Call ParaditF(FrmAlgaAtvalinajumsJauns)
        End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Command3_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Edits the selected event record in IGrid1. It uses the same KlientsID guard and "0" column
    ''' key as Button8, then opens frmAlgaNotikumiJauns.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
10:     On Error GoTo Kludas
50:     If KlientsID = -1 Then Exit Sub
        If IsNothing(IGrid1.CurRow) Then
30:         MessageBox.Show("Nav iezīmēts konkrēts notikuma ieraksts labošanai!" & vbCrLf & "Iezīmē konkrētu labojamu ierakstu un atver labošanai!", Welvadex.WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else

1000:       Me.IGrid1.Tag = CInt(IGrid1.Cells(IGrid1.CurRow.Index, "0").Value)
1010:       Call ParaditF(frmAlgaNotikumiJauns)
        End If
9200:   Exit Sub
Kludas:
9230:   Kluda(Me.Name, "Button9_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Edits the selected tax-book record. Unlike Button4 and Button11, it first returns silently
    ''' when KlientsID is -1.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
10:     On Error GoTo Kludas
50:     If KlientsID = -1 Then Exit Sub

        If IsNothing(IGridAlgaNodGramatina.CurRow) Then
30:         MessageBox.Show("Nav iezīmēts konkrēts algas nodokļa grāmatiņas iesniegšanas ieraksts labošanai!" & vbCrLf & "Iezīmē konkrētu labojamu ierakstu un atver labošanai!", Welvadex.WelvadexVersija, MessageBoxButtons.OK, MessageBoxIcon.Error)
40:     Else
1000:       Me.IGridAlgaNodGramatina.Tag = CInt(IGridAlgaNodGramatina.Cells(IGridAlgaNodGramatina.CurRow.Index, "ID").Value)
1010:       Call ParaditF(frmAlgaNodGramatinaJauns)
        End If
9200:   Exit Sub
Kludas:
230:    Kluda(Me.Name, "Button10_Click", Erl(), Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()

    End Sub
    ''' <summary>
    ''' Date editor for iGrid cells. Items and values are plain DateTime objects, so the lookup and
    ''' conversion members pass them through unchanged, and commit or cancel goes back to the grid
    ''' saved in fGrid.
    ''' </summary>
    Public Class DropDownCalendar
        Implements iGridLib.IiGDropDownControl
#Region " IiGDropDownControl Implementation "
        ''' <summary>
        ''' Created on first use by the Calendar property, never in a constructor.
        ''' </summary>
        Private fCalendar As System.Windows.Forms.MonthCalendar
        ''' <summary>
        ''' Set only in GetDropDownControl. The calendar's DateSelected and KeyDown handlers use it,
        ''' so those events depend on that method having been called.
        ''' </summary>
        Private fGrid As iGridLib.iGrid

        Public Function GetItemByValue(ByVal value As Object, ByVal firstByOrder As Boolean) As Object _
            Implements iGridLib.IiGDropDownControl.GetItemByValue
            Return value
        End Function

        ''' <summary>
        ''' Parses with the current culture. Text that cannot be parsed returns Nothing instead of
        ''' throwing.
        ''' </summary>
        Public Function GetItemByText(ByVal text As String) As Object _
            Implements iGridLib.IiGDropDownControl.GetItemByText
            Try
                Return DateTime.Parse(text)
            Catch
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' -1 means no image, which matches ImageList returning Nothing.
        ''' </summary>
        Public Function GetItemImageIndex(ByVal item As Object) As Integer _
            Implements iGridLib.IiGDropDownControl.GetItemImageIndex
            Return -1
        End Function

        Public Function GetItemValue(ByVal item As Object) As Object _
            Implements iGridLib.IiGDropDownControl.GetItemValue
            Return item
        End Function

        ''' <summary>
        ''' Saves the grid for later commit or cancel, matches the calendar's font and right-to-left
        ''' setting to the grid, and returns the same calendar instance on every call.
        ''' </summary>
        Public Function GetDropDownControl(ByVal grid As iGridLib.iGrid, _
            ByVal font As System.Drawing.Font, _
            ByVal interfaceType As Type) As System.Windows.Forms.Control _
            Implements iGridLib.IiGDropDownControl.GetDropDownControl
            fGrid = grid
            Me.Calendar.Font = font
            Me.Calendar.RightToLeft = fGrid.RightToLeft
            Return Me.Calendar
        End Function

        Public Sub OnShow() Implements iGridLib.IiGDropDownControl.OnShow
        End Sub

        Public Sub OnShowing() Implements iGridLib.IiGDropDownControl.OnShowing
        End Sub

        Public Sub OnHide() Implements iGridLib.IiGDropDownControl.OnHide
        End Sub

        Public Sub SetTextRenderingHint(ByVal textRenderingHint As System.Drawing.Text.TextRenderingHint) _
            Implements iGridLib.IiGDropDownControl.SetTextRenderingHint
            '' Nothing to do here
        End Sub

#End Region ' IiGDropDownControl Implementation

#Region " DropDownCalendar Implementation "

        ''' <summary>
        ''' Choosing a date commits the cell at once, because CommitOnHide is False and hiding alone
        ''' does not commit.
        ''' </summary>
        Private Sub fCalendar_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs)
            fGrid.CommitEditCurCell()
        End Sub
        ''' <summary>
        ''' Enter commits and Escape cancels the current cell edit. Other keys fall through to the
        ''' calendar's normal navigation.
        ''' </summary>
        Private Sub fCalendar_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter
                    fGrid.CommitEditCurCell()
                Case Keys.Escape
                    fGrid.CancelEditCurCell()
            End Select
        End Sub

        ''' <summary>
        ''' Lazy creation: the Nothing check makes sure the event handlers are attached only once.
        ''' </summary>
        Private ReadOnly Property Calendar() As System.Windows.Forms.MonthCalendar
            Get
                If fCalendar Is Nothing Then
                    fCalendar = New System.Windows.Forms.MonthCalendar
                    AddHandler fCalendar.DateSelected, AddressOf fCalendar_DateSelected
                    AddHandler fCalendar.KeyDown, AddressOf fCalendar_KeyDown
                    ' Limits selection to one day, so SelectionStart alone holds the chosen date.
                    fCalendar.MaxSelectionCount = 1
                    ' Creates the control's handle now, before the calendar is first shown.
                    fCalendar.CreateControl()
                End If
                Return fCalendar
            End Get
        End Property
        ''' <summary>
        ''' Get returns SelectionStart as a DateTime. Set turns Nothing into today's date and
        ''' rejects any type other than DateTime with an ArgumentException, then selects that single
        ''' day.
        ''' </summary>
        Public Property SelectedItem() As Object _
            Implements iGridLib.IiGDropDownControl.SelectedItem
            Get
                Return Calendar.SelectionStart
            End Get
            Set(ByVal value As Object)
                If value Is Nothing Then value = Date.Today
                If Not value.GetType() Is GetType(DateTime) Then Throw New ArgumentException
                Calendar.SetSelectionRange(DirectCast(value, DateTime), DirectCast(value, DateTime))
            End Set
        End Property

        ''' <summary>
        ''' Two pixels more than one month's size. For example, a 220-pixel-wide month gives 222;
        ''' Height adds the same margin.
        ''' </summary>
        Public ReadOnly Property Width() As Integer _
            Implements iGridLib.IiGDropDownControl.Width
            Get
                Return Calendar.SingleMonthSize.Width + 2
            End Get
        End Property

        Public ReadOnly Property Height() As Integer _
            Implements iGridLib.IiGDropDownControl.Height
            Get
                Return Calendar.SingleMonthSize.Height + 2
            End Get
        End Property

        Public ReadOnly Property ImageList() As System.Windows.Forms.ImageList _
            Implements iGridLib.IiGDropDownControl.ImageList
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' A fixed size, since Width and Height always follow one month's dimensions.
        ''' </summary>
        Public ReadOnly Property Sizeable() As Boolean _
            Implements iGridLib.IiGDropDownControl.Sizeable
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property CommitOnHide() As Boolean _
            Implements iGridLib.IiGDropDownControl.CommitOnHide
            Get
                Return False
            End Get

        End Property

        ''' <summary>
        ''' These interface flags are constants: AutoSubstitution and HideColHdrDropDown return
        ''' True, while CloseButton returns False and Text returns Nothing.
        ''' </summary>
        Public ReadOnly Property AutoSubstitution() As Boolean _
            Implements iGridLib.IiGDropDownControl.AutoSubstitution
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property CloseButton() As Boolean _
            Implements iGridLib.IiGDropDownControl.CloseButton
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property Text() As String _
            Implements iGridLib.IiGDropDownControl.Text
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property HideColHdrDropDown() As Boolean _
            Implements iGridLib.IiGDropDownControl.HideColHdrDropDown
            Get
                Return True
            End Get
        End Property

#End Region ' DropDownCalendar Implementation

    End Class

    ''' <summary>
    ''' Runs when the form's window handle is created; the body takes no action.
    ''' </summary>
    Private Sub Frmdarbinieks_HandleCreated(sender As Object, e As EventArgs) Handles MyBase.HandleCreated

    End Sub
End Class
