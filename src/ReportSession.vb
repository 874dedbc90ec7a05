' Holds three partial classes. ReportSession loads report settings from SettingsStore when it is
' built, derives the end of a date interval whenever its start is set, and turns tab-separated log
' and error entries into text reports. CacheCleaner keeps cleanup timestamps and a lock-guarded
' state, deletes files from the log folder, and switches the tray icon and MDI background between
' two looks. DatabaseWriter reads two settings, calls Initialize, and releases its SQLite objects
' on Dispose.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>Contiene la configuracion de la sesion de informes para la aplicacion</summary>
Partial Public NotInheritable Class ReportSession
    Implements IDisposable

#Region "Campos"

    Private disposedValue As Boolean ' Para detectar llamadas redundantes
    ''' <summary>
    ''' Both dates start two days before today. Setting StartDate rewrites _endDate, but setting
    ''' EndDate leaves StartDate and _isEndDateValid unchanged.
    ''' </summary>
    Private _startDate As Date = Date.Today.AddDays(-2)
    Private _endDate As Date = Date.Today.AddDays(-2)
    ''' <summary>
    ''' Starts True and is recomputed only in the StartDate setter.
    ''' </summary>
    Private _isEndDateValid As Boolean = True
    Private _logEntries As List(Of String)
    ''' <summary>
    ''' Each entry holds tab-separated fields. The log report needs at least three fields and the
    ''' error report reads the first two.
    ''' </summary>
    Private _errorEntries As List(Of String)
    Private _lastMessage As String
    Private _lastFile As String
    Private _connection As SQLiteConnection
    Private _insertCommand As SQLiteCommand
    Private _selectCommand As SQLiteCommand
    Private _dataSet As DataSet
    Private _logBuilder As StringBuilder
    Private _errorBuilder As StringBuilder

#End Region

#Region "Constructor de la clase"

    ''' <summary>Inicializa una nueva instancia de la clase</summary>
    Public Sub New()
        'Cargar los valores iniciales
        ReportTitle = SystemHelper.SettingsStore(StringTable.Lookup(-558894945))
        ExportFolder = SystemHelper.SettingsStore(StringTable.Lookup(-558894911))
        LogFolder = SystemHelper.SettingsStore(StringTable.Lookup(-558895061))
        LogFileName = SystemHelper.SettingsStore(StringTable.Lookup(-558895085))
        ' IsActive is True only when the stored setting text equals the looked-up string.
        IsActive = SystemHelper.SettingsStore(StringTable.Lookup(-558894279)) = StringTable.Lookup(-558894311)
        ProductVersion = SystemHelper.CurrentVersion.ToString()
        CustomerNumber = SystemHelper.SettingsStore(StringTable.Lookup(-558894103))
        ' The port is fixed at 500 whatever the settings hold.
        Port = 500US
        Mode = StringTable.Lookup(-558914972)
        ' Both lists exist before LoadDefaults is called.
        _logEntries = New List(Of String)
        _errorEntries = New List(Of String)
        LoadDefaults()
    End Sub

#End Region

#Region "Metodo Dispose()"

    ' IDisposable
    Protected Sub Dispose(disposing As Boolean)
        ' The disposing flag is not checked, so every object is released on the first call.
        ' Afterwards HasLogEntries returns False and both reports return an empty string.
        If Not Me.disposedValue Then
            Me._insertCommand?.Dispose()
            Me._selectCommand?.Dispose()
            Me._connection?.Dispose()
            Me._dataSet?.Dispose()
            Me._logEntries?.Clear()
            Me._errorEntries?.Clear()

            ' Clearing the references lets later ?. calls skip these objects.
            Me._connection = Nothing
            Me._insertCommand = Nothing
            Me._selectCommand = Nothing
            Me._dataSet = Nothing
            Me._logEntries = Nothing
            Me._errorEntries = Nothing
        End If
        ' This is set even when disposal already happened, so repeated calls do nothing.
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Elimina las instancias creadas, tablas, lista...
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

#End Region

#Region "Propiedades"

    Public Property ConnectionString As String

    Public Property DatabaseName As String

    ''' <summary>Establece la fecha inicial y recalcula la fecha final del intervalo</summary>
    Public Property StartDate As Date
        Get
            Return _startDate
        End Get
        Set(value As Date)
            Dim meses As Byte
            ' The month count comes from a setting. If it is missing or not an integer from 0 to
            ' 255, it falls back to 4.
            If Not Byte.TryParse(SystemHelper.SettingsStore(StringTable.Lookup(-558897505)), meses) Then meses = 4
            _startDate = value
            ' The end date is clamped to yesterday. With 4 months and a start ten months ago,
            ' start plus 4 is still in the past, so it becomes the end. With a start two months
            ' ago, start plus 4 reaches today, so the end becomes yesterday.
            _endDate = If(_startDate.AddMonths(meses) >= Date.Today, Date.Today.AddDays(-1), _startDate.AddMonths(meses))
            ' True when the interval reaches yesterday, either through clamping or by landing on
            ' it exactly. False when the interval ends earlier.
            _isEndDateValid = If(_endDate >= Date.Today.AddDays(-1), True, False)
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return _endDate
        End Get
        Set(value As Date)
            ' This bypasses the clamping in StartDate, and IsEndDateValid keeps its previous
            ' value.
            _endDate = value
        End Set
    End Property

    Public ReadOnly Property IsEndDateValid As Boolean
        Get
            Return _isEndDateValid
        End Get
    End Property

    Public Property ReportTitle As String

    Public Property ReportFooter As String

    Public Property ExportFolder As String

    Public Property ExportFileName As String

    Public Property LogFolder As String

    Public Property LogFileName As String

    Public Property BackupFolder As String

    Public Property IsActive As Boolean

    Public Property UserLabel As String

    Public Property IsEnabled As Boolean

    Public Property ProductVersion As String

    Public Property CustomerNumber As String

    Public Property IsLocked As Boolean

    Public Property Port As UShort

    Public Property Mode As String

    ''' <summary>Indica si hay entradas en el registro</summary>
    Public ReadOnly Property HasLogEntries As Boolean
        Get
            ' Also False once Dispose has cleared the list.
            Return _logEntries IsNot Nothing AndAlso _logEntries.Count > 0
        End Get
    End Property

    Public Property Level As Byte

#End Region

#Region "Informes"

    ''' <summary>Devuelve las entradas del registro en una cadena de texto</summary>
    Public Function BuildLogReport() As String
        ' Lines with fewer than three tab-separated fields are skipped and extra fields are
        ' ignored. Each kept line is formatted with a looked-up text, a 25-dash rule and its first
        ' three fields.
        Dim sB As New StringBuilder
        If _logEntries IsNot Nothing Then
            For Each linea As String In _logEntries
                Dim carray() As String = linea.Split(ChrW(9))
                If carray.Length >= 3 Then
                    sB.AppendFormat(StringTable.Lookup(-558897472), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), carray(0), carray(1), carray(2))
                End If
            Next
        End If
        Return sB.ToString
    End Function

    ''' <summary>Devuelve una lista de errores en una cadena de texto</summary>
    ''' <returns>Devuelve la lista</returns>
    Public Function BuildErrorReport() As String
        ' Each error entry adds a looked-up text, a 25-dash rule and its first two tab-separated
        ' fields to the result.
        Dim texto As String = String.Empty
        If _errorEntries IsNot Nothing Then
            For Each lineaerr As String In _errorEntries
                Dim carray() As String = lineaerr.Split(ChrW(9))
                texto &= String.Format(StringTable.Lookup(-558906702), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), carray(0), carray(1))
            Next
        End If
        Return texto
    End Function

#End Region

    ''' <summary>
    ''' Every field starts empty or zero, so a new instance never holds Nothing for its strings.
    ''' </summary>
    Private NotInheritable Class FieldOptions
        Friend _label As String = String.Empty
        Friend _description As String = String.Empty
        Friend _kind As Byte = 0
        Friend _flags As Byte = 0
    End Class

    Private NotInheritable Class KeyValueItem
        Friend _key As String
        Friend _tag As String
    End Class

End Class

''' <summary>Limpia los ficheros de registro y mantiene el estado de la limpieza</summary>
Partial Public NotInheritable Class CacheCleaner

    ''' <summary>
    ''' Timestamps for the session start and for each kind of cleanup.
    ''' </summary>
    Private _sessionStart As Date
    Private _lastLogCleanup As Date
    Private _lastCacheCleanup As Date
    Private _lastTempCleanup As Date
    Private _state As CleanupState
    Private _stateLock As Object
    Private _attempts As Byte

    ''' <summary>Inicializa una nueva instancia de la clase</summary>
    Public Sub New()
        ' All four timestamps start at the same fixed early date, far before any current time.
        _lastLogCleanup = #1/1/1980#
        _lastCacheCleanup = #1/1/1980#
        _lastTempCleanup = #1/1/1980#
        _sessionStart = #1/1/1980#
        ' The lock object must exist before the first write to State.
        _stateLock = New Object
    End Sub

    Private Property State As CleanupState
        Get
            Return _state
        End Get
        Set(value As CleanupState)
            ' Only writes take the lock, and the getter reads _state without it.
            SyncLock _stateLock
                _state = value
            End SyncLock
        End Set
    End Property

    ''' <summary>Elimina los ficheros de la carpeta de registro</summary>
    Private Sub DeleteLogFiles(ByVal deleteAll As Boolean)
        ' Directory.GetFiles lists only the top level of the log folder. With deleteAll every file
        ' goes; otherwise only files whose names do not match the looked-up pattern, ignoring
        ' case.
        For Each archivo As String In Directory.GetFiles(SystemHelper.LogFolder)
            If deleteAll OrElse Not Regex.IsMatch(Path.GetFileName(archivo), StringTable.Lookup(-558917494), RegexOptions.IgnoreCase) Then
                ' A failed delete is ignored, so one locked file does not stop the rest of the
                ' loop.
                Try
                    File.Delete(archivo)
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    Private Shared Sub ApplyBlueTheme()
        ' Index 1 of TrayIcons goes with the blue look and index 0 with the gray one.
        SystemHelper.TrayIcon.Icon = SystemHelper.TrayIcons(1)
        ' The background is changed only while the parent form is visible. The MdiClient control
        ' is the area behind the child windows.
        If SystemHelper.MdiParentForm.Visible Then
            For Each ctrl As Control In SystemHelper.MdiParentForm.Controls
                If TypeOf ctrl Is MdiClient Then
                    ctrl.BackColor = Color.FromArgb(35, 147, 211)
                End If
            Next
        End If
    End Sub

    Private Shared Sub ApplyGrayTheme()
        SystemHelper.TrayIcon.Icon = SystemHelper.TrayIcons(0)
        If SystemHelper.MdiParentForm.Visible Then
            For Each ctrl As Control In SystemHelper.MdiParentForm.Controls
                If TypeOf ctrl Is MdiClient Then
                    ctrl.BackColor = Color.FromArgb(171, 171, 171)
                End If
            Next
        End If
    End Sub

End Class

''' <summary>Escribe los datos extraidos en la base de datos</summary>
Partial Public NotInheritable Class DatabaseWriter
    Implements IDisposable

    Private disposedValue As Boolean ' Para detectar llamadas redundantes
    Private _connection As SQLiteConnection
    Private _insertCommand As SQLiteCommand
    Private _updateCommand As SQLiteCommand
    Private _selectCommand As SQLiteCommand
    Private _rowCount As Integer
    Private _table As DataTable
    Private _batchCount As Integer
    Private _writer As StreamWriter
    Private _reportSource As String
    Private _customerNumber As String
    Private _status As Byte

    ''' <summary>Inicializa una nueva instancia de la clase</summary>
    Public Sub New()
        ' Starts with status 0 and no rows counted.
        _status = 0
        _reportSource = SystemHelper.SettingsStore(StringTable.Lookup(-558894187))
        _customerNumber = SystemHelper.SettingsStore(StringTable.Lookup(-558894103))
        _rowCount = 0
        _connection = Nothing
        _insertCommand = Nothing
        _updateCommand = Nothing
        _selectCommand = Nothing
        _table = Nothing
        _writer = Nothing
        ' Initialize runs only after every field has been reset to its starting value.
        Initialize()
    End Sub

    ' IDisposable
    Protected Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            ' Objects are released only when disposing is True. The public Dispose always passes
            ' True.
            If disposing Then
                Me._selectCommand?.Dispose()
                Me._updateCommand?.Dispose()
                Me._insertCommand?.Dispose()
                Me._connection?.Dispose()
                Me._table?.Dispose()

                Me._connection = Nothing
                Me._selectCommand = Nothing
                Me._updateCommand = Nothing
                Me._insertCommand = Nothing
                Me._table = Nothing
            End If
        End If
        ' This is set outside the If, so later calls skip all release work.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

End Class
