' Builds the header and data-field layout of a monthly per-employee work-time sheet report before
' any rows are read. The DataInitialize handler fills the header labels from stored settings and
' from two controls on frmalgastabelej1. It then colours the column heading of each weekend or
' holiday day red by asking SarkanaDiena about each day from 1 to 31. Day headings the chosen
' month lacks are blanked. Finally it registers the unbound fields that the detail controls bind
' to by name. Both routines use numbered lines so that Erl can report to Kluda where an error
' happened.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export
Partial Public Class ardarbatabele1
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Private Functions "
    ''' <summary>
    ''' Runs once, when the report begins reading data, so everything set here applies to every
    ''' page. The month label's escaped characters in the format string are literals, so only yyyy
    ''' and MMMM are replaced by date parts. The day-heading labels are not numbered in day order;
    ''' the SarkanaDiena calls and the blanking lines give the mapping (day 29 is Label21, day 30 is
    ''' Label1, day 31 is Label6). The blanking relies on DateSerial rolling an out-of-range day
    ''' into the next month: in a 30-day month, DateSerial(y, m, 31) yields day 1 of the next month,
    ''' and 1 &lt;&gt; 31 clears Label6. The fields follow one scheme: Darbinieks, five P columns,
    ''' five sub-columns 0–4 per day 1–31 (D10 to D314), then five ST and five DI columns.
    ''' </summary>
    Private Sub ardarbatabele_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
10:     On Error GoTo ErrHandler
20:
30:
120:    Label181.Text = "Uzņēmums:" & GetAtslega("Company")
        'Direktors
130:    Label28.Text = "/" & GetAtslega("Direktors") & "/"
140:    Label3.Text = WelvadexVersija()

150:    Label191.Text = "Reģ.nr." & GetAtslega("NMR")

        'Darba algas projekta numurs
240:    Label26.Text = frmalgastabelej1.Text1.Text

        'Mēnesis un gads
250:    Label24.Text = frmalgastabelej1.DateTimePicker1.Value.ToString("yyyy\.\g\a\d\a  MMMM")
251:    Dim Datums0 = frmalgastabelej1.DateTimePicker1.Value

        'Iekrāsoju svētku dienas
320:    If SarkanaDiena(Datums0, 1) Then Label7.ForeColor = Color.Red
321:    If SarkanaDiena(Datums0, 2) Then Label8.ForeColor = Color.Red
322:    If SarkanaDiena(Datums0, 3) Then Label9.ForeColor = Color.Red
323:    If SarkanaDiena(Datums0, 4) Then Label10.ForeColor = Color.Red
324:    If SarkanaDiena(Datums0, 5) Then Label11.ForeColor = Color.Red
325:    If SarkanaDiena(Datums0, 6) Then Label12.ForeColor = Color.Red
326:    If SarkanaDiena(Datums0, 7) Then Label13.ForeColor = Color.Red
327:    If SarkanaDiena(Datums0, 8) Then Label14.ForeColor = Color.Red
328:    If SarkanaDiena(Datums0, 9) Then Label15.ForeColor = Color.Red
329:    If SarkanaDiena(Datums0, 10) Then Label16.ForeColor = Color.Red
330:    If SarkanaDiena(Datums0, 11) Then Label17.ForeColor = Color.Red
331:    If SarkanaDiena(Datums0, 12) Then Label18.ForeColor = Color.Red
332:    If SarkanaDiena(Datums0, 13) Then Label19.ForeColor = Color.Red
333:    If SarkanaDiena(Datums0, 14) Then Label20.ForeColor = Color.Red
334:    If SarkanaDiena(Datums0, 15) Then Label39.ForeColor = Color.Red
335:    If SarkanaDiena(Datums0, 16) Then Label40.ForeColor = Color.Red
336:    If SarkanaDiena(Datums0, 17) Then Label41.ForeColor = Color.Red
337:    If SarkanaDiena(Datums0, 18) Then Label42.ForeColor = Color.Red
338:    If SarkanaDiena(Datums0, 19) Then Label43.ForeColor = Color.Red
339:    If SarkanaDiena(Datums0, 20) Then Label44.ForeColor = Color.Red
340:    If SarkanaDiena(Datums0, 21) Then Label33.ForeColor = Color.Red
341:    If SarkanaDiena(Datums0, 22) Then Label34.ForeColor = Color.Red
342:    If SarkanaDiena(Datums0, 23) Then Label45.ForeColor = Color.Red
343:    If SarkanaDiena(Datums0, 24) Then Label46.ForeColor = Color.Red
344:    If SarkanaDiena(Datums0, 25) Then Label47.ForeColor = Color.Red
345:    If SarkanaDiena(Datums0, 26) Then Label48.ForeColor = Color.Red
346:    If SarkanaDiena(Datums0, 27) Then Label29.ForeColor = Color.Red
347:    If SarkanaDiena(Datums0, 28) Then Label22.ForeColor = Color.Red
348:    If SarkanaDiena(Datums0, 29) Then Label21.ForeColor = Color.Red
349:    If SarkanaDiena(Datums0, 30) Then Label1.ForeColor = Color.Red
350:    If SarkanaDiena(Datums0, 31) Then Label6.ForeColor = Color.Red

        'aizpildu iztrūkstošās dienas
360:    If DateSerial(Datums0.Year, Datums0.Month, 31).Day <> 31 Then Label6.Text = ""
370:    If DateSerial(Datums0.Year, Datums0.Month, 30).Day <> 30 Then Label1.Text = ""
380:    If DateSerial(Datums0.Year, Datums0.Month, 29).Day <> 29 Then Label21.Text = ""

500:    Me.Fields.Add("Darbinieks")
501:    Me.Fields.Add("P0")
502:    Me.Fields.Add("P1")
503:    Me.Fields.Add("P2")
504:    Me.Fields.Add("P3")
505:    Me.Fields.Add("P4")

509:    Me.Fields.Add("D10")
510:    Me.Fields.Add("D11")
511:    Me.Fields.Add("D12")
512:    Me.Fields.Add("D13")
513:    Me.Fields.Add("D14")

521:    Me.Fields.Add("D20")
522:    Me.Fields.Add("D21")
523:    Me.Fields.Add("D22")
524:    Me.Fields.Add("D23")
525:    Me.Fields.Add("D24")

530:    Me.Fields.Add("D30")
531:    Me.Fields.Add("D31")
532:    Me.Fields.Add("D32")
533:    Me.Fields.Add("D33")
534:    Me.Fields.Add("D34")

541:    Me.Fields.Add("D40")
542:    Me.Fields.Add("D41")
543:    Me.Fields.Add("D42")
544:    Me.Fields.Add("D43")
545:    Me.Fields.Add("D44")

550:    Me.Fields.Add("D50")
551:    Me.Fields.Add("D51")
552:    Me.Fields.Add("D52")
553:    Me.Fields.Add("D53")
554:    Me.Fields.Add("D54")

560:    Me.Fields.Add("D60")
561:    Me.Fields.Add("D61")
562:    Me.Fields.Add("D62")
563:    Me.Fields.Add("D63")
564:    Me.Fields.Add("D64")

570:    Me.Fields.Add("D70")
571:    Me.Fields.Add("D71")
572:    Me.Fields.Add("D72")
573:    Me.Fields.Add("D73")
574:    Me.Fields.Add("D74")

580:    Me.Fields.Add("D80")
581:    Me.Fields.Add("D81")
582:    Me.Fields.Add("D82")
583:    Me.Fields.Add("D83")
584:    Me.Fields.Add("D84")

590:    Me.Fields.Add("D90")
591:    Me.Fields.Add("D91")
592:    Me.Fields.Add("D92")
593:    Me.Fields.Add("D93")
594:    Me.Fields.Add("D94")

601:    Me.Fields.Add("D100")
602:    Me.Fields.Add("D101")
603:    Me.Fields.Add("D102")
604:    Me.Fields.Add("D103")
605:    Me.Fields.Add("D104")

610:    Me.Fields.Add("D110")
611:    Me.Fields.Add("D111")
612:    Me.Fields.Add("D112")
613:    Me.Fields.Add("D113")
614:    Me.Fields.Add("D114")

620:    Me.Fields.Add("D120")
621:    Me.Fields.Add("D121")
622:    Me.Fields.Add("D122")
623:    Me.Fields.Add("D123")
624:    Me.Fields.Add("D124")

630:    Me.Fields.Add("D130")
631:    Me.Fields.Add("D131")
632:    Me.Fields.Add("D132")
633:    Me.Fields.Add("D133")
634:    Me.Fields.Add("D134")

641:    Me.Fields.Add("D140")
642:    Me.Fields.Add("D141")
643:    Me.Fields.Add("D142")
644:    Me.Fields.Add("D143")
645:    Me.Fields.Add("D144")

650:    Me.Fields.Add("D150")
651:    Me.Fields.Add("D151")
652:    Me.Fields.Add("D152")
653:    Me.Fields.Add("D153")
654:    Me.Fields.Add("D154")

660:    Me.Fields.Add("D160")
661:    Me.Fields.Add("D161")
662:    Me.Fields.Add("D162")
663:    Me.Fields.Add("D163")
664:    Me.Fields.Add("D164")

670:    Me.Fields.Add("D170")
671:    Me.Fields.Add("D171")
672:    Me.Fields.Add("D172")
673:    Me.Fields.Add("D173")
674:    Me.Fields.Add("D174")

680:    Me.Fields.Add("D180")
681:    Me.Fields.Add("D181")
682:    Me.Fields.Add("D182")
683:    Me.Fields.Add("D183")
684:    Me.Fields.Add("D184")

690:    Me.Fields.Add("D190")
691:    Me.Fields.Add("D191")
692:    Me.Fields.Add("D192")
693:    Me.Fields.Add("D193")
694:    Me.Fields.Add("D194")

700:    Me.Fields.Add("D200")
701:    Me.Fields.Add("D201")
702:    Me.Fields.Add("D202")
703:    Me.Fields.Add("D203")
704:    Me.Fields.Add("D204")

710:    Me.Fields.Add("D210")
711:    Me.Fields.Add("D211")
712:    Me.Fields.Add("D212")
713:    Me.Fields.Add("D213")
714:    Me.Fields.Add("D214")

720:    Me.Fields.Add("D220")
721:    Me.Fields.Add("D221")
722:    Me.Fields.Add("D222")
723:    Me.Fields.Add("D223")
724:    Me.Fields.Add("D224")

730:    Me.Fields.Add("D230")
731:    Me.Fields.Add("D231")
732:    Me.Fields.Add("D232")
733:    Me.Fields.Add("D233")
734:    Me.Fields.Add("D234")

740:    Me.Fields.Add("D240")
741:    Me.Fields.Add("D241")
742:    Me.Fields.Add("D242")
743:    Me.Fields.Add("D243")
744:    Me.Fields.Add("D244")

750:    Me.Fields.Add("D250")
751:    Me.Fields.Add("D251")
752:    Me.Fields.Add("D252")
753:    Me.Fields.Add("D253")
754:    Me.Fields.Add("D254")

760:    Me.Fields.Add("D260")
761:    Me.Fields.Add("D261")
762:    Me.Fields.Add("D262")
763:    Me.Fields.Add("D263")
764:    Me.Fields.Add("D264")

770:    Me.Fields.Add("D270")
771:    Me.Fields.Add("D271")
772:    Me.Fields.Add("D272")
773:    Me.Fields.Add("D273")
774:    Me.Fields.Add("D274")

780:    Me.Fields.Add("D280")
781:    Me.Fields.Add("D281")
782:    Me.Fields.Add("D282")
783:    Me.Fields.Add("D283")
784:    Me.Fields.Add("D284")

790:    Me.Fields.Add("D290")
791:    Me.Fields.Add("D291")
792:    Me.Fields.Add("D292")
793:    Me.Fields.Add("D293")
794:    Me.Fields.Add("D294")

800:    Me.Fields.Add("D300")
801:    Me.Fields.Add("D301")
802:    Me.Fields.Add("D302")
803:    Me.Fields.Add("D303")
804:    Me.Fields.Add("D304")

810:    Me.Fields.Add("D310")
811:    Me.Fields.Add("D311")
812:    Me.Fields.Add("D312")
813:    Me.Fields.Add("D313")
814:    Me.Fields.Add("D314")

819:    Me.Fields.Add("ST0")
820:    Me.Fields.Add("ST1")
821:    Me.Fields.Add("ST2")
822:    Me.Fields.Add("ST3")
823:    Me.Fields.Add("ST4")

831:    Me.Fields.Add("DI0")
832:    Me.Fields.Add("DI1")
833:    Me.Fields.Add("DI2")
834:    Me.Fields.Add("DI3")
835:    Me.Fields.Add("DI4")

9000:   Exit Sub
' Reached only through On Error; the Exit Sub above keeps a normal run from falling into it. Erl
' returns the numbered line that failed. A failure stops the rest of the setup, so labels or
' fields after that line are left as designed and no later Fields.Add runs.
ErrHandler:
9030:   Kluda("ardarbatabele", "ActiveReport_DataInitialize", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Returns True when day asa of Datums's month is a Saturday, a Sunday or a day that
    ''' AlguLikmes.Svetkudienas reports as true. Only the year and month of Datums are used. The
    ''' first test guards against days the month does not have: for asa 30 in February, DateSerial
    ''' rolls to early March, its Day is not 30, and the function returns the Boolean default False
    ''' without checking weekdays. Reassigning Datums does not affect the caller's variable, because
    ''' an unmarked parameter in VB.NET is passed ByVal. The three conditions are joined with Or, so
    ''' all of them are evaluated even when the first is already True.
    ''' </summary>
    Private Function SarkanaDiena(Datums As Date, ByVal asa As Integer) As Boolean
10:     On Error GoTo ErrHandler
100:    If asa = DateSerial(Datums.Year, Datums.Month, asa).Day Then
110:        Datums = DateSerial(Datums.Year, Datums.Month, asa)
400:        If AlguLikmes.Svetkudienas(Datums) = True Or Datums.DayOfWeek = DayOfWeek.Sunday Or Datums.DayOfWeek = DayOfWeek.Saturday Then
410:            SarkanaDiena = True
420:        Else
430:            SarkanaDiena = False
450:        End If
460:    End If

9000:   Exit Function
' On any error the failure is logged through Kluda and the function returns False, so that day
' heading simply stays uncoloured. The routine name passed to Kluda is
' "ActiveReport_DataInitialize", the same as in the handler above, so only Erl tells the two
' routines apart in the log.
ErrHandler:
9030:   Kluda(Me.Name, "ActiveReport_DataInitialize", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)

    End Function

#End Region

End Class
