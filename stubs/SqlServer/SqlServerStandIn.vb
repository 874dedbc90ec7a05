' Stand-in for SQL Server, which these machines cannot run. It listens on 127.0.0.1 at PORT and
' answers a SqlClient login (MS-TDS PRELOGIN and LOGIN7, without TLS): the login succeeds only for
' the user, password and database it was started with, else it gets SQL Server's login-failed error.
' It runs no queries: any later request gets an error that says so.
' Start: mono SqlServerStandIn.exe PORT USER PASSWORD DATABASE
Module SqlServerStandIn

    Private Const ServerName As String = "SqlServerStandIn"

    Private m_strUser As String
    Private m_strPassword As String
    Private m_strDatabase As String

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 4 Then
            Console.Error.WriteLine("usage: SqlServerStandIn.exe PORT USER PASSWORD DATABASE")
            Return 2
        End If
        m_strUser = args(1)
        m_strPassword = args(2)
        m_strDatabase = args(3)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & args(0))
        Do
            Dim t As New Thread(AddressOf Serve)
            t.IsBackground = True
            t.Start(listener.AcceptTcpClient())
        Loop
    End Function

    ''' <summary>
    ''' Answers the requests of one connection until the client closes it or a login fails.
    ''' </summary>
    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient)
            Dim stream As NetworkStream = client.GetStream()
            Dim loggedIn As Boolean = False
            Try
                Do
                    Dim type As Byte
                    Dim data As Byte() = ReadMessage(stream, type)
                    If data Is Nothing Then Exit Do
                    If type = &H12 AndAlso Not loggedIn Then
                        Send(stream, PreloginResponse())
                    ElseIf type = &H10 AndAlso Not loggedIn Then
                        Dim user As String = LoginField(data, 40, False)
                        If user = m_strUser AndAlso LoginField(data, 44, True) = m_strPassword AndAlso LoginField(data, 68, False) = m_strDatabase Then
                            Send(stream, LoginAck())
                            loggedIn = True
                        Else
                            Send(stream, ErrorResponse(18456, 14, "Login failed for user '" & user & "'."))
                            Exit Do
                        End If
                    Else
                        Send(stream, ErrorResponse(50000, 16, "The SQL Server stand-in runs no queries."))
                    End If
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reads the packets of one message up to its last; returns their data, or Nothing when the
    ''' connection ends first.
    ''' </summary>
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Byte) As Byte()
        Dim data As New MemoryStream()
        Do
            Dim header As Byte() = ReadBytes(stream, 8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim body As Byte() = ReadBytes(stream, (CInt(header(2)) << 8 Or header(3)) - 8)
            If body Is Nothing Then Return Nothing
            data.Write(body, 0, body.Length)
            If (header(1) And 1) <> 0 Then Return data.ToArray()
        Loop
    End Function

    Private Function ReadBytes(ByVal stream As Stream, ByVal count As Integer) As Byte()
        Dim buffer As Byte() = New Byte(count - 1) {}
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = stream.Read(buffer, done, count - done)
            If n = 0 Then Return Nothing
            done += n
        End While
        Return buffer
    End Function

    ''' <summary>
    ''' Sends the data as one tabular result packet, the last of its message.
    ''' </summary>
    Private Sub Send(ByVal stream As Stream, ByVal data As Byte())
        Dim packet As Byte() = New Byte(data.Length + 7) {}
        packet(0) = &H4
        packet(1) = 1
        packet(2) = CByte(packet.Length >> 8)
        packet(3) = CByte(packet.Length And &HFF)
        packet(6) = 1
        Array.Copy(data, 0, packet, 8, data.Length)
        stream.Write(packet, 0, packet.Length)
    End Sub

    ''' <summary>
    ''' Reads the LOGIN7 text whose offset and length stand at position; a password is decoded
    ''' first (each byte XORed with 0xA5, then its nibbles swapped).
    ''' </summary>
    Private Function LoginField(ByVal data As Byte(), ByVal position As Integer, ByVal password As Boolean) As String
        Dim bytes As Byte() = New Byte(BitConverter.ToUInt16(data, position + 2) * 2 - 1) {}
        Array.Copy(data, BitConverter.ToUInt16(data, position), bytes, 0, bytes.Length)
        If password Then
            For i As Integer = 0 To bytes.Length - 1
                Dim b As Integer = bytes(i) Xor &HA5
                bytes(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
            Next
        End If
        Return Encoding.Unicode.GetString(bytes)
    End Function

    ''' <summary>
    ''' The PRELOGIN answer: VERSION, ENCRYPTION not supported, INSTOPT, THREADID and MARS.
    ''' </summary>
    Private Function PreloginResponse() As Byte()
        Dim values As Byte()() = {New Byte() {16, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim w As New MemoryStream()
        Dim offset As Integer = values.Length * 5 + 1
        For token As Integer = 0 To values.Length - 1
            w.Write(New Byte() {CByte(token), CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(values(token).Length)}, 0, 5)
            offset += values(token).Length
        Next
        w.WriteByte(&HFF)
        For Each value As Byte() In values
            w.Write(value, 0, value.Length)
        Next
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' A successful login: ENVCHANGE to the database, LOGINACK and DONE.
    ''' </summary>
    Private Function LoginAck() As Byte()
        Dim w As New BinaryWriter(New MemoryStream())
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + 2 * (m_strDatabase.Length + "master".Length)))
        w.Write(CByte(1))
        WriteText(w, m_strDatabase)
        WriteText(w, "master")
        w.Write(CByte(&HAD))
        w.Write(CUShort(10 + 2 * ServerName.Length))
        w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4})
        WriteText(w, ServerName)
        w.Write(New Byte() {16, 0, 0, 0})
        WriteDone(w, 0)
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>
    ''' An ERROR token of that number and class, then DONE with its error bit.
    ''' </summary>
    Private Function ErrorResponse(ByVal number As Integer, ByVal severity As Byte, ByVal message As String) As Byte()
        Dim w As New BinaryWriter(New MemoryStream())
        w.Write(CByte(&HAA))
        w.Write(CUShort(14 + 2 * (message.Length + ServerName.Length)))
        w.Write(number)
        w.Write(CByte(1))
        w.Write(severity)
        w.Write(CUShort(message.Length))
        w.Write(Encoding.Unicode.GetBytes(message))
        WriteText(w, ServerName)
        WriteText(w, String.Empty)
        w.Write(0)
        WriteDone(w, 2)
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Sub WriteText(ByVal w As BinaryWriter, ByVal text As String)
        w.Write(CByte(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Sub WriteDone(ByVal w As BinaryWriter, ByVal status As UShort)
        w.Write(CByte(&HFD))
        w.Write(status)
        w.Write(CUShort(0))
        w.Write(0L)
    End Sub

End Module
