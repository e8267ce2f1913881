''' <summary>
''' Holds one private routine that formats dates as strings and parses a fixed date using a
''' trailing-dot pattern.
''' </summary>
Module Komentari

    Private Sub formatesana()

        Dim Datums As String = String.Format("{0:MM\/dd\/yyyy}", Now)
        Dim tmp As DateTime

        Datums = tmp.ToString("dd.MM.yyyy")

        Dim dateTimes As Date = DateTime.ParseExact("06.01.2009.", "dd.MM.yyyy.", Nothing)


    End Sub

End Module
