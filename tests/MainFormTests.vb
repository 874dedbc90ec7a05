Public Class MainFormTests

    Private Shared Function Shown() As MainForm
        Dim form As New MainForm
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub SavedInputsShowAgainInANewWindow()
        Using form As MainForm = Shown()
            form.Input51.Text = " /data/first.db "
            form.CheckBox1.Checked = True
            form.CheckBox1.Checked = False
            form.CheckBox1.Checked = True
            Assert.Equal("/data/first.db", SystemHelper.SettingsStore(StringTable.Lookup(-558910593)))
            Assert.Equal(StringTable.Lookup(-558894311), SystemHelper.SettingsStore(StringTable.Lookup(-558911238)))
            form.Close()
        End Using
        Using again As MainForm = Shown()
            Assert.Equal("/data/first.db", again.Input51.Text)
            Assert.True(again.CheckBox1.Checked)
            again.Close()
        End Using
    End Sub

    <Fact>
    Public Sub GuardedInputSavesOnlyWhileTheFlagIsClear()
        Using form As MainForm = Shown()
            form.Input68.Text = "/data/kept.fdb"
            SystemHelper.StateFlags = 1
            Try
                form.Input68.Text = "/data/ignored.fdb"
            Finally
                SystemHelper.StateFlags = 0
            End Try
            Assert.Equal("/data/kept.fdb", SystemHelper.SettingsStore(StringTable.Lookup(-558911104)))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StatusButtonsToggleTheirTextAndColour()
        Using form As MainForm = Shown()
            form.Tabs3.SelectedTab = form.Tab57
            SystemHelper.SettingsStore(StringTable.Lookup(-558917331)) = DateTime.UtcNow.AddHours(1).ToString("o")
            Reflect.CallPrivate(form, "RefreshStatusButtons")
            Assert.Equal(StringTable.Lookup(-559015389), form.Button4.Text)
            Assert.Equal(Color.FromArgb(255, 192, 128), form.Button4.BackColor)
            form.Button4.PerformClick()
            Assert.Equal(StringTable.Lookup(-559009444), form.Button4.Text)
            Assert.Equal(Color.GreenYellow, form.Button4.BackColor)

            form.Button3.PerformClick()
            Assert.Equal(StringTable.Lookup(-559015419), form.Button3.Text)
            Assert.Equal(Color.FromArgb(255, 192, 128), form.Button3.BackColor)
            form.Button3.PerformClick()
            Assert.Equal(StringTable.Lookup(-559009419), form.Button3.Text)
            Assert.Equal(Color.GreenYellow, form.Button3.BackColor)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StatusLinesFollowTheirSettings()
        Using form As MainForm = Shown()
            SystemHelper.SettingsStore(StringTable.Lookup(-558919966)) = "Xextract running"
            SystemHelper.SettingsStore(StringTable.Lookup(-558920816)) = "U"
            Reflect.CallPrivate(form, "RefreshStatusButtons")
            Assert.Equal("extract running", form.Caption59.Text)
            Assert.Same(ImageResources.ActiveImage, form.Picture61.Image)
            Assert.Equal(StringTable.Lookup(-559015217), form.Caption62.Text)
            Assert.Same(ImageResources.IdleImage, form.Picture60.Image)

            SystemHelper.SettingsStore(StringTable.Lookup(-558919966)) = ""
            SystemHelper.SettingsStore(StringTable.Lookup(-558920816)) = "Unew version"
            Reflect.CallPrivate(form, "RefreshStatusButtons")
            Assert.Equal(StringTable.Lookup(-559015198), form.Caption59.Text)
            Assert.Same(ImageResources.IdleImage, form.Picture61.Image)
            Assert.Equal("new version", form.Caption62.Text)
            Assert.Same(ImageResources.UpdateImage, form.Picture60.Image)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UpdateNoticeShowsWhenANewerVersionIsKnown()
        SystemHelper.StatusCode = 1
        Try
            Using form As MainForm = Shown()
                Assert.False(form.Label3.Visible)
                Assert.True(PumpUntil(Function() form.Label3.Visible, 10))
                Assert.Equal(StringTable.Lookup(-559015164), form.Label3.Text)
                Assert.Equal(StringTable.Lookup(-558920716), SystemHelper.SettingsStore(StringTable.Lookup(-558920816)))
                form.Close()
            End Using
        Finally
            SystemHelper.StatusCode = 0
        End Try
    End Sub

    <Fact>
    Public Sub AChangeToTheLogReloadsTheFilePage()
        Using form As MainForm = Shown()
            Assert.Equal(Of Object)(SystemHelper.Log.FilePath, form.Input16.Tag)
            Dim marker As String = Guid.NewGuid().ToString()
            SystemHelper.Log.Write(New InvalidOperationException(marker), "test", 0, False)
            Assert.True(PumpUntil(Function() form.Input16.Text.Contains(marker), 15))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SqlTestButtonReportsAServerThatIsNotThere()
        Using form As MainForm = Shown()
            form.Tabs3.SelectedTab = form.Tab27
            form.Input38.Text = "127.0.0.1"
            form.Input39.Text = "master"
            Dim message As String = MessageOf(AddressOf form.ActionButton42.PerformClick)
            Assert.StartsWith(StringTable.Lookup(-559021846) & "127.0.0.1: ", message)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ClosingStopsBothLoopsAndTheWatcher()
        Dim form As MainForm = Shown()
        Dim loops As Threading.Thread() = DirectCast(Reflect.FieldOf(form, "_loops"), Threading.Thread())
        Assert.All(loops, Sub(t) Assert.True(t.IsAlive))
        form.Button5.PerformClick()
        Assert.True(PumpUntil(Function() loops.All(Function(t) Not t.IsAlive), 10))
        Assert.Null(Reflect.FieldOf(form, "_watcher"))
        Assert.True(form.IsDisposed)
    End Sub

End Class
