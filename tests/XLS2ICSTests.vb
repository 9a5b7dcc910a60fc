''' <summary>
''' Tests the conversion end to end on the bundled .xlsx and .xls sheets, the main window's binding
''' to the saved settings, and the path helpers. The conversion test writes to a temporary file and
''' checks the encoding and line endings, then the content. UID and DTSTAMP lines change with the
''' clock, so they are checked only for uniqueness or shape and are filtered out before the exact
''' comparison.
''' </summary>
Public Class XLS2ICSTests

    ' Start's conversion, as btnStart_Click calls it: LeseXLS, then ICSSchreiben.
    <Theory>
    <InlineData("Termine.xlsx")>
    <InlineData("Termine.xls")>
    Public Sub Umwandlung_schreibt_ein_Ereignis_je_Zeile_mit_Datum(Tabelle As String)
        ' GetTempFileName creates an empty file, which ICSSchreiben overwrites; it is deleted
        ' before any assert, so a failing test leaves nothing behind.
        Dim Ziel As String = Path.GetTempFileName()
        LeseXLS(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Tabelle))
        ICSSchreiben(Ziel)

        Dim Bytes As Byte() = File.ReadAllBytes(Ziel)
        File.Delete(Ziel)
        ' A UTF-8 BOM starts with byte EF, so checking the first byte is enough.
        Assert.NotEqual(&HEF, Bytes(0)) ' no BOM
        Dim Text As String = Encoding.UTF8.GetString(Bytes)
        Assert.EndsWith(vbCrLf, Text)
        ' Once every CRLF is removed, any remaining LF would be a bare line ending.
        Assert.DoesNotContain(vbLf, Text.Replace(vbCrLf, ""))
        ' RemoveEmptyEntries drops the empty piece after the final CRLF.
        Dim Zeilen As String() = Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)

        Dim UIDs = Zeilen.Where(Function(Z) Z.StartsWith("UID:")).ToList()
        ' Three distinct UIDs match the three VEVENTs compared below.
        Assert.Equal(3, UIDs.Distinct().Count())
        Assert.All(Zeilen.Where(Function(Z) Z.StartsWith("DTSTAMP:")), Sub(Z) Assert.Matches("^DTSTAMP:\d{8}T\d{6}Z$", Z))
        ' The second event has no DTEND because its row has no end time, the third is all-day, and
        ' the first summary shows the comma and semicolon escaped.
        Assert.Equal({
            "BEGIN:VCALENDAR", "VERSION:2.0", "PRODID:-//XLS2ICS//20150330.1913//DE",
            "BEGIN:VEVENT", "DTSTART:20150401T100000", "DTEND:20150401T113000",
            "SUMMARY:Zahnarzt\, Dr. Huber\; Praxis", "END:VEVENT",
            "BEGIN:VEVENT", "DTSTART:20150402T180000", "SUMMARY:Chor", "END:VEVENT",
            "BEGIN:VEVENT", "DTSTART;VALUE=DATE:20150403", "DTEND;VALUE=DATE:20150404",
            "SUMMARY:Karfreitag", "END:VEVENT",
            "END:VCALENDAR"},
            Zeilen.Where(Function(Z) Not Z.StartsWith("UID:") AndAlso Not Z.StartsWith("DTSTAMP:")))
    End Sub

    ' Start: the window's fields come from the saved settings; "FTP Upload?" switches the FTP group.
    <Fact>
    Public Sub Fenster_zeigt_Einstellungen_und_FTP_schaltet_Gruppe()
        ' Set before the window is created, so the values it shows come from these.
        Dim Einstellungen = Global.XLS2ICS.My.MySettings.Default
        Einstellungen.XLSDatei = "C:\Termine\plan.xlsx"
        Einstellungen.ICSDatei = "C:\Termine\plan.ICS"
        Einstellungen.FTPCheck = False
        Einstellungen.FTPServer = "ftp://localhost:2121"
        Einstellungen.FTPBenutzer = "max"
        Einstellungen.FTPPasswort = "geheim"

        Using Fenster As New frmMain
            Fenster.Show()
            Assert.Equal("XLS2ICS (20150330.1913)", Fenster.Text)
            Assert.Equal("C:\Termine\plan.xlsx", Fenster.txtXLSDatei.Text)
            Assert.Equal("C:\Termine\plan.ICS", Fenster.txtICSDatei.Text)
            Assert.Equal("ftp://localhost:2121", Fenster.txtFTPServer.Text)
            Assert.Equal("max", Fenster.txtBenutzer.Text)
            Assert.Equal("geheim", Fenster.txtPasswort.Text)
            ' Disabled because FTPCheck is False.
            Assert.False(Fenster.frmFTP.Enabled)

            Fenster.chkFTP.Checked = True
            Assert.True(Fenster.frmFTP.Enabled)
            Fenster.chkFTP.Checked = False
            Assert.False(Fenster.frmFTP.Enabled)

            ' "..." beside the Excel field, cancelled: both paths stay.
            Dim Abbruch As New Timer With {.Interval = 500, .Enabled = True}
            ' PerformClick blocks while the dialog is open; after 500 ms the tick closes the last
            ' open form to cancel it, letting the click return.
            AddHandler Abbruch.Tick, Sub() Application.OpenForms.Cast(Of Form)().Last().Close()
            Fenster.btnXLSAuswahl.PerformClick()
            Abbruch.Dispose()
            Assert.Equal("C:\Termine\plan.xlsx", Fenster.txtXLSDatei.Text)
            Assert.Equal("C:\Termine\plan.ICS", Fenster.txtICSDatei.Text)
        End Using
    End Sub

    ' The path rules that the file dialogs and the FTP target name rest on.
    <Fact>
    Public Sub Pfad_Dateiname_und_Endung()
        ' The folder part keeps its trailing backslash; a bare file name gives an empty string.
        Assert.Equal("C:\a\", get_path_only("C:\a\b.xls"))
        Assert.Equal("", get_path_only("b.xls"))
        Assert.Equal("plan.ics", get_file_only("C:\a\plan.ics"))
        Assert.Equal("mein plan.ics", get_file_only("C:\a\mein plan.ics"))
        ' Only the text after the last dot counts, so dots in folders or earlier in the name are
        ' ignored.
        Assert.Equal("xlsx", GetExt("C:\a.b\plan.v2.xlsx"))
        Assert.Equal("", GetExt("plan"))
    End Sub

End Class
