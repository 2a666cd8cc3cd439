Public Class IniFileTests

    <Fact>
    Sub KeysAreKeptPerSectionAndSurviveSaveAndLoad()
        Dim ini As New IniFile
        ini.SetKeyValue("General", "coversCache", "True")
        ini.SetKeyValue("Providers", "coversCache", "False")
        Assert.Equal("", ini.GetKeyValue("General", "lastUsedTitleId"))
        Assert.Equal("", ini.GetKeyValue("Missing", "coversCache"))
        Dim file As String = Path.GetTempFileName
        ini.Save(file)
        Dim loaded As New IniFile
        loaded.SetKeyValue("Old", "key", "dropped")
        loaded.Load(file, False)
        Assert.Equal("True", loaded.GetKeyValue("General", "coversCache"))
        Assert.Equal("False", loaded.GetKeyValue("Providers", "coversCache"))
        Assert.Equal("", loaded.GetKeyValue("Old", "key"))
    End Sub

End Class
