Public NotInheritable Class ReportSettings
  Implements IDisposable

#Region "Field"

  Private m_blnIntegratedSecurity As Boolean
  Private m_strDatabase As String
  Private m_strServerList As String
  Private m_strUserId As String
  Private m_strPassword As String

#End Region

#Region "Dispose"

  Public Sub Dispose() Implements System.IDisposable.Dispose
  End Sub

#End Region

#Region "Function"

#Region "Property"

  Public Sub SetIntegratedSecurity(ByVal value As Boolean)
    Me.m_blnIntegratedSecurity = value
  End Sub

  Public Sub SetDatabase(ByVal value As String)
    Me.m_strDatabase = value
  End Sub

  Public Sub SetServerList(ByVal value As String)
    Me.m_strServerList = value
  End Sub

  Public Sub SetUserId(ByVal value As String)
    Me.m_strUserId = value
  End Sub

  Public Sub SetPassword(ByVal value As String)
    Me.m_strPassword = value
  End Sub

#End Region

  ''' <summary>
  ''' Opens a connection to each server of the list, separated by semicolons (a comma belongs to
  ''' SQL Server's host,port), each tried as given, and returns one line for each server that
  ''' failed, or String.Empty when every one opened.
  ''' </summary>
  Public Function TestConnections() As String
    Dim sb As New System.Text.StringBuilder()
    For Each server As String In Me.m_strServerList.Split(";"c)
      Dim builder As New SqlClient.SqlConnectionStringBuilder()
      builder.DataSource = server.Trim()
      builder.InitialCatalog = Me.m_strDatabase
      builder.IntegratedSecurity = Me.m_blnIntegratedSecurity
      If Not Me.m_blnIntegratedSecurity Then
        builder.UserID = Me.m_strUserId
        builder.Password = Me.m_strPassword
      End If
      Try
        Using cn As New SqlClient.SqlConnection(builder.ConnectionString)
          cn.Open()
        End Using
      Catch ex As Exception
        sb.AppendLine(server.Trim() & ": " & Utilities.NormalizeText(ex.Message))
      End Try
    Next
    Return sb.ToString()
  End Function

#End Region

End Class
