' Stand-in for the loader of the program's hidden method bodies. The bodies are not part of this
' source, so nothing is decoded or run: Execute does nothing and Evaluate returns Nothing.
Friend NotInheritable Class ResourceLoader

    Private Shared ReadOnly SharedDispatcher As New Dispatcher()

    Public Shared Function GetSharedDecryptor() As Dispatcher
        Return SharedDispatcher
    End Function

    Public Shared Function GetManifestStream() As IO.Stream
        Return New IO.MemoryStream()
    End Function

End Class

Friend NotInheritable Class Dispatcher

    Public Sub Execute(ByVal stream As IO.Stream, ByVal name As String, ByVal args As Object())
    End Sub

    Public Function Evaluate(ByVal stream As IO.Stream, ByVal name As String, ByVal args As Object()) As Object
        Return Nothing
    End Function

End Class
