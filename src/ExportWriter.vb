' Holds export settings (source and target paths, a reporting period, display texts, a mode byte)
' and assembles query text for an export from StringTable fragments. SetStartDate fixes the period
' that Export writes into the main query, so it has to run first. Export builds m_strQuery from
' the source path and, when the target file exists, the target path. It then fills three
' StringBuilders with the main, second and third query texts and reports Completed or Failed.
' Dispose releases the SQLite connection and drops the line list.
Imports System.IO
Imports System.Text
Imports System.Data.SQLite

Partial Public NotInheritable Class ExportWriter
  Implements IDisposable

#Region "Field"

  Private m_strSourcePath As String
  Private m_strTargetPath As String
  Private m_dtStartDate As DateTime
  Private m_dtEndDate As DateTime
  Private m_blnIsCurrent As Boolean
  Private m_strTitle As String
  Private m_blnIsEnabled As Boolean
  Private m_strCaption As String
  Private m_strFooter As String
  Private m_lstLines As List(Of String)
  Private m_lstRows As List(Of String)
  Private m_bytMode As Byte
  Private m_strQuery As String
  Private m_Connection As SQLiteConnection
  Private m_sbMainQuery As StringBuilder
  Private m_sbSecondQuery As StringBuilder
  Private m_sbThirdQuery As StringBuilder

#End Region

#Region "Costructor"

  ''' <summary>
  ''' IsCurrent starts as True and the line list empty; the row list stays Nothing, so FormatRows
  ''' returns String.Empty until it is assigned.
  ''' </summary>
  Public Sub New()
    'Inizializzazioni
    Me.m_blnIsCurrent = True
    Me.m_lstLines = New List(Of String)
  End Sub

#End Region

#Region "Dispose"

  Private disposed As Boolean = False

  ''' <summary>
  ''' Runs its body only once, since disposed is set on every call; the connection is disposed and
  ''' both it and the line list are set to Nothing, so HasLines then returns False.
  ''' </summary>
  Protected Sub ReleaseResources(ByVal disposing As Boolean)
    If Not Me.disposed Then
      If disposing Then
        If (Me.m_Connection IsNot Nothing) Then
          Me.m_Connection.Dispose()
        End If
        Me.m_Connection = Nothing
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

  Public Function SourcePath() As String
    Return Me.m_strSourcePath
  End Function

  Public Sub SetSourcePath(ByVal value As String)
    Me.m_strSourcePath = value
  End Sub

  Public Function TargetPath() As String
    Return Me.m_strTargetPath
  End Function

  Public Sub SetTargetPath(ByVal value As String)
    Me.m_strTargetPath = value
  End Sub

  Public Function StartDate() As DateTime
    Return Me.m_dtStartDate
  End Function

  ''' <summary>
  ''' Same rule as in DataSync: the end is start plus the configured months (4 when the setting does
  ''' not parse as a Byte), clamped to yesterday once it would reach today; IsCurrent is True when
  ''' the end is at or after yesterday.
  ''' </summary>
  Public Sub SetStartDate(ByVal value As DateTime)
    Dim bytMonths As Byte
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
  ''' Export formats this value into the main query, so a value set here replaces the one
  ''' SetStartDate derived; IsCurrent is not recomputed.
  ''' </summary>
  Public Sub SetEndDate(ByVal value As DateTime)
    Me.m_dtEndDate = value
  End Sub

  Public Function IsCurrent() As Boolean
    Return Me.m_blnIsCurrent
  End Function

  Public Function Title() As String
    Return Me.m_strTitle
  End Function

  Public Sub SetTitle(ByVal value As String)
    Me.m_strTitle = value
  End Sub

  Public Function IsEnabled() As Boolean
    Return Me.m_blnIsEnabled
  End Function

  Public Sub SetEnabled(ByVal value As Boolean)
    Me.m_blnIsEnabled = value
  End Sub

  Public Function Caption() As String
    Return Me.m_strCaption
  End Function

  Public Sub SetCaption(ByVal value As String)
    Me.m_strCaption = value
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
  ''' Entries with fewer than three tab-separated fields are skipped, and fields past the third are
  ''' ignored.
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
  ''' Each row contributes its first two tab-separated fields; a Nothing row list returns
  ''' String.Empty.
  ''' </summary>
  Public Function FormatRows() As String
    Dim result As String = String.Empty
    If Me.m_lstRows IsNot Nothing Then
      For Each entry As String In Me.m_lstRows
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

  ''' <summary>
  ''' Every path sets Completed or Failed, so None is never returned. The method only assembles
  ''' text: it opens no connection and runs no command itself. It reads the start and end fields,
  ''' which hold DateTime.MinValue unless set beforehand.
  ''' </summary>
  Public Function Export() As ExportStatus
    Dim result As ExportStatus = ExportStatus.None
    Try
      Me.m_strQuery = StringTable.Lookup(-558928930)
      ' In Visual Basic, comparing Nothing with String.Empty gives True, so an unset target path
      ' skips this branch just like an empty one; the target fragment and its replacements are
      ' applied only when the file already exists.
      If Me.TargetPath() <> String.Empty AndAlso File.Exists(Me.TargetPath()) Then
        Me.m_strQuery &= StringTable.Lookup(-558929054)
        Me.m_strQuery = Me.m_strQuery.Replace(StringTable.Lookup(-558922746), Me.TargetPath())
        Me.m_strQuery = Me.m_strQuery.Replace(StringTable.Lookup(-558894886), StringTable.Lookup(-558929733))
        Me.m_strQuery = Me.m_strQuery.Replace(StringTable.Lookup(-558895104), StringTable.Lookup(-558929784))
      End If
      ' Done after the target branch so a source placeholder anywhere in the combined text,
      ' including the appended fragment, is replaced in one pass.
      Me.m_strQuery = Me.m_strQuery.Replace(StringTable.Lookup(-558912757), Me.SourcePath())

      ' Fresh builders on every call discard text from an earlier Export, and a failing source
      ' check leaves all three empty.
      Me.m_sbMainQuery = New StringBuilder()
      Me.m_sbSecondQuery = New StringBuilder()
      Me.m_sbThirdQuery = New StringBuilder()

      ' A Nothing source path also compares equal to String.Empty here, so it fails the same way
      ' without building any query.
      If Me.SourcePath() = String.Empty Then
        result = ExportStatus.Failed
      Else
        ' The main query is the concatenation of 24 fragments in this order; inserting or moving a
        ' line changes the query text.
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983198))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983423))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983337))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984053))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984180))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984095))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983801))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983704))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983881))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558983822))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984513))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984550))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984651))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984590))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984610))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984197))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984418))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558985034))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984981))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558985022))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558985213))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558985148))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984771))
        Me.m_sbMainQuery.Append(StringTable.Lookup(-558984752))
        ' Both period placeholders are replaced with dates formatted by the same StringTable
        ' pattern, start first and end second; each Replace affects every occurrence in the
        ' builder.
        Me.m_sbMainQuery.Replace(StringTable.Lookup(-558901958), Format(Me.m_dtStartDate, StringTable.Lookup(-558892860)))
        Me.m_sbMainQuery.Replace(StringTable.Lookup(-558901995), Format(Me.m_dtEndDate, StringTable.Lookup(-558892860)))

        ' Seven fragments make the second query; unlike the main query it gets no date
        ' substitution here.
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558984917))
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558984874))
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558993776))
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558993866))
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558993890))
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558993487))
        Me.m_sbSecondQuery.Append(StringTable.Lookup(-558993526))

        ' The third query is likewise seven fixed fragments with no substitution.
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558993468))
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558993556))
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558994270))
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558994196))
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558994425))
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558994350))
        Me.m_sbThirdQuery.Append(StringTable.Lookup(-558993993))

        result = ExportStatus.Completed
      End If
    Catch ex As Exception
      ' Any exception from the lookups, File.Exists or the replacements is passed with its full
      ' text to AddError under a StringTable label and turns the result into Failed; the builders
      ' may then be left partly filled.
      Me.AddError(StringTable.Lookup(-558993951), ex.ToString())
      result = ExportStatus.Failed
    End Try
    Return result
  End Function

#End Region

  ''' <summary>
  ''' Holds a key, a text and two byte values, which its constructor starts as String.Empty and 0.
  ''' </summary>
  Private NotInheritable Class ExportRow
    Friend _key As String
    Friend _text As String
    Friend _kind As Byte
    Friend _flags As Byte

    Public Sub New()
      Me._key = String.Empty
      Me._text = String.Empty
      Me._kind = 0
      Me._flags = 0
    End Sub
  End Class

End Class
