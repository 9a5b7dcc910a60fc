Module modFTP

    Public Sub FTPUpload(ByVal Quelldatei As String, ByVal FTPServer As String, ByVal Benutzer As String, ByVal Passwort As String)
        Dim Datei As String = get_file_only(Quelldatei)

        Dim Ziel As String = FTPServer
        If Right(Ziel, 1) <> "/" Then Ziel &= "/"
        Try
            ' Shows a progress dialog with a 100 s timeout. Errors only reach the message box and
            ' are not rethrown.
            My.Computer.Network.UploadFile(Quelldatei, Ziel & Datei, Benutzer, Passwort, True, 100000, FileIO.UICancelOption.DoNothing)
            MsgBox(Datei & " erfolgriech auf " & Ziel & "hochgeladen!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Fehler beim Upload der Datei " & Datei & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Module
