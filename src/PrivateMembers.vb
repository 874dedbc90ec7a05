' The private members that the constructors and methods of these classes call.

Partial Public NotInheritable Class DataSync
    ''' <summary>
    ''' Gives the fields that the constructor leaves unset their starting values.
    ''' </summary>
    Private Sub Initialize()
        Me.m_strLabel = String.Empty
        Me.m_strPath = String.Empty
        Me.m_strFooter = String.Empty
        Me.m_strQuery = String.Empty
        Me.m_lstSummary = New List(Of String)
        Me.m_sbText = New System.Text.StringBuilder()
    End Sub
End Class

Partial Public NotInheritable Class DatabaseWriter
    ''' <summary>
    ''' Gives the field that the constructor leaves unset its starting value.
    ''' </summary>
    Private Sub Initialize()
        _batchCount = 0
    End Sub
End Class

Partial Public NotInheritable Class ReportSession
    ''' <summary>
    ''' Gives the fields and properties that the constructor leaves unset their starting values.
    ''' </summary>
    Private Sub LoadDefaults()
        _lastMessage = String.Empty
        _lastFile = String.Empty
        _logBuilder = New System.Text.StringBuilder()
        _errorBuilder = New System.Text.StringBuilder()
        ConnectionString = String.Empty
        DatabaseName = String.Empty
        ReportFooter = String.Empty
        ExportFileName = String.Empty
        BackupFolder = String.Empty
        UserLabel = String.Empty
    End Sub
End Class

Partial Public NotInheritable Class LicenseData
    ''' <summary>
    ''' Gives the fields that the constructor leaves unset their starting values.
    ''' </summary>
    Private Sub InitializeCommonProperties()
        Me.pLicenseKey = String.Empty
        Me.pProductName = String.Empty
        Me.pCustomerEmail = String.Empty
        Me.pMachineId = String.Empty
        Me.pEdition = String.Empty
        Me.pSerialNumber = String.Empty
        Me.pVersionNumberString = String.Empty
        Me.pOutputFolder = String.Empty
        Me.pOutputFilename = String.Empty
    End Sub

    Partial Private NotInheritable Class ItemState
        Public Property Key As String
            Get
                Return Me._key
            End Get
            Set(value As String)
                Me._key = value
            End Set
        End Property

        Public Property Value As String
            Get
                Return Me._value
            End Get
            Set(value As String)
                Me._value = value
            End Set
        End Property

        Public Property Kind As Byte
            Get
                Return Me._kind
            End Get
            Set(value As Byte)
                Me._kind = value
            End Set
        End Property

        Public Property Level As Byte
            Get
                Return Me._level
            End Get
            Set(value As Byte)
                Me._level = value
            End Set
        End Property
    End Class
End Class

Partial Public NotInheritable Class LicenseStore
    ''' <summary>
    ''' Gives the fields that the constructor leaves unset their starting values.
    ''' </summary>
    Private Sub InitializeCommonProperties()
        Me.pLicenseKey = String.Empty
        Me.pProductName = String.Empty
        Me.pCustomerName = String.Empty
        Me.pCustomerEmail = String.Empty
        Me.pCompanyName = String.Empty
        Me.pMachineId = String.Empty
        Me.pHostName = String.Empty
        Me.pEdition = String.Empty
        Me.pSerialNumber = String.Empty
        Me.pProductVersion = String.Empty
        Me.pVersionNumberString = String.Empty
        Me.pWarnings = New List(Of String)
        Me.pLogFileReadErrors = New System.Text.StringBuilder()
        Me.pHeaderSearch = New System.Text.StringBuilder()
        Me.pHeaderSupporting = New System.Text.StringBuilder()
        Me.pOutputText = New System.Text.StringBuilder()
    End Sub
End Class

Partial Public NotInheritable Class LicenseRecord
    ''' <summary>
    ''' Commits what the open connection holds and closes it; does nothing without one.
    ''' </summary>
    Private Sub CompletePseTable()
        If Me.pDBConnection IsNot Nothing AndAlso Me.pDBConnection.State = ConnectionState.Open Then
            If Not Me.pDBConnection.AutoCommit Then
                Using commit As New System.Data.SQLite.SQLiteCommand("COMMIT", Me.pDBConnection)
                    commit.ExecuteNonQuery()
                End Using
            End If
            Me.pDBConnection.Close()
        End If
    End Sub
End Class

Partial Public NotInheritable Class SqlScript
    ''' <summary>
    ''' Runs the joined lines on the connection when it is open.
    ''' </summary>
    Private Sub RunScript()
        If Me.m_Connection IsNot Nothing AndAlso Me.m_Connection.State = ConnectionState.Open Then
            Using script As New System.Data.SQLite.SQLiteCommand(Me.JoinedLines(), Me.m_Connection)
                script.ExecuteNonQuery()
            End Using
        End If
    End Sub
End Class

Partial Public NotInheritable Class ExportWriter
    ''' <summary>
    ''' Adds "text Tab detail" to the rows that FormatRows reports.
    ''' </summary>
    Private Sub AddError(ByVal text As String, ByVal detail As String)
        If Me.m_lstRows Is Nothing Then Me.m_lstRows = New List(Of String)
        Me.m_lstRows.Add(text & ControlChars.Tab & detail)
    End Sub
End Class

Partial Public NotInheritable Class ReportExporter
    ''' <summary>
    ''' Adds "text Tab detail" to the entries that BuildSummary reports.
    ''' </summary>
    Private Sub AddError(ByVal text As String, ByVal detail As String)
        Me.SummaryList.Add(text & ControlChars.Tab & detail)
    End Sub
End Class

Partial Public NotInheritable Class ReportExporter2
    Partial Private NotInheritable Class EntryRecord
        Private Sub SetFirst(ByVal value As String)
            Me.entryName = value
        End Sub

        Private Sub SetSecond(ByVal value As String)
            Me.entryCode = value
        End Sub

        Private Sub SetFirst(ByVal value As Byte)
            Me.entryType = value
        End Sub

        Private Sub SetSecond(ByVal value As Byte)
            Me.entryState = value
        End Sub
    End Class

    Partial Private NotInheritable Class SummaryRecord
        Private Sub SetFirst(ByVal value As Decimal)
            Me.firstAmount = value
        End Sub

        Private Sub SetSecond(ByVal value As Decimal)
            Me.secondAmount = value
        End Sub

        Private Sub SetThird(ByVal value As Decimal)
            Me.thirdAmount = value
        End Sub

        Private Sub SetFourth(ByVal value As Decimal)
            Me.fourthAmount = value
        End Sub

        Private Sub SetFirst(ByVal value As String)
            Me.firstLabel = value
        End Sub

        Private Sub SetSecond(ByVal value As String)
            Me.secondLabel = value
        End Sub

        Private Sub SetThird(ByVal value As String)
            Me.thirdLabel = value
        End Sub
    End Class
End Class
