Option Compare Text

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public NotInheritable Class clsIniFile : Implements IDisposable

    <Serializable> Friend NotInheritable Class clsParsed
        Friend iSection As String
        Friend iKey As String
        Friend iValue As String
        Friend iComments As String
        Friend isBlank As Boolean
        Friend eLine As String

        Sub New()
            Me.iSection = String.Empty
            Me.iKey = String.Empty
            Me.iValue = String.Empty
            Me.iComments = String.Empty
            Me.isBlank = True
            Me.eLine = String.Empty
        End Sub

    End Class

    Private iEntries As Dictionary(Of String, String)

    Private iFile As String

    Private iParts() As String

    Private iUpdated As Boolean


    Sub New(Optional ByVal iPath As String = "")
        iEntries = Nothing
        iFile = String.Empty
        ReDim iParts(3)
        iUpdated = False

        iFile = iPath.Trim
        Call Load()

        iParts(0) = System.IO.Path.GetDirectoryName(iFile) & StringTable.Lookup(-558893130)
        iParts(1) = System.IO.Path.GetFileNameWithoutExtension(iFile)
        iParts(2) = System.IO.Path.GetExtension(iFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Sub DisposeResources(ByVal disposing As Boolean)
        If (disposing) Then
            If (iUpdated) Then Call Save()

            If (iEntries IsNot Nothing) Then
                iEntries.Clear()
            End If

            iEntries = Nothing
        End If
    End Sub

    Public Function GetFilePath() As String
        Return iFile
    End Function

    Public Sub SetFilePath(ByVal iPath As String)
        iFile = iPath.Trim
        Call Load()

        iParts(0) = System.IO.Path.GetDirectoryName(iFile) & StringTable.Lookup(-558893130)
        iParts(1) = System.IO.Path.GetFileNameWithoutExtension(iFile)
        iParts(2) = System.IO.Path.GetExtension(iFile)
    End Sub

    Public Function GetCount() As UInt16
        Return iEntries.Count
    End Function

    Public Function GetAllEntries() As Dictionary(Of String, String)
        Dim newDict As New Dictionary(Of String, String)

        If (iEntries IsNot Nothing) Then
            For Each aPair As KeyValuePair(Of String, String) In iEntries
                newDict.Add(aPair.Key, aPair.Value)
            Next
        End If

        Return newDict
    End Function

    Public Function ToText() As String
        Dim ListStr As String = String.Empty

        If (iEntries IsNot Nothing) Then
            For Each aPair As KeyValuePair(Of String, String) In iEntries
                ListStr &= String.Format(StringTable.Lookup(-558927739), aPair.Key, aPair.Value, StringTable.Lookup(-558897617))
            Next
        End If

        Return ListStr
    End Function


    Public Sub Load()
        If (iEntries IsNot Nothing) Then
            iEntries.Clear()
        End If

        iEntries = New Dictionary(Of String, String)

        Try
            If (iFile <> String.Empty) Then
                If (IO.File.Exists(iFile)) Then
                    Dim binaryFormatter As New BinaryFormatter()
                    Dim fileReader() As Byte = My.Computer.FileSystem.ReadAllBytes(iFile)
                    iEntries = DirectCast(binaryFormatter.Deserialize(New MemoryStream(fileReader)), Dictionary(Of String, String))
                End If
            End If

        Catch eF As Exception
        End Try

        iUpdated = False
    End Sub

    Public Function GetValue(ByVal iKey As String) As String
        Dim iValue As String = String.Empty

        If (iKey <> String.Empty) Then
            Try
                If (iEntries.ContainsKey(iKey.ToUpper)) Then
                    iValue = iEntries(Key:=iKey.ToUpper)
                Else
                    iValue = String.Empty
                End If

            Catch eG As Exception
                iValue = String.Empty
            End Try
        End If

        Return iValue
    End Function

    Public Sub SetValue(ByVal iKey As String, ByVal iValue As String)
        If (iKey <> String.Empty) Then
            Try
                If (iEntries.ContainsKey(iKey.ToUpper)) Then
                    iEntries(Key:=iKey.ToUpper) = iValue.Trim

                Else
                    iEntries.Add(iKey.ToUpper, iValue.Trim)
                End If

            Catch eH As Exception
            Finally
                iUpdated = True
            End Try
        End If
    End Sub

    Public Sub Save()
        If (iFile <> String.Empty And iUpdated) Then
            Dim temp1 As String = iParts(0) + iParts(1) & StringTable.Lookup(-558927725)
            Dim temp2 As String = iParts(0) + iParts(1) & StringTable.Lookup(-558927644)
            Dim temp3 As String = iParts(0) + iParts(1) & StringTable.Lookup(-558927639)

            Try
                If (IO.File.Exists(temp1)) Then
                    IO.File.Delete(temp1)
                End If

                If (iEntries.Count > 0) Then
                    Dim binaryFormatter As New BinaryFormatter()
                    Using memoryStream As New MemoryStream()
                        binaryFormatter.Serialize(memoryStream, iEntries)
                        Using fWriter As New BinaryWriter(File.Open(temp1, FileMode.Create, FileAccess.ReadWrite, FileShare.None))
                            fWriter.Write(memoryStream.GetBuffer())
                        End Using
                    End Using

                    If (IO.File.Exists(temp2)) Then
                        IO.File.Delete(temp2)
                    End If

                    If (IO.File.Exists(temp3)) Then
                        IO.File.Move(temp3, temp2)
                    End If

                    IO.File.Move(temp1, temp3)

                Else
                    If (IO.File.Exists(temp3)) Then
                        IO.File.Delete(temp3)
                    End If
                End If

            Catch eH As Exception
            End Try

            iUpdated = False
        End If
    End Sub

End Class
