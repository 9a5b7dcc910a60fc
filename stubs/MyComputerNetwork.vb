' Stand-in for Mono, compiled only off Windows (see src/XLS2ICS.vbproj): the run-time library's
' progress dialog for My.Computer.Network.UploadFile(..., showUI:=True, ...) throws a
' NullReferenceException under Mono. This Network hands the upload on to the run-time's own
' UploadFile without the dialog; on Windows the real one stays.
Namespace My

    Partial Friend Class MyComputer
        Private m_Network As New NetworkOhneDialog

        Public Shadows ReadOnly Property Network() As NetworkOhneDialog
            Get
                Return m_Network
            End Get
        End Property
    End Class

    Friend Class NetworkOhneDialog
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub UploadFile(ByVal sourceFileName As String, ByVal address As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal onUserCancel As FileIO.UICancelOption)
            MyBase.UploadFile(sourceFileName, address, userName, password, False, connectionTimeout, onUserCancel)
        End Sub
    End Class

End Namespace
