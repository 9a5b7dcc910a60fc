Module modXLS

    ''' <summary>
    ''' One row of the sheet. Beginn Nothing: an all-day appointment; Ende Nothing: no end time.
    ''' </summary>
    Public Class Termin
        Public Datum As Date
        Public Beginn As TimeSpan?
        Public Ende As TimeSpan?
        Public Betreff As String
    End Class

    ' Filled by LeseXLS, written by ICSSchreiben.
    Public Termine As New List(Of Termin)

    ''' <summary>
    ''' Reads the first worksheet of an .xlsx or .xls file: row 1 holds headings, then one
    ''' appointment a row, A Datum, B Beginn, C Ende, D Betreff. A row without a date is skipped.
    ''' </summary>
    Public Sub LeseXLS(ByVal Datei As String)
        Termine.Clear()
        Using Strom As FileStream = File.Open(Datei, FileMode.Open, FileAccess.Read)
            Using Leser As IExcelDataReader = ExcelReaderFactory.CreateReader(Strom)
                Leser.Read() ' Überschriften
                Do While Leser.Read()
                    Dim Datum As Object = Zelle(Leser, 0)
                    If Datum Is Nothing Then Continue Do

                    Dim T As New Termin
                    T.Datum = CDate(Datum).Date
                    ' A time cell comes back as a date on 1899-12-31, a text time as one on 0001-01-01.
                    Dim Beginn As Object = Zelle(Leser, 1)
                    Dim Ende As Object = Zelle(Leser, 2)
                    If Beginn IsNot Nothing Then T.Beginn = CDate(Beginn).TimeOfDay
                    If Ende IsNot Nothing Then T.Ende = CDate(Ende).TimeOfDay
                    T.Betreff = CStr(Zelle(Leser, 3))
                    Termine.Add(T)
                Loop
            End Using
        End Using
    End Sub

    ' The cell's value, or Nothing when it is empty or missing.
    Private Function Zelle(ByVal Leser As IExcelDataReader, ByVal Spalte As Integer) As Object
        If Spalte >= Leser.FieldCount Then Return Nothing
        Dim Wert As Object = Leser.GetValue(Spalte)
        If Wert Is Nothing OrElse Trim(CStr(Wert)) = "" Then Return Nothing
        Return Wert
    End Function

End Module
