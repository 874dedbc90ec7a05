Imports System.Data.SQLite
Imports System.Text

Partial Public NotInheritable Class LicenseData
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
    Private pLicenseType As String
    Private pEdition As String
    Private pIsActivated As Boolean
    Private pSerialNumber As String
    Private pIsTrial As Boolean
    Private pProductVersion As String
    Private pUserName As String
    Private pIsOffline As Boolean
    Private pPort As UInt16
    Private pErrors As List(Of String)
    Private pWarnings As List(Of String)
    Private pRetryCount As Byte
    Private pVersionNumberString As String
    Private pOutputFolder As String
    Private pOutputFilename As String
    Private pDBConnection As SQLiteConnection
    Private pCommand As SQLiteCommand
    Private pCommand_Insert As SQLiteCommand
    Private pDataSet As DataSet
    Private pLogBuilder As StringBuilder
    Private pReportBuilder As StringBuilder

    Public Sub New()
        Me.pStartDate = DateTime.Today.AddDays(-2)
        Me.pExpiryDate = DateTime.Today.AddDays(-2)
        Me.pIsValid = True
        Me.CustomerName = SystemHelper.SettingsStore(StringTable.Lookup(-558894945))
        Me.CompanyName = SystemHelper.SettingsStore(StringTable.Lookup(-558894911))
        Me.HostName = SystemHelper.SettingsStore(StringTable.Lookup(-558895061))
        Me.LicenseType = SystemHelper.SettingsStore(StringTable.Lookup(-558895085))
        Me.IsActivated = (SystemHelper.SettingsStore(StringTable.Lookup(-558894279)) = StringTable.Lookup(-558894311))
        Me.ProductVersion = SystemHelper.CurrentVersion.ToString()
        Me.UserName = SystemHelper.SettingsStore(StringTable.Lookup(-558894103))
        Me.Port = 500
        Me.pLogBuilder = New StringBuilder()
        Me.pReportBuilder = New StringBuilder()
        Me.pErrors = New List(Of String)
        Me.pWarnings = New List(Of String)
        Me.InitializeCommonProperties()
    End Sub

    Protected Sub DisposeCore(disposing As Boolean)
        If Not (Me.pDisposed) Then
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

    Public Property LicenseType As String
        Get
            Return Me.pLicenseType
        End Get
        Set(value As String)
            Me.pLicenseType = value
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

    Public Property IsTrial As Boolean
        Get
            Return Me.pIsTrial
        End Get
        Set(value As Boolean)
            Me.pIsTrial = value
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

    Public Property UserName As String
        Get
            Return Me.pUserName
        End Get
        Set(value As String)
            Me.pUserName = value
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

    Partial Private NotInheritable Class ItemState
        Private _key As String
        Private _value As String
        Private _kind As Byte
        Private _level As Byte

        Public Sub New()
            Me.Key = String.Empty
            Me.Value = String.Empty
            Me.Kind = 0
            Me.Level = 0
        End Sub
    End Class

End Class
