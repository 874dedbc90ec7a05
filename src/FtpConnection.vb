''' <summary>
''' Sends files to the FTP server at Host with the given user and password.
''' </summary>
Friend NotInheritable Class FtpConnection
    Implements IDisposable

    Public Property Host As String

    Public Property User As String

    Public Property Password As String

    ''' <summary>
    ''' Uploads the file to the server under its own name.
    ''' </summary>
    Public Sub Upload(ByVal file As String)
        Dim request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create("ftp://" & Host & "/" & IO.Path.GetFileName(file)), Net.FtpWebRequest)
        request.Method = Net.WebRequestMethods.Ftp.UploadFile
        request.Credentials = New Net.NetworkCredential(User, Password)
        Dim content As Byte() = IO.File.ReadAllBytes(file)
        Using upload As IO.Stream = request.GetRequestStream()
            upload.Write(content, 0, content.Length)
        End Using
        request.GetResponse().Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class
