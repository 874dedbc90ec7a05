Imports System.Data.SQLite
Imports System.Text

Partial Public NotInheritable Class LicenseRecord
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
    Private pIsOffline As Boolean
    Private pPort As UInt16
    Private pErrors As List(Of String)
    Private pWarnings As List(Of String)
    Private pRetryCount As Byte
    Private pStringBuilder_Entry As StringBuilder
    Private pStringBuilder_Search As StringBuilder
    Private pStringBuilder_Access As StringBuilder
    Private pStringBuilder_Error As StringBuilder
    Private pStringBuilder_Session As StringBuilder
    Private pStringBuilder_PageView As StringBuilder
    Private pVersionNumberString As String
    Private pCreateAndPopulate_PSE_Table As Boolean
    Private pOutputFolder As String
    Private pDBConnection As SQLiteConnection
    Private pCommand As SQLiteCommand
    Private pCommand_PSE_Insert As SQLiteCommand
    Private pCommand_PSE_Count As SQLiteCommand
    Private pCommand_InsertError As SQLiteCommand
    Private pCommand_PseSession_Insert As SQLiteCommand

    Public Sub New()
        Me.pIsValid = True
        Me.Port = 500
        Me.pErrors = New List(Of String)
        Me.pWarnings = New List(Of String)
        Me.pCreateAndPopulate_PSE_Table = False
    End Sub

    Protected Sub Dispose(ByVal disposing As Boolean)
        If Not (Me.pDisposed) Then
            If disposing Then
                If Me.pCreateAndPopulate_PSE_Table Then
                    Me.CompletePseTable()
                    Me.pCreateAndPopulate_PSE_Table = False
                End If

                ' Release managed resources.
                If (Not Me.pCommand Is Nothing) Then
                    Me.pCommand.Dispose()
                End If
                If (Not Me.pCommand_PSE_Insert Is Nothing) Then
                    Me.pCommand_PSE_Insert.Dispose()
                End If
                If (Not Me.pCommand_PSE_Count Is Nothing) Then
                    Me.pCommand_PSE_Count.Dispose()
                End If
                If (Not Me.pCommand_InsertError Is Nothing) Then
                    Me.pCommand_InsertError.Dispose()
                End If
                If (Not Me.pCommand_PseSession_Insert Is Nothing) Then
                    Me.pCommand_PseSession_Insert.Dispose()
                End If

                If (Not Me.pDBConnection Is Nothing) Then
                    Me.pDBConnection.Dispose()
                End If

                Me.pCommand = Nothing
                Me.pCommand_PSE_Insert = Nothing
                Me.pCommand_PSE_Count = Nothing
                Me.pCommand_InsertError = Nothing
                Me.pCommand_PseSession_Insert = Nothing
                Me.pDBConnection = Nothing
            End If
        End If
        Me.pDisposed = True

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in the above Dispose(ByVal disposing As Boolean) procedure.
        Dispose(True)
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

    Public Property IsOffline As Boolean
        Get
            Return Me.pIsOffline
        End Get
        Set(value As Boolean)
            Me.pIsOffline = value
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
        Dim sb As New StringBuilder()
        If Me.pWarnings IsNot Nothing Then
            For Each entry As String In Me.pWarnings
                Dim parts As String() = entry.Split(ControlChars.Tab)
                sb.AppendFormat(StringTable.Lookup(-558906702), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), parts(0), parts(1))
            Next
        End If
        Return sb.ToString()
    End Function

    Public Property RetryCount As Byte
        Get
            Return Me.pRetryCount
        End Get
        Set(value As Byte)
            Me.pRetryCount = value
        End Set
    End Property

    Private NotInheritable Class EntryDefaults
        Friend _key As String = String.Empty
        Friend _value As String = String.Empty
        Friend _kind As Byte = 0
        Friend _level As Byte = 0
    End Class

End Class
