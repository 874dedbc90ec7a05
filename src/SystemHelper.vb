''' <summary>
''' The program's shared state: its settings, its log, its folders, and what it knows of its version
''' and status.
''' </summary>
Friend Module SystemHelper

    Private Const ProgramName As String = "MarketingDataExtract"

    ''' <summary>
    ''' The settings file; clsIniFile saves it under the name that its Save gives.
    ''' </summary>
    Public ReadOnly SettingsFile As New clsIniFile(IO.Path.Combine(DataFolder, ProgramName & StringTable.Lookup(-558927639)))

    Public LatestVersion As Version = CurrentVersion

    ''' <summary>
    ''' 0 while no newer version is known.
    ''' </summary>
    Public StatusCode As Byte = 0

    Public LastRunTime As DateTime = New DateTime(1980, 1, 1)

    ''' <summary>
    ''' The flags that GetBitFlag reads, all clear at start.
    ''' </summary>
    Public StateFlags As Integer = 0

    Public SelectedField As String = String.Empty

    Public TrayIcon As NotifyIcon

    Public TrayIcons As Icon()

    Public MdiParentForm As Form

    ''' <summary>
    ''' A stored setting, String.Empty when it is not there; a write saves the settings file.
    ''' </summary>
    Public Property SettingsStore(ByVal key As String) As String
        Get
            Return SettingsFile.GetValue(key)
        End Get
        Set(value As String)
            SettingsFile.SetValue(key, value)
            SettingsFile.Save()
        End Set
    End Property

    ''' <summary>
    ''' The program's data folder under the user's application data folder.
    ''' </summary>
    Public ReadOnly Property DataFolder As String
        Get
            Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ProgramName)
            IO.Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property

    ''' <summary>
    ''' The program's log folder, inside its data folder.
    ''' </summary>
    Public ReadOnly Property LogFolder As String
        Get
            Dim folder As String = IO.Path.Combine(DataFolder, "Logs")
            IO.Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property

    Public ReadOnly Property CurrentVersion As Version
        Get
            Return GetType(SystemHelper).Assembly.GetName().Version
        End Get
    End Property

    ''' <summary>
    ''' 0 while the program runs.
    ''' </summary>
    Public Function GetState() As Byte
        Return 0
    End Function

    Public Function GetBitFlag(ByVal bit As Integer) As Integer
        Return (StateFlags >> bit) And 1
    End Function

    Public NotInheritable Class Log

        Public Shared ReadOnly Property FilePath As String
            Get
                Return IO.Path.Combine(LogFolder, ProgramName & ".log")
            End Get
        End Property

        ''' <summary>
        ''' Appends a dated line with the text and the exception's message, or its whole text when
        ''' detailed.
        ''' </summary>
        Public Shared Sub Write(ByVal ex As Exception, ByVal text As String, ByVal code As Integer, ByVal detailed As Boolean)
            Dim detail As String = If(detailed, ex.ToString(), ex.Message)
            IO.File.AppendAllText(FilePath, String.Format("{0:yyyy-MM-dd HH:mm:ss} {1}: {2}{3}", DateTime.Now, text, detail, Environment.NewLine))
        End Sub

    End Class

End Module
