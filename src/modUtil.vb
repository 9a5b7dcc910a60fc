''' <summary>
''' Splits Windows paths at backslashes, takes a file's extension and asks the user for a file name.
''' The form uses these helpers to seed dialog folders and derive the calendar file name, and the
''' upload uses the file-name part as the remote name.
''' </summary>
Module modUtil

    ''' <summary>
    ''' Returns the text after the last backslash, so "C:\a\mein plan.ics" gives "mein plan.ics". Any
    ''' error gives "".
    ''' </summary>
    Function get_file_only(ByVal F_Name As String) As String
        On Error GoTo L1

        Dim x As String
        Dim i As Integer

        x = F_Name
        i = InStr(x, "\")
        Do While i > 0
            x = Mid(x, i + 1, Len(x))
            i = InStr(x, "\")
        Loop

L0:
        get_file_only = x
        Exit Function
L1:
        x = ""
        Resume L0
    End Function

    ''' <summary>
    ''' Builds up every segment up to and including the last backslash, so "C:\a\plan.xls" gives
    ''' "C:\a\". A name without a backslash, or any error, gives "".
    ''' </summary>
    Function get_path_only(ByVal F_Name As String) As String
        On Error GoTo L1

        Dim x, y As String
        Dim i As Integer

        x = F_Name
        y = ""

        i = InStr(x, "\")
        Do While i > 0
            y = y & Left(x, i)
            x = Mid(x, i + 1, Len(x))
            i = InStr(x, "\")
        Loop

L0:
        get_path_only = y
        Exit Function
L1:
        y = ""
        Resume L0
    End Function

    Function HoleDateinamen(ByVal initPfad As String, ByVal Filter As String, Optional Existiert As Boolean = True) As String
        ''---------------------------------------------------------------------------------
        ''Holt Dateinamen von Festplatte, Laufwerken oder auch Netzlaufwerken
        ''---------------------------------------------------------------------------------
        Dim ergebnis As String

        ergebnis = "" 'Ergebnisspeicher

        ' An empty start folder falls back to the root of drive C.
        If initPfad.Length = 0 Then initPfad = "c:\"

        Dim myFileDialog As FileDialog = New OpenFileDialog()
        myFileDialog.InitialDirectory = initPfad 'Initiales Verzeichnis
        ' Appends an all-files entry after the caller's filter, and FilterIndex 1 keeps the
        ' caller's filter selected when the dialog opens.
        myFileDialog.Filter = Filter & "|Alle Dateien|*.*" 'Angezeiger Dateifilter
        myFileDialog.FilterIndex = 1
        myFileDialog.RestoreDirectory = True
        ' With True the dialog only accepts an existing file; the calendar picker passes False so
        ' a new name can be typed.
        myFileDialog.CheckFileExists = Existiert

        If myFileDialog.ShowDialog() = DialogResult.OK Then
            'Sofern OK gewählt wird, Dateipfad übergeben
            ergebnis = myFileDialog.FileName
        End If

        HoleDateinamen = ergebnis
    End Function

    Function GetExt(ByVal Filename As String) As String
        ' ermittelt aus Filename die 'Endung (ohne ".")
        Dim x As Integer
        Dim strRet As String
        strRet = ""
        ' Searches from the end, so "plan.v2.xlsx" gives "xlsx"; a name without any dot returns
        ' "".
        x = InStrRev(Filename, ".", -1)
        If x > 0 Then strRet = Mid(Filename, x + 1)
        GetExt = strRet
    End Function


End Module
