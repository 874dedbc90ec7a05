' Stand-in for the program's hidden string table. The real table decodes each key into its text;
' this stand-in decodes nothing and gives the key itself as invariant text, so equal keys give
' equal strings and different keys different ones.
Friend NotInheritable Class StringTable

    Public Shared Function Lookup(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
