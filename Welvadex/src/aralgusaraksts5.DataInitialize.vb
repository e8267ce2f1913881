' Fills a landscape payroll report for one client and one year, both taken from the current rows
' of IGrid4 and IGrid5 on frmalguatskaites. Header labels come from settings and grid cells, the
' client's address from Klients, and several single values from client event records looked up by
' code. The year's matching event rows are joined line by line into TextBox1 to TextBox3. The
' handler then opens a reader over the year's payroll rows with computed Bruto, Ietur, Izmaksa and
' PirmsIIN columns, where PirmsIIN is clamped at zero (taxable sum 800 minus reliefs 900 gives 0),
' and registers fields "2" to "33". The shared _connection, cmd and dread are used in sequence:
' each reader is closed before cmd runs its next query, and the last reader stays open when the
' handler returns.
Imports GrapeCity.ActiveReports
Imports System.ComponentModel
Imports VistaDB
Imports VistaDB.Provider

Imports GrapeCity.ActiveReports.Viewer.Win

Partial Public Class aralgusaraksts5
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Runs on the report's DataInitialize event. Every query and label reads IGrid4's current row
    ''' (column 0 is the client ID, columns 1 and 2 go to labels) or IGrid5's current row (column 0
    ''' is the year), so both grids need a current row. Under On Error GoTo, the first failing step
    ''' skips all later ones, so the labels and fields set after that point stay unset.
    ''' </summary>
    Private Sub aralgasar1_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
10:     On Error GoTo ERR_Renamed

100:    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

110:    Dim klntnot As TabulaKlientaNotikums = New TabulaKlientaNotikums

120:    Label18.Text = "Uzņēm., organiz. nosaukums: " & GetAtslega("Company") + ", NMR Nr." + GetAtslega("NMR")

130:    Label20.Text = frmalguatskaites.IGrid5.Cells.Item(frmalguatskaites.IGrid5.CurRow.Index, 0).Value
140:    Label1.Text = frmalguatskaites.IGrid4.Cells.Item(frmalguatskaites.IGrid4.CurRow.Index, 1).Value
150:    Label17.Text = frmalguatskaites.IGrid4.Cells.Item(frmalguatskaites.IGrid4.CurRow.Index, 2).Value
        ' The payout heading shows the BilancesValuta currency. The connection opened next is not
        ' closed in this handler, so the payroll reader left at the end can still be read after it
        ' returns.
        Label48.Text = "IZMAKSA, " & BilancesValuta

190:    _connection.Open()

200:    cmd.CommandText = "SELECT * FROM Klients WHERE KlientsID = " & CInt(frmalguatskaites.IGrid4.Cells.Item(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
201:    dread = cmd.ExecuteReader()

210:    If dread.Read Then
220:        Label29.Text = dread.Item("Iela") & ", " & dread.Item("Pilseta")
230:    End If
240:    dread.Close()

3000:   klntnot.KlientaNotikumaKods = "10011"
        ' One TabulaKlientaNotikums object serves every lookup below. The client ID is set once,
        ' and only KlientaNotikumaKods changes before each call. A KlientaNotikumsID above -1
        ' counts as found, and the target label is left unchanged otherwise.
        klntnot.KlientsID = frmalguatskaites.IGrid4.Cells.Item(frmalguatskaites.IGrid4.CurRow.Index, 0).Value

3010:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3020:   If klntnot.KlientaNotikumsID > -1 Then
            ' The stored text is scaled by 0.01, so "123456" shows as 1234.56. Val reads only a
            ' leading number, so text that does not start with digits shows 0.
            Label57.Text = Val(klntnot.KlientaNotikumaTeksts) * 0.01 ' Koriģēta alga
        End If

3030:   klntnot.KlientaNotikumaKods = "10012"

3040:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3050:   If klntnot.KlientaNotikumsID > -1 Then
            ' The stored text is scaled by 0.0001, so "2350" shows as 0.235.
            Label55.Text = Val(klntnot.KlientaNotikumaTeksts) * 0.0001  '  Likme
        End If

3060:   klntnot.KlientaNotikumaKods = "10013"

3070:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3080:   If klntnot.KlientaNotikumsID > -1 Then
            ' Unlike the two values above, this text is shown exactly as stored, with no numeric
            ' conversion.
            Label30.Text = klntnot.KlientaNotikumaTeksts
        End If

3090:   klntnot.KlientaNotikumaKods = "10014" 'Tabelis

3100:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3110:   If klntnot.KlientaNotikumsID > -1 Then
            ' Shown as stored text, like the other text-only codes that follow.
            Label53.Text = klntnot.KlientaNotikumaTeksts
        End If

3150:   klntnot.KlientaNotikumaKods = "10021" 'Norādījums

3160:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3170:   If klntnot.KlientaNotikumsID > -1 Then
            Label25.Text = klntnot.KlientaNotikumaTeksts
        End If

3180:   klntnot.KlientaNotikumaKods = "10023" 'Personas kods

3190:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3200:   If klntnot.KlientaNotikumsID > -1 Then
            Label21.Text = klntnot.KlientaNotikumaTeksts
        End If

3210:   klntnot.KlientaNotikumaKods = "10024" 'Vecums

3220:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3230:   If klntnot.KlientaNotikumsID > -1 Then
            ' After this, the text for code "10001" is assigned to an Integer and used as another
            ' client's ID. That client's Uzvards goes to Label59, or Label59 is cleared when no
            ' row matches.
            Label23.Text = klntnot.KlientaNotikumaTeksts
        End If

3240:   Dim j As Integer
3250:   klntnot.KlientaNotikumaKods = "10001" 'Rajoniem

3260:   GetKlientaNotikumsUniKlientsIDunTips(klntnot)

3270:   If klntnot.KlientaNotikumsID > -1 Then
3280:       j = klntnot.KlientaNotikumaTeksts
3290:       cmd.CommandText = "SELECT * FROM Klients WHERE KlientsID = " & j
3300:       dread = cmd.ExecuteReader()

3310:       If dread.Read Then
3320:           Label59.Text = dread.Item("Uzvards")
3330:       Else
3340:           Label59.Text = ""
3350:       End If
3360:       dread.Close()

3370:   End If

3700:   TextBox1.Text = ""
3710:   TextBox2.Text = ""
3720:   TextBox3.Text = ""
3730:   TextBox4.Text = ""
3740:   cmd.CommandText = "SELECT * FROM KlientaNotikums WHERE KlientsID = " & CInt(frmalguatskaites.IGrid4.Cells.Item(frmalguatskaites.IGrid4.CurRow.Index, 0).Value) & _
                            "AND (KlientaNotikumaTips < 100 OR KlientaNotikumaTips = 10050) AND  YEAR(KlientaNotikumaDatums) = '" & _
                            Replace(CStr(frmalguatskaites.IGrid5.Cells.Item(frmalguatskaites.IGrid5.CurRow.Index, 0).Value), "'", "''") & " ' ORDER BY KlientaNotikumaDatums"

3750:   dread = cmd.ExecuteReader()
3751:   While dread.Read
3760:       TextBox1.Text = TextBox1.Text & CDate(dread.Item("KlientaNotikumaDatums")).ToString("dd.MM.yyyy") & vbNewLine
3770:       TextBox2.Text = TextBox2.Text & dread.Item("KlientaNotikumaDokuments") & "." & vbNewLine
3780:       TextBox3.Text = TextBox3.Text & dread.Item("KlientaNotikumaTeksts") & "." & vbNewLine
3790:       TextBox4.Text = ""
3810:   End While
3820:   dread.Close()

3870:
3880:   Dim txt As String = "SELECT *, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen AS Bruto, "
3890:   txt = txt & " Socnem + IIN + Iempensijuf + Atvilkumi + Avanss AS Ietur, "
3900:   txt = txt & " Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen - Socnem - IIN - Iempensijuf - Atvilkumi - Avanss AS Izmaksa, "
3910:   txt = txt + " IIF(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev > 0, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev, 0) AS PirmsIIN, "
3920:   txt = txt & " AprMenesis "
3930:   txt = txt & " FROM Alga, Klients, Algassaraksts "
3940:   txt = txt & " WHERE Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID AND "
3950:   txt = txt & " Alga.KlientsID = Klients.KlientsID AND YEAR(AprMenesis) = '" & Replace(CStr(frmalguatskaites.IGrid5.Cells.Item(frmalguatskaites.IGrid5.CurRow.Index, 0).Value).Trim, "'", "''") & "' AND "
3960:   txt = txt & " Klients.KlientsID = " & CInt(frmalguatskaites.IGrid4.Cells.Item(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
3970:   txt = txt & " ORDER BY AprMenesis"

4000:   cmd.CommandText = txt
4010:   dread = cmd.ExecuteReader()

4020:   Me.Fields.Add("2")
4030:   Me.Fields.Add("3")
4040:   Me.Fields.Add("4")
4050:   Me.Fields.Add("5")
4060:   Me.Fields.Add("6")
4070:   Me.Fields.Add("7")
4080:   Me.Fields.Add("8")
4090:   Me.Fields.Add("9")
4100:   Me.Fields.Add("10")
4110:   Me.Fields.Add("11")
4120:   Me.Fields.Add("12")
4130:   Me.Fields.Add("13")
4140:   Me.Fields.Add("14")
4150:   Me.Fields.Add("15")
4160:   Me.Fields.Add("16")
4170:   Me.Fields.Add("17")
4180:   Me.Fields.Add("18")
4190:   Me.Fields.Add("19")
4200:   Me.Fields.Add("20")
4210:   Me.Fields.Add("21")
4220:   Me.Fields.Add("22")
4230:   Me.Fields.Add("23")
4240:   Me.Fields.Add("24")

4250:   Me.Fields.Add("25")
4260:   Me.Fields.Add("26")
4270:   Me.Fields.Add("27")
4280:   Me.Fields.Add("28")
4290:   Me.Fields.Add("29")
4300:   Me.Fields.Add("30")
4310:   Me.Fields.Add("31")
4320:   Me.Fields.Add("32")
4330:   Me.Fields.Add("33")

9480:   Exit Sub
' On any error, Kluda gets the report name, a fixed routine name, Erl (the numbered label of the
' failing line), and the error number, source and description. Err.Clear then lets the sub end
' normally, so the report goes on with whatever was set before the failure.
ERR_Renamed:
9520:   Kluda(Me.Name, "DataReport_Initialize", Erl, Err.Number, Err.Source, Err.Description)
9530:   Err.Clear()
    End Sub
End Class
