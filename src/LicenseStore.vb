Imports System.Data.SQLite
Imports System.Text

Partial Public NotInheritable Class LicenseStore
    Implements IDisposable

    Private pDisposed As Boolean
    Private pLicenseKey As String
    Private pProductName As String
    Private pStartDate As DateTime
    Private pExpiryDate As DateTime
    Private pIsValid As Boolean
    Private pCustomerName As String
    Private pCustomerEmail As String
    Private pCompanyName As String
    Private pMachineId As String
    Private pHostName As String
    Private pIsTrial As Boolean
    Private pEdition As String
    Private pIsActivated As Boolean
    Private pSerialNumber As String
    Private pProductVersion As String
    Private pPort As UInt16
    Private pErrors As List(Of String)
    Private pWarnings As List(Of String)
    Private pRetryCount As Byte
    Private pVersionNumberString As String

    Private pDBConnection As SQLiteConnection ' grouping of sql/database connection is vital to process any data
    Private pCommand As SQLiteCommand ' represent a SQL statement to execute against a SQLite database
    Private pCommand_Insert As SQLiteCommand

    Private pLogFileReadErrors As StringBuilder
    Private pHeaderSearch As StringBuilder
    Private pHeaderSupporting As StringBuilder
    Private pOutputText As StringBuilder
    Private pRecordCount As Integer

    Public Sub New() ' set up the values
        Me.pIsValid = True
        Me.Port = 500
        Me.pRecordCount = 0
        Me.pErrors = New List(Of String)
        Me.InitializeCommonProperties()
    End Sub

    Protected Sub DisposeCore(disposing As Boolean)
        If Not (Me.pDisposed) Then
            If (disposing) Then
                ' Release managed resources.
                If (Not Me.pDBConnection Is Nothing) Then
                    Me.pDBConnection.Dispose()
                End If
                If (Not Me.pCommand Is Nothing) Then
                    Me.pCommand.Dispose()
                End If
                If (Not Me.pCommand_Insert Is Nothing) Then
                    Me.pCommand_Insert.Dispose()
                End If
                Me.pDBConnection = Nothing
                Me.pCommand = Nothing
                Me.pCommand_Insert = Nothing
                If Me.pErrors IsNot Nothing Then
                    Me.pErrors.Clear()
                End If
                Me.pErrors = Nothing
            End If
            Me.pDisposed = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeCore(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Property LicenseKey As String
        Get
            Return Me.pLicenseKey
        End Get
        Set(value As String)
            Me.pLicenseKey = value
        End Set
    End Property

    Public Property ProductName As String
        Get
            Return Me.pProductName
        End Get
        Set(value As String)
            Me.pProductName = value
        End Set
    End Property

    Public Property StartDate() As DateTime
        Get
            Return Me.pStartDate
        End Get
        Set(value As DateTime)
            Dim months As Byte
            If Not Byte.TryParse(SystemHelper.SettingsStore(StringTable.Lookup(-558897505)), months) Then
                months = 4
            End If
            Me.pStartDate = value
            Me.pExpiryDate = If(DateTime.Compare(Me.pStartDate.AddMonths(months), DateTime.Today) >= 0, DateTime.Today.AddDays(-1), Me.pStartDate.AddMonths(months))
            Me.pIsValid = DateTime.Compare(Me.pExpiryDate, DateTime.Today.AddDays(-1)) >= 0
        End Set
    End Property

    Public Property ExpiryDate() As DateTime
        Get
            Return Me.pExpiryDate
        End Get
        Set(value As DateTime)
            Me.pExpiryDate = value
        End Set
    End Property

    Public ReadOnly Property IsValid As Boolean
        Get
            Return Me.pIsValid
        End Get
    End Property

    Public Property CustomerName As String
        Get
            Return Me.pCustomerName
        End Get
        Set(value As String)
            Me.pCustomerName = value
        End Set
    End Property

    Public Property CustomerEmail As String
        Get
            Return Me.pCustomerEmail
        End Get
        Set(value As String)
            Me.pCustomerEmail = value
        End Set
    End Property

    Public Property CompanyName As String
        Get
            Return Me.pCompanyName
        End Get
        Set(value As String)
            Me.pCompanyName = value
        End Set
    End Property

    Public Property MachineId As String
        Get
            Return Me.pMachineId
        End Get
        Set(value As String)
            Me.pMachineId = value
        End Set
    End Property

    Public Property HostName As String
        Get
            Return Me.pHostName
        End Get
        Set(value As String)
            Me.pHostName = value
        End Set
    End Property

    Public Property IsTrial As Boolean
        Get
            Return Me.pIsTrial
        End Get
        Set(value As Boolean)
            Me.pIsTrial = value
        End Set
    End Property

    Public Property Edition As String
        Get
            Return Me.pEdition
        End Get
        Set(value As String)
            Me.pEdition = value
        End Set
    End Property

    Public Property IsActivated As Boolean
        Get
            Return Me.pIsActivated
        End Get
        Set(value As Boolean)
            Me.pIsActivated = value
        End Set
    End Property

    Public Property SerialNumber As String
        Get
            Return Me.pSerialNumber
        End Get
        Set(value As String)
            Me.pSerialNumber = value
        End Set
    End Property

    Public Property ProductVersion As String
        Get
            Return Me.pProductVersion
        End Get
        Set(value As String)
            Me.pProductVersion = value
        End Set
    End Property

    Public Property Port As UInt16
        Get
            Return Me.pPort
        End Get
        Set(value As UInt16)
            Me.pPort = value
        End Set
    End Property

    Public ReadOnly Property HasErrors As Boolean
        Get
            Return Me.pErrors IsNot Nothing AndAlso Me.pErrors.Count > 0
        End Get
    End Property

    Public Function FormatErrors() As String
        Dim sb As New StringBuilder()
        If Me.pErrors IsNot Nothing Then
            For Each entry As String In Me.pErrors
                Dim parts As String() = entry.Split(ControlChars.Tab)
                If parts.Length >= 3 Then
                    sb.AppendFormat(StringTable.Lookup(-558897472), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1), parts(2))
                End If
            Next
        End If
        Return sb.ToString()
    End Function

    Public Function FormatWarnings() As String
        Dim text As String = String.Empty
        If Me.pWarnings IsNot Nothing Then
            For Each entry As String In Me.pWarnings
                Dim parts As String() = entry.Split(ControlChars.Tab)
                text &= String.Format(StringTable.Lookup(-558906702), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1))
            Next
        End If
        Return text
    End Function

    Public Property RetryCount As Byte
        Get
            Return Me.pRetryCount
        End Get
        Set(value As Byte)
            Me.pRetryCount = value
        End Set
    End Property

    Private Function GetDictionaryValue(ByRef dictionary As Dictionary(Of String, String), key As String) As String
        Dim result As String = String.Empty
        If Not dictionary.TryGetValue(key, result) Then
            result = String.Empty
        End If
        Return result
    End Function

    Private NotInheritable Class ItemDefaults
        Friend _key As String = String.Empty
        Friend _value As String = String.Empty
        Friend _kind As Byte = 0
        Friend _level As Byte = 0
    End Class

End Class
