' Keeps a reporting period, display texts and a mode byte alongside SQLite connection, command and
' transaction objects, which Dispose releases. SetStartDate derives both the end date and
' IsCurrent from a month count in the settings store, so it has to run before EndDate or IsCurrent
' are read for a new period. FormatLines and FormatSummary render tab-separated entries through
' StringTable format strings. Dispose leaves the line list as Nothing, after which HasLines
' returns False and FormatLines returns an empty string.
Imports System.Text
Imports System.Data.SQLite

Partial Public NotInheritable Class DataSync
  Implements IDisposable

#Region "Field"

  Private m_dtStartDate As DateTime
  Private m_dtEndDate As DateTime
  Private m_blnIsCurrent As Boolean
  Private m_strLabel As String
  Private m_blnIsEnabled As Boolean
  Private m_strPath As String
  Private m_strFooter As String
  Private m_lstLines As List(Of String)
  Private m_lstSummary As List(Of String)
  Private m_bytMode As Byte
  Private m_strQuery As String
  Private m_Connection As SQLiteConnection
  Private m_ReadCommand As SQLiteCommand
  Private m_WriteCommand As SQLiteCommand
  Private m_Transaction As SQLiteTransaction
  Private m_sbText As StringBuilder

#End Region

#Region "Costructor"

  ''' <summary>
  ''' IsCurrent starts as True and the line list starts empty, so HasLines is False until entries
  ''' are added; Initialize runs last, after these fields are set.
  ''' </summary>
  Public Sub New()
    'Inizializzazioni
    Me.m_blnIsCurrent = True
    Me.m_lstLines = New List(Of String)
    Me.Initialize()
  End Sub

#End Region

#Region "Dispose"

  Private disposed As Boolean = False

  ''' <summary>
  ''' Works only once: disposed is set even when disposing is False, so later calls skip everything.
  ''' Commands and the transaction are released before the connection they depend on, then each
  ''' field is set to Nothing.
  ''' </summary>
  Protected Sub ReleaseResources(ByVal disposing As Boolean)
    If Not Me.disposed Then
      If disposing Then
        If (Me.m_WriteCommand IsNot Nothing) Then
          Me.m_WriteCommand.Dispose()
        End If
        If (Me.m_ReadCommand IsNot Nothing) Then
          Me.m_ReadCommand.Dispose()
        End If
        If (Me.m_Transaction IsNot Nothing) Then
          Me.m_Transaction.Dispose()
        End If
        If (Me.m_Connection IsNot Nothing) Then
          Me.m_Connection.Dispose()
        End If
        Me.m_Connection = Nothing
        Me.m_ReadCommand = Nothing
        Me.m_WriteCommand = Nothing
        Me.m_Transaction = Nothing
        If (Me.m_lstLines IsNot Nothing) Then
          Me.m_lstLines.Clear()
        End If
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

  Public Function StartDate() As DateTime
    Return Me.m_dtStartDate
  End Function

  ''' <summary>
  ''' The end is start plus the configured months, unless that reaches today or later, in which case
  ''' it is clamped to yesterday. With 4 months and a start six months ago, the end is two months
  ''' ago and IsCurrent is False; with a start one month ago, start plus 4 months is in the future,
  ''' so the end becomes yesterday and IsCurrent is True.
  ''' </summary>
  Public Sub SetStartDate(ByVal value As DateTime)
    Dim bytMonths As Byte
    ' Byte.TryParse rejects a missing, non-numeric or above-255 setting, and 4 months is used
    ' instead.
    If Not Byte.TryParse(SystemHelper.SettingsStore(StringTable.Lookup(-558897505)), bytMonths) Then
      bytMonths = 4
    End If
    Me.m_dtStartDate = value
    Me.m_dtEndDate = If(DateTime.Compare(Me.m_dtStartDate.AddMonths(bytMonths), DateTime.Today) >= 0, DateTime.Today.AddDays(-1), Me.m_dtStartDate.AddMonths(bytMonths))
    Me.m_blnIsCurrent = DateTime.Compare(Me.m_dtEndDate, DateTime.Today.AddDays(-1)) >= 0
  End Sub

  Public Function EndDate() As DateTime
    Return Me.m_dtEndDate
  End Function

  ''' <summary>
  ''' Sets only the end; IsCurrent keeps whatever the constructor or the last SetStartDate gave it.
  ''' </summary>
  Public Sub SetEndDate(ByVal value As DateTime)
    Me.m_dtEndDate = value
  End Sub

  Public Function IsCurrent() As Boolean
    Return Me.m_blnIsCurrent
  End Function

  Public Function Label() As String
    Return Me.m_strLabel
  End Function

  Public Sub SetLabel(ByVal value As String)
    Me.m_strLabel = value
  End Sub

  Public Function IsEnabled() As Boolean
    Return Me.m_blnIsEnabled
  End Function

  Public Sub SetEnabled(ByVal value As Boolean)
    Me.m_blnIsEnabled = value
  End Sub

  Public Function Path() As String
    Return Me.m_strPath
  End Function

  Public Sub SetPath(ByVal value As String)
    Me.m_strPath = value
  End Sub

  Public Function Footer() As String
    Return Me.m_strFooter
  End Function

  Public Sub SetFooter(ByVal value As String)
    Me.m_strFooter = value
  End Sub

  Public Function HasLines() As Boolean
    Return Me.m_lstLines IsNot Nothing AndAlso Me.m_lstLines.Count > 0
  End Function

#End Region

  ''' <summary>
  ''' Each entry with at least three tab-separated fields adds one block from a StringTable string,
  ''' a 25-dash rule and its first three fields; "a&lt;TAB&gt;b&lt;TAB&gt;c&lt;TAB&gt;d" uses a, b
  ''' and c, while "a&lt;TAB&gt;b" adds nothing. A Nothing or empty list gives an empty string.
  ''' </summary>
  Public Function FormatLines() As String
    Dim sb As New StringBuilder()
    If Me.m_lstLines IsNot Nothing Then
      For Each entry As String In Me.m_lstLines
        Dim parts() As String = entry.Split(ControlChars.Tab)
        If parts.Length >= 3 Then
          sb.AppendFormat(StringTable.Lookup(-558897472), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1), parts(2))
        End If
      Next
    End If
    Return sb.ToString()
  End Function

  ''' <summary>
  ''' Reads only the first two tab-separated fields of each entry and applies a different format
  ''' from FormatLines; a Nothing list gives String.Empty.
  ''' </summary>
  Public Function FormatSummary() As String
    Dim result As String = String.Empty
    If Me.m_lstSummary IsNot Nothing Then
      For Each entry As String In Me.m_lstSummary
        Dim parts() As String = entry.Split(ControlChars.Tab)
        result &= String.Format(StringTable.Lookup(-558906702), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1))
      Next
    End If
    Return result
  End Function

  Public Function Mode() As Byte
    Return Me.m_bytMode
  End Function

  Public Sub SetMode(ByVal value As Byte)
    Me.m_bytMode = value
  End Sub

#End Region

  ''' <summary>
  ''' Holds a name, a text and two byte values; its constructor starts the strings as String.Empty
  ''' rather than Nothing and both bytes at 0.
  ''' </summary>
  Private NotInheritable Class SyncRow
    Friend _name As String
    Friend _text As String
    Friend _level As Byte
    Friend _flags As Byte

    Public Sub New()
      Me._name = String.Empty
      Me._text = String.Empty
      Me._level = 0
      Me._flags = 0
    End Sub
  End Class

End Class
