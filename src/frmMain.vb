''' <summary>
''' Collects a spreadsheet path, a calendar output path and optional upload details, restores them
''' from My.Settings on load and saves them back before each run. Start runs a fixed sequence: save
''' settings, read the spreadsheet, write the calendar file, then upload it only when the upload
''' checkbox is ticked, updating the status label before each step. Choosing a spreadsheet also
''' proposes a calendar path beside it.
''' </summary>
Public Class frmMain
    Public Const VERSIONSDATUM = "20150330.1913"
    Public Const PROGNAME = "XLS2ICS"

    Private Sub chkFTP_CheckedChanged(sender As Object, e As EventArgs) Handles chkFTP.CheckedChanged
        frmFTP.Enabled = chkFTP.Checked
    End Sub

    Private Sub btnXLSAuswahl_Click(sender As Object, e As EventArgs) Handles btnXLSAuswahl.Click
        Dim Datei As String = HoleDateinamen(get_path_only(txtXLSDatei.Text), "Excel-Datei|*.XLSX;*.XLS")
        ' A cancelled dialog keeps both paths.
        If Datei.Length = 0 Then Exit Sub
        txtXLSDatei.Text = Datei
        Dim Ext As String = GetExt(txtXLSDatei.Text)
        ' Replaces only the extension: for "C:\a\plan.xlsx" GetExt gives "xlsx" (4 characters), so
        ' the first 10 characters "C:\a\plan." are kept and "ICS" is appended, giving
        ' "C:\a\plan.ICS". A name without a dot gets "ICS" added to the whole name.
        txtICSDatei.Text = Strings.Left(txtXLSDatei.Text, txtXLSDatei.Text.Length - Ext.Length) & "ICS"
    End Sub

    Private Sub btnICSAuswahl_Click(sender As Object, e As EventArgs) Handles btnICSAuswahl.Click
        Dim Pfad As String = get_path_only(txtICSDatei.Text)
        ' Falls back to the spreadsheet's folder when the calendar path contains no backslash.
        If Pfad.Length = 0 Then Pfad = get_path_only(txtXLSDatei.Text)

        ' False lets the dialog accept a calendar file that does not exist yet.
        Dim Datei As String = HoleDateinamen(Pfad, "Internet-Kalender|*.ICS", False)
        If Datei.Length > 0 Then txtICSDatei.Text = Datei
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = PROGNAME & " (" & VERSIONSDATUM & ")"
        txtXLSDatei.Text = My.Settings.XLSDatei
        txtICSDatei.Text = My.Settings.ICSDatei
        chkFTP.Checked = My.Settings.FTPCheck
        ' Set explicitly because assigning a Checked value equal to the current one raises no
        ' CheckedChanged event.
        frmFTP.Enabled = chkFTP.Checked
        txtFTPServer.Text = My.Settings.FTPServer
        txtBenutzer.Text = My.Settings.FTPBenutzer
        txtPasswort.Text = My.Settings.FTPPasswort
        SetStatus("")
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        SetStatus("Einstellungen sichern")
        Sichern()

        SetStatus("Lese XLS Datei")
        LeseXLS(txtXLSDatei.Text)

        SetStatus("Schreibe ICS Datei")
        ICSSchreiben(txtICSDatei.Text)

        SetStatus("Kopiere in's Internet")
        If chkFTP.Checked Then
            FTPUpload(txtICSDatei.Text, txtFTPServer.Text, txtBenutzer.Text, txtPasswort.Text)
        End If

        End
    End Sub

    Private Sub Sichern()
        My.Settings.XLSDatei = txtXLSDatei.Text
        My.Settings.ICSDatei = txtICSDatei.Text
        My.Settings.FTPCheck = chkFTP.Checked
        My.Settings.FTPServer = txtFTPServer.Text
        My.Settings.FTPBenutzer = txtBenutzer.Text
        My.Settings.FTPPasswort = txtPasswort.Text
        My.Settings.Save()
    End Sub

    Private Sub SetStatus(ByVal Msg As String)
        lblStatus.Text = Msg.ToUpper
    End Sub

End Class
