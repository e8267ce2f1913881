' Builds a landscape annual income statement for one employee, filling labels rather than binding
' data rows. DataInitialize does all the work: it reads the employer details through GetAtslega,
' then uses the current row of IGrid5 (the year) and IGrid4 (the employee's ID, name and personal
' code) on frmalguatskaites. It runs five queries in order over one VistaDB connection, reusing
' one command and one reader. FetchData ends the data stream at once, so the report shows only
' these labels.
Imports GrapeCity.ActiveReports.Document.Section
Imports VistaDB.Provider
Partial Public Class aralgusaraksts71
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The numeric labels in front of statements give Erl a value, so the handler can report the
    ''' last numbered line passed before an error.
    ''' </summary>
    Private Sub aralgusaraksts71_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
10:     On Error GoTo Err_aralgusaraksts71_DataInitialize
20:
30:     Me.PageSettings.Orientation = PageOrientation.Landscape
31:     Label3.Text = WelvadexVersija()

40:     Dim oCnn2 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
50:     Dim oCmd2 As New VistaDBCommand("", oCnn2)
60:
70:     oCnn2.Open()

        ' One reader is reused for every query that returns rows, and it is closed each time
        ' before the shared command runs again.
        Dim drSQL2 As VistaDBDataReader

120:    Label25.Text = GetAtslega("Company")
130:    Label31.Text = GetAtslega("NMR")

141:    Label94.Text = GetAtslega("Direktors")
142:    Label96.Text = GetAtslega("Gramatvedis")
143:    Label98.Text = GetAtslega("Phone")

144:    Label15.Text = GetAtslega("VID")
145:    Label27.Text = GetAtslega("Iela") & ", " & GetAtslega("Pilseta")

150:    Label7.Text = frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value
160:    Label16.Text = frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 1).Value 'Vārds, Uzvārds
170:    Label23.Text = frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 2).Value 'PersonasKods

        ' The parameters are cleared because the command keeps parameters from the query before
        ' it. Column 0 of the current IGrid4 row holds the KlientsID.
        oCmd2.Parameters.Clear()
        oCmd2.Parameters.AddWithValue("@KlientsID", frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
200:    oCmd2.CommandText = "SELECT * FROM Klients WHERE KlientsID = @KlientsID"
210:    drSQL2 = oCmd2.ExecuteReader

220:    If drSQL2.HasRows Then
230:        drSQL2.Read()
240:        Label4.Text = drSQL2("Iela") & ", " & drSQL2("Pilseta") 'Adrese
250:    End If
260:    drSQL2.Close()

        ' ExecuteScalar returns the first column of the first matching row of event type 10024. If
        ' no such event exists, it returns Nothing and Label5 gets no text.
        oCmd2.Parameters.Clear()
        oCmd2.Parameters.AddWithValue("@KlientsID", frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
400:    oCmd2.CommandText = "SELECT KlientaNotikumaTeksts FROM KlientaNotikums " & _
                            " WHERE KlientaNotikumaTips = '10024'" & _
                            " AND KlientsID = @KlientsID"
410:
420:    Label5.Text = oCmd2.ExecuteScalar

        ' The period label is built in two halves. The start is the earliest event of type 11–13
        ' in the year, or else "01.01." followed by the year. The end is the earliest event of
        ' type 21–25, or else "31.12." followed by the year. With neither event, the label spans
        ' the whole selected year.
        Dim strPeriods As String

730:
740:
750:
        ' Because of the ORDER BY, the single Read below takes the earliest matching event date.
        oCmd2.Parameters.Clear()
        oCmd2.Parameters.AddWithValue("@KlientsID", frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
        ' The year cell is passed as a string and compared in SQL with Year() of the event date.
        oCmd2.Parameters.AddWithValue("@Gads", CStr(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value))
751:    oCmd2.CommandText = "SELECT * FROM KlientaNotikums WHERE KlientsID = @KlientsID" & _
                            " AND KlientaNotikumaTips > 10 AND KlientaNotikumaTips < 14 AND Year(KlientaNotikumaDatums) = @Gads" & _
                            " ORDER BY KlientaNotikumaDatums"
752:    drSQL2 = oCmd2.ExecuteReader
760:    If drSQL2.Read() Then
770:        strPeriods = CDate(drSQL2("KlientaNotikumaDatums")).ToString("dd.MM.yyyy.")
780:    Else
790:        strPeriods = "01." & "01." & frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value
800:    End If
809:    drSQL2.Close()

        ' This query repeats the one above for event types 21–25, and its date becomes the end of
        ' the period.
        oCmd2.Parameters.Clear()
        oCmd2.Parameters.AddWithValue("@KlientsID", frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
        oCmd2.Parameters.AddWithValue("@Gads", CStr(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value))
810:    oCmd2.CommandText = "SELECT * FROM KlientaNotikums WHERE KlientsID = @KlientsID" & _
                            " AND KlientaNotikumaTips > 20 AND KlientaNotikumaTips < 26 AND YEAR(KlientaNotikumaDatums) = @Gads" & _
                            " ORDER BY KlientaNotikumaDatums"
811:    drSQL2 = oCmd2.ExecuteReader
820:    If drSQL2.Read() Then
830:        strPeriods = strPeriods & " - " & CDate(drSQL2("KlientaNotikumaDatums")).ToString("dd.MM.yyyy.")
840:    Else
850:        strPeriods = strPeriods & " -  31.12." & frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value
860:    End If
870:    drSQL2.Close()
880:    Label47.Text = strPeriods

        ' The inner aggregate sums every Alga row whose AprMenesis falls in the selected year. It
        ' joins each row to its Klients and Algassaraksts rows. Bruto includes NeapliekIen, while
        ' PirmsIIN subtracts social tax and every deduction column. The outer SELECT adds
        ' PirmsIINod, which clamps PirmsIIN at zero: for example, a PirmsIIN of -12.50 gives a
        ' PirmsIINod of 0.
        Dim strSQL As String

980:    strSQL = "SELECT SUM(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen)  AS Bruto, "
990:    strSQL = strSQL & " SUM(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev) AS PirmsIIN, "
1000:   strSQL = strSQL & " SUM(Neapliekmin) AS Neapliekmin, "
1010:   strSQL = strSQL & " SUM(Neapliekinval) AS Neapliekinval, "
1015:   strSQL = strSQL & " SUM(IIN) AS IIN, "
1016:   strSQL = strSQL & " SUM(Socnem) AS Socnem, "
1020:   strSQL = strSQL & " SUM(Neapliekapg) AS Neapliekapg, "
1025:   strSQL = strSQL & " SUM(NeapliekIen) AS NeapliekIen, "
1026:   strSQL = strSQL & " SUM(Neapliekpolrep) AS Neapliekpolrep, "
1027:   strSQL = strSQL & " SUM(Neaplieknacpretkd) AS Neaplieknacpretkd, "
1028:   strSQL = strSQL & " SUM(Neapliekiempensijuf) AS Neapliekiempensijuf, "
1029:   strSQL = strSQL & " SUM(Attaisnotieizdev) AS Attaisnotieizdev "

1030:   strSQL = strSQL & " FROM Alga, Klients, Algassaraksts "
1040:   strSQL = strSQL & " WHERE Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID AND "
1050:   strSQL = strSQL & " Alga.KlientsID = Klients.KlientsID AND YEAR(AprMenesis) = @Gads AND "
1060:   strSQL = strSQL & " Alga.KlientsID = @KlientsID"

1070:   strSQL = "SELECT *, IIF(PirmsIIN > 0, PirmsIIN ,0) AS PirmsIINod FROM (" & strSQL & ")"

        ' An aggregate without GROUP BY returns one row even when nothing matches, so HasRows is
        ' true. If no payroll rows match, the sums are NULL and are read as zero.
        ' The "{0:0.00;-0.00; }" format prints a blank for zero. Label84
        ' and Label87 use "0.00", so they show 0.00 instead. Label70 adds three tax-free
        ' categories into one figure.
        oCmd2.Parameters.Clear()
        ' The year is trimmed here, but in the earlier queries it is passed through CStr.
        oCmd2.Parameters.AddWithValue("@Gads", Trim(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value))
        ' Label69 takes a code by priority. Any Neapliekinval above zero gives "090". Otherwise,
        ' Neapliekpolrep or Neaplieknacpretkd above zero gives "09", and with none of these it
        ' stays empty. For example, inval 0 with polrep 15.00 gives "09".
        oCmd2.Parameters.AddWithValue("@KlientsID", frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value)
1100:   oCmd2.CommandText = strSQL

1101:   drSQL2 = oCmd2.ExecuteReader
1110:   If drSQL2.HasRows Then
1111:       drSQL2.Read()
1120:       Label52.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Bruto")))
1130:       Label55.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Neapliekien")))
1140:       Label58.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Neapliekmin")))
1150:       Label61.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Neapliekapg")))
1160:       Label70.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Neapliekinval")) + ConvertToDecimal(drSQL2("Neapliekpolrep")) + ConvertToDecimal(drSQL2("Neaplieknacpretkd")))
1170:       Label79.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Socnem")))
1180:       Label69.Text = IIf(ConvertToDecimal(drSQL2("Neapliekinval")) > 0, "090", IIf(ConvertToDecimal(drSQL2("Neapliekpolrep")) > 0, "09", IIf(ConvertToDecimal(drSQL2("Neaplieknacpretkd")) > 0, "09", "")))
1190:       Label80.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Neapliekiempensijuf")))
1200:       Label90.Text = ""
1210:       Label108.Text = ""
1220:       Label81.Text = String.Format("{0:0.00;-0.00; }", ConvertToDecimal(drSQL2("Attaisnotieizdev")))
1230:       Label84.Text = String.Format("{0:0.00}", ConvertToDecimal(drSQL2("PirmsIIN")))
1240:       Label87.Text = String.Format("{0:0.00}", ConvertToDecimal(drSQL2("IIN")))
2000:   End If

2010:   drSQL2.Close()
2020:   oCmd2.Dispose()
2030:   oCnn2.Close()
2040:   oCnn2.Dispose()

3030:   If Module1.BilancesValuta = "LVL" Then
            ' Only the exact value "LVL" selects the lats wording. Any other BilancesValuta prints
            ' the euro wording.
            Label49.Text = "lati,santīmi"
        Else
            Label49.Text = "euro,centi"
        End If

9000:   Exit Sub
Err_aralgusaraksts71_DataInitialize:
9030:   Kluda("aralgusaraksts71", "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Setting EOF on the first fetch gives the report no detail records. Its output is only the
    ''' labels filled in DataInitialize.
    ''' </summary>
    Private Sub aralgusaraksts71_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo Err_aralgusaraksts71_FetchData

30:     eArgs.EOF = True

9000:   Exit Sub
' This handler passes the full handler name to Kluda, while DataInitialize passes only
' "DataInitialize".
Err_aralgusaraksts71_FetchData:
9030:   Kluda("aralgusaraksts71", "aralgusaraksts71_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
