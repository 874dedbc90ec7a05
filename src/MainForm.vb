Option Compare Text

Imports System.IO
Imports System.Threading

Partial Public NotInheritable Class MainForm
    Inherits Form

    Private _exitState As Byte
    Private _fileChanged As Boolean

    Private Sub OnSubmitClick(sender As Object, e As EventArgs) Handles ActionButton42.Click
        If SystemHelper.SettingsStore(StringTable.Lookup(-558894187)) = StringTable.Lookup(-558922781) Then
            Using l As New ReportSettings

                l.SetIntegratedSecurity(IsWindowsAuthChecked())
                l.SetDatabase(GetDatabaseInput().Text.Trim())
                l.SetServerList(GetServerInput().Text.Trim())
                l.SetUserId(GetUserInput().Text.Trim())
                l.SetPassword(GetPasswordInput().Text.Trim())

                Dim s As String = l.TestConnections()
                If s <> String.Empty Then
                    MsgBox(StringTable.Lookup(-559021846) & s, MsgBoxStyle.Critical, StringTable.Lookup(-559021869))
                Else
                    MsgBox(StringTable.Lookup(-559022027), MsgBoxStyle.Information, StringTable.Lookup(-559021869))
                End If

            End Using
        ElseIf SystemHelper.SettingsStore(StringTable.Lookup(-558894187)) <> StringTable.Lookup(-558922946) Then

            Dim u As String = TestSqlConnection()
            If u = String.Empty Then
                MsgBox(StringTable.Lookup(-559022027), MsgBoxStyle.Information, StringTable.Lookup(-559021869))
            Else
                MsgBox(StringTable.Lookup(-559021846) & u, MsgBoxStyle.Critical, StringTable.Lookup(-559021869))
            End If

        End If
    End Sub

    Private Sub OnBrowseFolderClick(sender As Object, e As EventArgs) Handles ActionButton45.Click

        Using c As New FolderBrowserDialog

            c.RootFolder = Environment.SpecialFolder.Desktop
            c.Description = StringTable.Lookup(-559022057)

            If c.ShowDialog() = DialogResult.OK Then

                GetOutputPathInput().Text = c.SelectedPath

                Select Case SystemHelper.SettingsStore(StringTable.Lookup(-558894187))
                    Case StringTable.Lookup(-559018045)
                        If Directory.GetFiles(c.SelectedPath, StringTable.Lookup(-559021994)).Length = 0 Then
                            MsgBox(StringTable.Lookup(-559021657), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If

                    Case StringTable.Lookup(-558917285), StringTable.Lookup(-559018027)
                        If Not File.Exists(Path.Combine(c.SelectedPath, StringTable.Lookup(-558916080))) Then
                            MsgBox(StringTable.Lookup(-559021614), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If

                    Case StringTable.Lookup(-558918746)
                        If Not File.Exists(Path.Combine(c.SelectedPath, StringTable.Lookup(-558923712))) Then
                            MsgBox(StringTable.Lookup(-559021698), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If

                    Case StringTable.Lookup(-558954405)
                        If Not File.Exists(Path.Combine(c.SelectedPath, StringTable.Lookup(-558922935))) Then
                            MsgBox(StringTable.Lookup(-559014242), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If

                    Case StringTable.Lookup(-559018235)
                        If Not File.Exists(Path.Combine(c.SelectedPath, StringTable.Lookup(-558916589))) Then
                            MsgBox(StringTable.Lookup(-559014337), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If


                    Case StringTable.Lookup(-558954101)
                        If Not File.Exists(Path.Combine(c.SelectedPath, StringTable.Lookup(-559019844))) Then
                            MsgBox(StringTable.Lookup(-559014307), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If


                    Case StringTable.Lookup(-559018134)
                        If Not File.Exists(Path.Combine(GetOutputPathInput().Text, StringTable.Lookup(-558980961))) Then
                            MsgBox(StringTable.Lookup(-559013941), MsgBoxStyle.Exclamation, StringTable.Lookup(-559021570))
                        End If

                End Select

                SystemHelper.SettingsStore(StringTable.Lookup(-558910753)) = GetOutputPathInput().Text

            End If
        End Using

    End Sub

    Private Sub OnBrowseFileClick(sender As Object, e As EventArgs) Handles ActionButton10.Click
        Try
            Using c As New OpenFileDialog
                With c
                    If GetDatabaseFileInput().Text.Trim() <> String.Empty Then .InitialDirectory = Path.GetDirectoryName(GetDatabaseFileInput().Text.Trim())
                    .Title = StringTable.Lookup(-559014072)
                    .ValidateNames = True
                    Select Case SystemHelper.SettingsStore(StringTable.Lookup(-558894187))
                        Case StringTable.Lookup(-558919064)
                            .Filter = StringTable.Lookup(-559014779)
                        Case StringTable.Lookup(-558919047)
                            .Filter = StringTable.Lookup(-559014879)
                        Case StringTable.Lookup(-558919089)
                            .Filter = StringTable.Lookup(-559014846)
                    End Select
                    .FilterIndex = 0
                    If .ShowDialog = DialogResult.OK Then
                        GetDatabaseFileInput().Text = .FileName.Trim()
                    End If
                End With
            End Using
        Catch ex As Exception
            SystemHelper.Log.Write(ex, StringTable.Lookup(-559014418), 0, False)
        End Try
    End Sub

    Private Sub OnHelpLinkClick(sender As Object, e As EventArgs) Handles Picture1.Click
        Process.Start(StringTable.Lookup(-559014461))
    End Sub

    Private Sub OnBrowseAltFileClick(sender As Object, e As EventArgs) Handles ActionButton50.Click
        Try
            Using c As New OpenFileDialog
                With c
                    If GetFirstPathInput().Text.Trim() <> String.Empty Then .InitialDirectory = Path.GetDirectoryName(GetFirstPathInput().Text.Trim())
                    .Title = StringTable.Lookup(-559019617)
                    .ValidateNames = True
                    Select Case SystemHelper.SettingsStore(StringTable.Lookup(-558894187))
                        Case StringTable.Lookup(-559018171), StringTable.Lookup(-558910092)
                            .Filter = StringTable.Lookup(-559014623)
                        Case StringTable.Lookup(-558954069)
                            .Filter = StringTable.Lookup(-559014577)
                    End Select
                    .FilterIndex = 0
                    If .ShowDialog = DialogResult.OK Then
                        GetFirstPathInput().Text = .FileName.Trim()
                    End If
                End With
            End Using
        Catch ex As Exception
            SystemHelper.Log.Write(ex, StringTable.Lookup(-559020529), 0, False)
        End Try
    End Sub

    Private Sub OnFirstPathChanged(sender As Object, e As EventArgs) Handles Input51.TextChanged
        SystemHelper.SettingsStore(StringTable.Lookup(-558910593)) = GetFirstPathInput().Text.Trim()
    End Sub

    Private Sub OnSecondPathChanged(sender As Object, e As EventArgs) Handles Input56.TextChanged
        SystemHelper.SettingsStore(StringTable.Lookup(-558910626)) = GetSecondPathInput().Text.Trim()
    End Sub

    Private Sub OnThirdPathChanged(sender As Object, e As EventArgs) Handles Input55.TextChanged
        SystemHelper.SettingsStore(StringTable.Lookup(-558911303)) = GetThirdPathInput().Text.Trim()
    End Sub

    Private Sub OnFlagCheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        SystemHelper.SettingsStore(StringTable.Lookup(-558911238)) = If(GetFlagCheck().Checked = True, StringTable.Lookup(-558894311), StringTable.Lookup(-558903964))
    End Sub

    Private Sub OnFourthPathChanged(sender As Object, e As EventArgs) Handles Input64.TextChanged
        SystemHelper.SettingsStore(StringTable.Lookup(-558911260)) = GetFourthPathInput().Text.Trim()
    End Sub

    Private Sub WatchExpiryLoop()

        Dim t As DateTime = DateTime.UtcNow.AddSeconds(5)

        Do While True

            If DateTime.UtcNow > t Then
                Select Case SystemHelper.StatusCode
                    Case 1, 2
                        Invoke(New Callback(Sub()
                                                Try
                                                    If Not GetUpdateNotice().Visible Then
                                                        GetUpdateNotice().Visible = True
                                                        GetUpdateNotice().Text = String.Format(StringTable.Lookup(-559015164), SystemHelper.LatestVersion.ToString())
                                                        SystemHelper.SettingsStore(StringTable.Lookup(-558920816)) = String.Format(StringTable.Lookup(-558920716), SystemHelper.LatestVersion.ToString())
                                                    End If
                                                Catch
                                                End Try
                                            End Sub))
                End Select

                t = DateTime.UtcNow.AddSeconds(5)
            End If

            Thread.Sleep(1000)

            If _exitState + SystemHelper.GetState() > 0 Then Exit Do

        Loop

    End Sub

    Private Sub RefreshStatusButtons()
        Try

            Dim statusImage As Image

            Dim statusText As String
            If SystemHelper.SettingsStore(StringTable.Lookup(-558919966)).Length < 2 Then
                statusImage = ImageResources.IdleImage()
                statusText = StringTable.Lookup(-559015198)
            Else
                If SystemHelper.SettingsStore(StringTable.Lookup(-558919966)).Substring(0, 1) = StringTable.Lookup(-558894311) Then
                    statusImage = ImageResources.IdleImage()
                Else
                    statusImage = ImageResources.ActiveImage()
                End If

                statusText = SystemHelper.SettingsStore(StringTable.Lookup(-558919966)).Substring(1)
            End If

            Dim updateImage As Image
            Dim updateText As String
            If SystemHelper.SettingsStore(StringTable.Lookup(-558920816)).Length < 2 Then
                updateImage = ImageResources.IdleImage()
                updateText = StringTable.Lookup(-559015217)
            Else
                If SystemHelper.SettingsStore(StringTable.Lookup(-558920816)).Substring(0, 1) = StringTable.Lookup(-558894311) Then
                    updateImage = ImageResources.IdleImage()
                Else
                    updateImage = ImageResources.UpdateImage()
                End If

                updateText = SystemHelper.SettingsStore(StringTable.Lookup(-558920816)).Substring(1)
            End If

            With GetTimeButton()

                Dim expiry As DateTime = New DateTime(1980, 1, 1)

                If SystemHelper.SettingsStore(StringTable.Lookup(-558917331)) = String.Empty OrElse Not DateTime.TryParse(SystemHelper.SettingsStore(StringTable.Lookup(-558917331)), expiry) OrElse expiry < DateTime.UtcNow Then
                    .Image = ImageResources.TimerOffImage()
                    .Text = StringTable.Lookup(-559009444)
                    .BackColor = Color.GreenYellow
                Else
                    .Image = ImageResources.TimerOnImage()
                    .Text = StringTable.Lookup(-559015389)
                    .BackColor = Color.FromArgb(255, 192, 128)
                End If

            End With

            With GetExpiryButton()
                If SystemHelper.LastRunTime < DateTime.UtcNow Then
                    .Image = ImageResources.ExpiryOffImage()
                    .Text = StringTable.Lookup(-559009419)
                    .BackColor = Color.GreenYellow
                Else
                    .Image = ImageResources.ExpiryOnImage()
                    .Text = StringTable.Lookup(-559015419)
                    .BackColor = Color.FromArgb(255, 192, 128)
                End If
            End With

            Try
                GetStatusPicture().Image = statusImage
                GetStatusCaption().Text = statusText

                GetUpdatePicture().Image = updateImage
                GetUpdateCaption().Text = updateText

                If _fileChanged = True Then
                    LoadSettingsFile(CStr(GetFileTextInput().Tag))
                End If

            Catch ex As Exception
                SystemHelper.Log.Write(ex, StringTable.Lookup(-559015406), 0, False)
            End Try

        Catch ex As Exception
            SystemHelper.Log.Write(ex, StringTable.Lookup(-559015316), 0, True)
        End Try
    End Sub

    Private Sub PollRefreshLoop()

        Dim t As DateTime = DateTime.UtcNow

        Do While True

            If t < DateTime.UtcNow Then
                Invoke(New Callback(Sub()
                                        RefreshStatusButtons()
                                    End Sub))

                t = DateTime.UtcNow.AddSeconds(5)
            End If

            Thread.Sleep(1000)

            If _exitState + SystemHelper.GetState() > 0 Then Exit Do

        Loop

    End Sub

    Private Sub OnOutputPathChanged(sender As Object, e As EventArgs) Handles Input46.TextChanged
        SystemHelper.SettingsStore(StringTable.Lookup(-558910753)) = GetOutputPathInput().Text.Trim()
    End Sub

    Private Sub OnBrowseSingleFileClick(sender As Object, e As EventArgs) Handles ActionButton67.Click
        Try
            Using c As New OpenFileDialog
                With c
                    If GetGuardedPathInput().Text.Trim() <> String.Empty Then .InitialDirectory = Path.GetDirectoryName(GetGuardedPathInput().Text.Trim())
                    .Title = StringTable.Lookup(-559019617)
                    .ValidateNames = True
                    Select Case SystemHelper.SettingsStore(StringTable.Lookup(-558894187))
                        Case StringTable.Lookup(-559018155)
                            .Filter = StringTable.Lookup(-559015359)
                    End Select
                    .FilterIndex = 0
                    If .ShowDialog = DialogResult.OK Then
                        GetGuardedPathInput().Text = .FileName.Trim()
                    End If
                End With
            End Using
        Catch ex As Exception
            SystemHelper.Log.Write(ex, StringTable.Lookup(-559014943), 0, False)
        End Try
    End Sub

    Private Sub OnCheckClick(sender As Object, e As EventArgs) Handles Button2.Click
        Dim s As String = TestFirebirdConnection()
        If s = String.Empty Then
            MsgBox(StringTable.Lookup(-559022027), MsgBoxStyle.Information, StringTable.Lookup(-559014918))
        Else
            MsgBox(StringTable.Lookup(-559021846) & s, MsgBoxStyle.Critical, StringTable.Lookup(-559014918))
        End If
    End Sub

    Private Sub OnGuardedPathChanged(sender As Object, e As EventArgs) Handles Input68.TextChanged
        If SystemHelper.GetBitFlag(0) = 0 Then
            SystemHelper.SettingsStore(StringTable.Lookup(-558911104)) = GetGuardedPathInput().Text.Trim()
        End If
    End Sub

    Private Sub OnGuardedValueChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If SystemHelper.GetBitFlag(0) = 0 Then
            SystemHelper.SettingsStore(StringTable.Lookup(-558911008)) = GetValueInput().Text.Trim()
        End If
    End Sub

    Private Sub OnToggleTimeButtonClick(sender As Object, e As EventArgs) Handles Button4.Click
        If GetTimeButton().Text = StringTable.Lookup(-559015389) Then
            SystemHelper.SettingsStore(StringTable.Lookup(-558917331)) = String.Format(StringTable.Lookup(-558969450), DateTime.UtcNow.AddMinutes(-5))
        Else
            SystemHelper.SettingsStore(StringTable.Lookup(-558917331)) = String.Format(StringTable.Lookup(-559014950), DateTime.UtcNow.AddMinutes(45))
        End If

        RefreshStatusButtons()
    End Sub

    Private Sub OnToggleExpiryButtonClick(sender As Object, e As EventArgs) Handles Button3.Click
        If GetExpiryButton().Text = StringTable.Lookup(-559009419) Then
            SystemHelper.LastRunTime = DateTime.UtcNow.AddMinutes(45)
        Else
            SystemHelper.LastRunTime = New DateTime(1980, 1, 1)
        End If

        RefreshStatusButtons()

    End Sub

    Private Sub OnOpenHelpDialogClick(sender As Object, e As EventArgs) Handles Button1.Click

        Using c As New HelpDialog
            c.ShowDialog()
        End Using

    End Sub

    Private Sub OnGuardedFlagCheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If SystemHelper.GetBitFlag(0) = 0 Then
            SystemHelper.SettingsStore(StringTable.Lookup(-558911065)) = If(GetGuardedFlagCheck().Checked = True, StringTable.Lookup(-558894311), StringTable.Lookup(-558903964))
        End If
    End Sub

    Private Sub DisposeWatcher(sender As Object, e As EventArgs) Handles Me.Closed

        If GetWatcher() IsNot Nothing Then
            GetWatcher().EnableRaisingEvents = False
            GetWatcher().Dispose()
            SetWatcher(Nothing)
        End If

    End Sub

    Private Sub OnWindowClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        _exitState = 1
    End Sub


    Private _loops As Thread()

    ''' <summary>
    ''' Shows the stored settings again, starts the two loops and shows the program's log.
    ''' </summary>
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        GetFirstPathInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558910593))
        GetSecondPathInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558910626))
        GetThirdPathInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558911303))
        GetFourthPathInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558911260))
        GetOutputPathInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558910753))
        GetGuardedPathInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558911104))
        GetValueInput().Text = SystemHelper.SettingsStore(StringTable.Lookup(-558911008))
        GetFlagCheck().Checked = SystemHelper.SettingsStore(StringTable.Lookup(-558911238)) = StringTable.Lookup(-558894311)
        GetGuardedFlagCheck().Checked = SystemHelper.SettingsStore(StringTable.Lookup(-558911065)) = StringTable.Lookup(-558894311)

        _loops = {New Thread(AddressOf WatchExpiryLoop), New Thread(AddressOf PollRefreshLoop)}
        For Each t As Thread In _loops
            t.IsBackground = True
            t.Start()
        Next

        LoadSettingsFile(SystemHelper.Log.FilePath)
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles Button5.Click
        Close()
    End Sub

    Private Delegate Sub Callback()

    Private _watcher As FileSystemWatcher

    Private Sub SetWatcher(ByVal watcher As FileSystemWatcher)
        _watcher = watcher
    End Sub

    Private Function GetWatcher() As FileSystemWatcher
        Return _watcher
    End Function

    Private Function IsWindowsAuthChecked() As Boolean
        Return Option37.Checked
    End Function

    ''' <summary>
    ''' Tests the server of the SQL tab; returns the failure, or String.Empty when it opened.
    ''' </summary>
    Private Function TestSqlConnection() As String
        Using l As New ReportSettings
            l.SetIntegratedSecurity(IsWindowsAuthChecked())
            l.SetDatabase(GetDatabaseInput().Text.Trim())
            l.SetServerList(GetServerInput().Text.Trim())
            l.SetUserId(GetUserInput().Text.Trim())
            l.SetPassword(GetPasswordInput().Text.Trim())
            Return l.TestConnections()
        End Using
    End Function

    ''' <summary>
    ''' Opens the Firebird database file of Input68 on this machine; returns the error message, or
    ''' String.Empty when it opened.
    ''' </summary>
    Private Function TestFirebirdConnection() As String
        Dim builder As New FirebirdSql.Data.FirebirdClient.FbConnectionStringBuilder()
        builder.DataSource = "localhost"
        builder.Database = GetGuardedPathInput().Text.Trim()
        builder.UserID = "SYSDBA"
        builder.Password = GetValueInput().Text.Trim()
        Try
            Using cn As New FirebirdSql.Data.FirebirdClient.FbConnection(builder.ConnectionString)
                cn.Open()
            End Using
            Return String.Empty
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Shows the text file in Input16 and watches it, so that a change marks it for reloading.
    ''' </summary>
    Private Sub LoadSettingsFile(ByVal filePath As String)
        _fileChanged = False
        GetFileTextInput().Tag = filePath
        GetFileTextInput().Text = If(File.Exists(filePath), File.ReadAllText(filePath), String.Empty)
        If GetWatcher() Is Nothing Then
            SetWatcher(New FileSystemWatcher(Path.GetDirectoryName(filePath), Path.GetFileName(filePath)))
            AddHandler GetWatcher().Changed, Sub() _fileChanged = True
            GetWatcher().EnableRaisingEvents = True
        End If
    End Sub

    Private Function GetDatabaseInput() As TextBox
        Return Input39
    End Function

    Private Function GetServerInput() As TextBox
        Return Input38
    End Function

    Private Function GetUserInput() As TextBox
        Return Input35
    End Function

    Private Function GetPasswordInput() As TextBox
        Return Input34
    End Function

    Private Function GetOutputPathInput() As TextBox
        Return Input46
    End Function

    Private Function GetDatabaseFileInput() As TextBox
        Return Input11
    End Function

    Private Function GetFirstPathInput() As TextBox
        Return Input51
    End Function

    Private Function GetSecondPathInput() As TextBox
        Return Input56
    End Function

    Private Function GetThirdPathInput() As TextBox
        Return Input55
    End Function

    Private Function GetFourthPathInput() As TextBox
        Return Input64
    End Function

    Private Function GetGuardedPathInput() As TextBox
        Return Input68
    End Function

    Private Function GetFileTextInput() As TextBox
        Return Input16
    End Function

    Private Function GetFlagCheck() As CheckBox
        Return CheckBox1
    End Function

    Private Function GetGuardedFlagCheck() As CheckBox
        Return CheckBox2
    End Function

    Private Function GetValueInput() As TextBox
        Return TextBox1
    End Function

    Private Function GetUpdateNotice() As Label
        Return Label3
    End Function

    Private Function GetTimeButton() As Button
        Return Button4
    End Function

    Private Function GetExpiryButton() As Button
        Return Button3
    End Function

    Private Function GetStatusPicture() As PictureBox
        Return Picture61
    End Function

    Private Function GetUpdatePicture() As PictureBox
        Return Picture60
    End Function

    Private Function GetStatusCaption() As Label
        Return Caption59
    End Function

    Private Function GetUpdateCaption() As Label
        Return Caption62
    End Function

End Class
