Public Class SettingsTests

    Private Shared Function SavedPath(iniPath As String) As String
        ' clsIniFile.Save writes beside the folder part that its constructor builds.
        Return Path.GetDirectoryName(iniPath) & StringTable.Lookup(-558893130) & Path.GetFileNameWithoutExtension(iniPath)
    End Function

    <Fact>
    Public Sub SettingsStoreKeepsAValueAndSavesIt()
        SystemHelper.SettingsStore("ExtractFolder") = "  /data/out  "
        Assert.Equal("/data/out", SystemHelper.SettingsStore("extractfolder"))
        Dim reloaded As New clsIniFile(SavedPath(SystemHelper.SettingsFile.GetFilePath()) & StringTable.Lookup(-558927639))
        Assert.Equal("/data/out", reloaded.GetValue("ExtractFolder"))
        Assert.Equal(String.Empty, SystemHelper.SettingsStore("NeverSet"))
    End Sub

    <Fact>
    Public Sub SaveRotatesTheTwoBackups()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim ini As New clsIniFile(Path.Combine(folder, "rotate.ini"))
        Dim current As String = SavedPath(ini.GetFilePath()) & StringTable.Lookup(-558927639)
        Dim backup As String = SavedPath(ini.GetFilePath()) & StringTable.Lookup(-558927644)
        For Each value As String In {"1", "2", "3"}
            ini.SetValue("Key", value)
            ini.Save()
        Next
        Assert.Equal("3", New clsIniFile(current).GetValue("KEY"))
        Assert.Equal("2", New clsIniFile(backup).GetValue("key"))
        Assert.False(File.Exists(SavedPath(ini.GetFilePath()) & StringTable.Lookup(-558927725)))
    End Sub

End Class
