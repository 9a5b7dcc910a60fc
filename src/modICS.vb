''' <summary>
''' Builds an iCalendar text in memory from the shared Termine list and writes it to disk in one
''' call, so LeseXLS must have filled Termine first. Each appointment becomes one VEVENT, and its
''' UID joins a single UTC timestamp with the appointment's position in the list.
''' </summary>
Module modICS

    ''' <summary>
    ''' Writes the appointments read by LeseXLS as an iCalendar file (RFC 5545): UTF-8 without
    ''' BOM, every line ended by CRLF.
    ''' </summary>
    Public Sub ICSSchreiben(ByVal Datei As String)
        ' One timestamp serves the whole file, so every DTSTAMP is equal and the UIDs differ only
        ' by their 1-based index, e.g. "-3@".
        Dim Stempel As String = Date.UtcNow.ToString("yyyyMMdd\THHmmss\Z")
        Dim ICS As New StringBuilder

        ICS.Append("BEGIN:VCALENDAR" & vbCrLf)
        ICS.Append("VERSION:2.0" & vbCrLf)
        ICS.Append("PRODID:-//" & frmMain.PROGNAME & "//" & frmMain.VERSIONSDATUM & "//DE" & vbCrLf)
        For i As Integer = 0 To Termine.Count - 1
            Dim T As Termin = Termine(i)
            ICS.Append("BEGIN:VEVENT" & vbCrLf)
            ICS.Append("UID:" & Stempel & "-" & (i + 1) & "@" & frmMain.PROGNAME & vbCrLf)
            ICS.Append("DTSTAMP:" & Stempel & vbCrLf)
            If T.Beginn.HasValue Then
                ' Without Z or TZID these are floating local times; a Datum of 2015-04-01 plus a
                ' Beginn of 10:00 gives 20150401T100000.
                ICS.Append("DTSTART:" & T.Datum.Add(T.Beginn.Value).ToString("yyyyMMdd\THHmmss") & vbCrLf)
                If T.Ende.HasValue Then ICS.Append("DTEND:" & T.Datum.Add(T.Ende.Value).ToString("yyyyMMdd\THHmmss") & vbCrLf)
            Else
                ICS.Append("DTSTART;VALUE=DATE:" & T.Datum.ToString("yyyyMMdd") & vbCrLf)
                ' The all-day end date is exclusive, so 2015-04-03 ends on 20150404.
                ICS.Append("DTEND;VALUE=DATE:" & T.Datum.AddDays(1).ToString("yyyyMMdd") & vbCrLf)
            End If
            ' Backslashes are escaped first, so the ones added before ; and , are not doubled.
            ICS.Append("SUMMARY:" & T.Betreff.Replace("\", "\\").Replace(";", "\;").Replace(",", "\,") & vbCrLf)
            ICS.Append("END:VEVENT" & vbCrLf)
        Next
        ICS.Append("END:VCALENDAR" & vbCrLf)

        File.WriteAllText(Datei, ICS.ToString, New UTF8Encoding(False))
    End Sub

End Module
