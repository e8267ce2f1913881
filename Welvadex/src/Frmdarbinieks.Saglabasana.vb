' Saves and loads an employee card form, one tab at a time. paradit first saves the fields of the
' tab named by PedejaisAizpildesTabID for the employee in KlientsID, then reads the new employee
' ID from List1 and calls ParādīšanasOperācijas to show it. Each field is saved as one client
' event through AddKlientaNotikumsUniKlientsIDunTips, with a type code such as "10001", a text
' value and Now as the time. KlientsID and PedejaisAizpildesTabID must still describe the previous
' employee and tab when the save runs.
Option Strict Off
Option Explicit On
Partial Friend Class Frmdarbinieks
    Inherits System.Windows.Forms.Form

    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its item data is saved as code 10001. When nothing is selected and the list has items, the
    ''' first item is used.
    ''' </summary>
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents txtProfesijasKods As System.Windows.Forms.TextBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Combo4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Saved through Val as code 10032, so "12abc" is stored as 12 and text with no leading number
    ''' is stored as 0.
    ''' </summary>
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Combo5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Saved as code 10034 by its selected index, not its item data.
    ''' </summary>
    Public WithEvents Combo7 As System.Windows.Forms.ComboBox
    Public WithEvents Combo3 As System.Windows.Forms.ComboBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Saved as code 10035 by its selected index. Index 0 is used when nothing is selected.
    ''' </summary>
    Public WithEvents CBIesniegumsAtbrNo20 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Saves the tab last shown for the employee shown (none before the first), then shows the
    ''' employee selected in List1 on the tab now open; a closed card (Mono disposes an MDI child
    ''' before its FormClosed) only saves.
    ''' </summary>
    Friend Sub paradit()
        ' A KlientsID of -1 means no employee is shown yet, so there is nothing to save.
        If KlientsID <> -1 Then SaglabāšanasOperācijas()
        If IsDisposed Then Exit Sub
        ' The ID comes from the item data stored with the selected List1 row. With no selection it
        ' becomes -1, so the next call skips the save.
        KlientsID = If(List1.SelectedIndex = -1, -1, Compatibility.VB6.Support.GetItemData(List1, List1.SelectedIndex))
        ParādīšanasOperācijas()
    End Sub

    ''' <summary>
    ''' Writes one event per field of the last filled tab. Any runtime error jumps to the handler,
    ''' so the fields after the failing one are not saved.
    ''' </summary>
    Private Sub SaglabāšanasOperācijas()
10:     On Error GoTo ErrorHandler

100:    Dim TabulaKlientaNotikums As New TabulaKlientaNotikums

        ' The ID is lower-cased, so the case labels match regardless of how the tab ID is
        ' capitalised.
        Select Case PedejaisAizpildesTabID.ToLower
            ' TextBox1 is stored in hundredths, truncated: 12.345 gives "1234". TextBox2 is stored
            ' in ten-thousandths: 0.23 gives "2300". Non-numeric text is replaced by "0" in the
            ' box itself. Empty Text3, Text8 or profession code values are stored as a single
            ' space. Text3 and Text8 are cut to 250 characters.
            Case "pamatdati"
400:            If Combo1.SelectedIndex = -1 And Combo1.Items.Count > 0 Then
410:                Combo1.SelectedIndex = 0
420:            End If

430:            AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10001", Trim(Compatibility.VB6.Support.GetItemData(Combo1, Combo1.SelectedIndex)), Now, 0, "", "", "", "")

520:            If Not IsNumeric(TextBox1.Text) Then
529:                TextBox1.Text = "0"
                End If

530:            AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10011", Trim((Int(CDec(TextBox1.Text) * 100))), Now, 0, "", "", "", "")

620:            If Not IsNumeric(TextBox2.Text) Then
629:                TextBox2.Text = "0"
                End If

630:            AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10012", Trim((Int(CDec(TextBox2.Text) * 10000))), Now, 0, "", "", "", "")

720:
730:            AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10013", IIf(Text3.Text = "", " ", Microsoft.VisualBasic.Left(Text3.Text, 250)), Now, 0, "", "", "", "")

820:
832:            AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10014", If(txtProfesijasKods.Text = "", " ", txtProfesijasKods.Text), Now, 0, "", "", "", "")

1230:           If Combo3.SelectedIndex = -1 Then
1299:               Combo3.SelectedIndex = 0
                End If

1300:           AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10024", Trim(Compatibility.VB6.Support.GetItemData(Combo3, Combo3.SelectedIndex)), Now, 0, "", "", "", "")

2430:
2500:           AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10026", IIf(Text8.Text = "", " ", Microsoft.VisualBasic.Left(Text8.Text, 250)), Now, 0, "", "", "", "")
            ' VB cases do not fall through, so these three tabs write nothing.
            Case "notikumi"
            Case "atvalinajumi"
            Case "neapliekminimums"
            ' Text4, Text5 and Text6 are saved without a length limit, with an empty value sent as
            ' a single space. Combo5's item data is saved as code 10031.
            Case "algasgramatina"
11000:
11010:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10021", IIf(Text4.Text = "", " ", Text4.Text), Now, 0, "", "", "", "")
11030:
11100:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10022", IIf(Text5.Text = "", " ", Text5.Text), Now, 0, "", "", "", "")
11130:
11400:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10023", IIf(Text6.Text = "", " ", Text6.Text), Now, 0, "", "", "", "")

11530:          If Combo5.SelectedIndex = -1 Then
11599:              Combo5.SelectedIndex = 0
                End If

                ' 10031 algas bāze
11600:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10031", Trim(Compatibility.VB6.Support.GetItemData(Combo5, Combo5.SelectedIndex)), Now, 0, "", "", "", "")
                '10031 algas bāze

11612:          If Combo7.SelectedIndex = -1 Then
11620:              Combo7.SelectedIndex = 0
                End If

11621:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10034", Trim(Combo7.SelectedIndex), Now, 0, "", "", "", "")

11631:
11700:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10032", Val(Text7.Text), Now, 0, "", "", "", "")

11701:          'Iesniegums atbrīvošanai no Ienākuma nodokļa nodokļa atvieglojumiem, ja saņemtais ienākums pārsniedz 20 000 liatus uz gadu
11702:          If CBIesniegumsAtbrNo20.SelectedIndex = -1 Then
                    CBIesniegumsAtbrNo20.SelectedIndex = 0
                End If
11703:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10035", Trim(CBIesniegumsAtbrNo20.SelectedIndex), Now, 0, "", "", "", "")

            ' Combo4's item data is saved as code 10025. The first item is used when nothing is
            ' selected.
            Case "vsaoistatuss"
11830:          If Combo4.SelectedIndex = -1 Then
11899:              Combo4.SelectedIndex = 0
                End If

                ' 10025 VSAOstatuss
11900:          AddKlientaNotikumsUniKlientsIDunTips(Me.Name & ".SaglabāšanasOperācijas", KlientsID, Now, "10025", Trim(Compatibility.VB6.Support.GetItemData(Combo4, Combo4.SelectedIndex)), Now, 0, "", "", "", "")
                '10025 VSAOstatuss

            Case Else
                ' For an unrecognised tab ID nothing is written, and the message shows the name of
                ' the tab SSTab1 currently has selected.
                MessageBox.Show("Neeksistējošis SSTab1 tab vārds:" & SSTab1.SelectedTab.Name, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

9000:   Exit Sub
' Erl returns the last numbered label reached, so the report shows which field was being saved,
' for example 630 for TextBox2.
ErrorHandler:
9030:   Kluda(Me.Name, "Sub SaglabāšanasOperācijas", Erl(), CStr(Err.Number), Err.Source, Err.Description)
    End Sub
End Class
