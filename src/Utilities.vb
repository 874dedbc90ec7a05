''' <summary>
''' Text helpers for the extract files.
''' </summary>
Public Module Utilities

    Private ReadOnly RandomSource As New Random()

    ''' <summary>
    ''' What a report reads its data from.
    ''' </summary>
    Public NotInheritable Class DataSource
    End Class

    ''' <summary>
    ''' A string of random letters and digits.
    ''' </summary>
    Public Function CreateRandomId(ByVal length As Integer) As String
        Const Characters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"
        Dim id As New System.Text.StringBuilder(length)
        SyncLock RandomSource
            For i As Integer = 1 To length
                id.Append(Characters(RandomSource.Next(Characters.Length)))
            Next
        End SyncLock
        Return id.ToString()
    End Function

    ''' <summary>
    ''' One CSV line: each value quoted, its quotes doubled, commas between.
    ''' </summary>
    Public Function ToCsvLine(ByVal values() As String) As String
        Return String.Join(",", values.Select(Function(v) """" & v.Replace("""", """""") & """"))
    End Function

    ''' <summary>
    ''' A Guid made from the MD5 hash of the text, so the same text always gives the same Guid.
    ''' </summary>
    Public Function HashToGuid(ByVal text As String) As Guid
        Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            Return New Guid(md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text)))
        End Using
    End Function

    ''' <summary>
    ''' The values that are not empty, joined by a space.
    ''' </summary>
    Public Function JoinNonEmpty(ByVal first As String, ByVal second As String) As String
        Return String.Join(" ", {first, second}.Where(Function(v) v <> String.Empty))
    End Function

    ''' <summary>
    ''' The text trimmed, with each run of white space, line breaks included, made one space.
    ''' </summary>
    Public Function NormalizeText(ByVal text As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(text.Trim(), "\s+", " ")
    End Function

End Module
