' Holds a SQLite connection, three commands, a list of lines and prefix and suffix texts for
' running a script. Execute hands off to RunScript, and JoinedLines and LineCount report on the
' collected lines. Dispose clears the lines, releases the commands before the connection and sets
' everything to Nothing.
Imports System.Data.SQLite

Partial Public NotInheritable Class SqlScript
  Implements IDisposable

#Region "Field"

  Private m_Connection As SQLiteConnection
  Private m_ReplicaCommand As SQLiteCommand
  Private m_ExtractScenariCommand As SQLiteCommand
  Private m_ScenariCommand As SQLiteCommand
  Private m_lstLines As List(Of String)
  Private m_DBVersion As Byte
  Private m_strPrefix As String
  Private m_strSuffix As String

#End Region

#Region "Costructor"

  ''' <summary>
  ''' Starts with an empty line list and no connection or commands; ReleaseResources skips any of
  ''' these that remain Nothing.
  ''' </summary>
  Public Sub New()
    'Inizializzazioni
    Me.m_lstLines = New List(Of String)

    Me.m_Connection = Nothing
    Me.m_ReplicaCommand = Nothing
    Me.m_ExtractScenariCommand = Nothing
    Me.m_ScenariCommand = Nothing
  End Sub

#End Region

#Region "Dispose"

  Private disposed As Boolean = False

  ''' <summary>
  ''' Runs once, since disposed is set on every call; the list is set to Nothing, so LineCount,
  ''' ClearLines and JoinedLines need an undisposed instance.
  ''' </summary>
  Protected Sub ReleaseResources(ByVal disposing As Boolean)
    If Not Me.disposed Then
      If disposing Then
        If (Me.m_lstLines IsNot Nothing) Then
          Me.m_lstLines.Clear()
        End If
        If (Me.m_ScenariCommand IsNot Nothing) Then
          Me.m_ScenariCommand.Dispose()
        End If
        If (Me.m_ExtractScenariCommand IsNot Nothing) Then
          Me.m_ExtractScenariCommand.Dispose()
        End If
        If (Me.m_ReplicaCommand IsNot Nothing) Then
          Me.m_ReplicaCommand.Dispose()
        End If
        If (Me.m_Connection IsNot Nothing) Then
          Me.m_Connection.Dispose()
        End If

        Me.m_Connection = Nothing
        Me.m_ScenariCommand = Nothing
        Me.m_ExtractScenariCommand = Nothing
        Me.m_ReplicaCommand = Nothing
        Me.m_lstLines = Nothing
      End If
    End If
    Me.disposed = True
  End Sub

  Public Sub Dispose() Implements System.IDisposable.Dispose
    ReleaseResources(True)
    GC.SuppressFinalize(Me)
  End Sub

#End Region

#Region "Function"

#Region "Property"

  Public Function Prefix() As String
    Return Me.m_strPrefix
  End Function

  Public Sub SetPrefix(ByVal value As String)
    Me.m_strPrefix = value
  End Sub

  Public Function Suffix() As String
    Return Me.m_strSuffix
  End Function

  Public Sub SetSuffix(ByVal value As String)
    Me.m_strSuffix = value
  End Sub

  Public Function LineCount() As Integer
    Return Me.m_lstLines.Count
  End Function

#End Region

  Public Sub ClearLines()
    Me.m_lstLines.Clear()
  End Sub

  ''' <summary>
  ''' Joins the lines with a StringTable separator; an empty list gives an empty string, and a
  ''' single line comes back without a separator.
  ''' </summary>
  Public Function JoinedLines() As String
    Return String.Join(StringTable.Lookup(-558897617), Me.m_lstLines.ToArray())
  End Function

  ''' <summary>
  ''' Only forwards to RunScript, so all script work and its errors come from that method.
  ''' </summary>
  Public Sub Execute()
    Me.RunScript()
  End Sub

#End Region

End Class
