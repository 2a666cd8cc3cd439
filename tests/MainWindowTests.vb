''' <summary>
''' Start, Settings, About, the titles grid, title by name and Close (jobs 1, 2, 4, 5, 6, 17).
''' </summary>
Public Class MainWindowTests

    <Fact>
    Sub StartAppliesSettingsAndLoadsTitles()
        Dim main = StartForm1("[General]" & vbCrLf & "lastUsedTitleId=0100A1B2C3D40000" & vbCrLf & "lastUsedBuildId=3F8A2B1C4D5E6F70" & vbCrLf &
                              "[WhereToInstall]" & vbCrLf & "Yuzu=False" & vbCrLf & "[Providers]" & vbCrLf & "cheatslipsAPIActive=True")
        Assert.Matches("^Nintendo Switch Emulator Cheats Manager v\d+\.\d+\.\d+", main.Text)
        Assert.Equal(3, main.MyTabControl1.TabCount)
        Assert.Equal(6, main.cbProviders.Items.Count)
        Assert.Equal(3, main.DataGridView2.Rows.Count)
        Assert.Equal("Sample Kart Racer", main.txtTitle.Text)
        Assert.Equal("3F8A2B1C4D5E6F70", main.txtBuildId.Text)
        Assert.False(main.chkInstallYuzu.Checked)
        Assert.True(main.chkInstallRyujinx.Checked)
        Assert.True(main.cheatslipsAPIActive)
        Assert.NotNull(main.picTitleImage.Image)
    End Sub

    <Fact>
    Sub StartWithoutSavedPathsReadsTheEmulatorsFolders()
        Dim config As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
        Directory.CreateDirectory(Path.Combine(config, "yuzu/config"))
        File.WriteAllText(Path.Combine(config, "yuzu/config/qt-config.ini"), "[Data%20Storage]" & vbCrLf & "load_directory=/home/user/Switch/yuzu/load" & vbCrLf)
        Directory.CreateDirectory(Path.Combine(config, "Ryujinx"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        Try
            Dim main = StartForm1()
            Assert.Equal("/home/user/Switch/yuzu/load", main.YuzuModsPath)
            Assert.True(Directory.Exists(Path.Combine(config, "Ryujinx/mods/contents")))
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Nothing)
        End Try
    End Sub

    <Fact>
    Sub SettingsShowsAndSavesTheValues()
        Dim main = StartForm1("[EmulatorModPaths]" & vbCrLf & "YuzuModsPath=/mods/yuzu")
        Dim shown As String = Nothing
        WhenDialogShows(Sub(dialog)
                            Dim settings = DirectCast(dialog, Form2)
                            shown = settings.txtYuzuModsPath.Text
                            settings.chkCoversCache.Checked = True
                            settings.btnSave.PerformClick()
                        End Sub)
        main.SettingsToolStripMenuItem.PerformClick()
        Assert.Equal("/mods/yuzu", shown)
        Assert.True(main.coversCache)
        Assert.Equal("True", Saved("General", "coversCache"))
        Assert.Equal("/mods/yuzu", Saved("EmulatorModPaths", "YuzuModsPath"))
    End Sub

    <Fact>
    Sub AboutShowsTitleAndVersion()
        Dim main = StartForm1()
        Dim message As String = Nothing
        WhenDialogShows(Sub(dialog)
                            message = dialog.Text & ": " & MessageText(dialog)
                            dialog.Close()
                        End Sub)
        main.AboutToolStripMenuItem.PerformClick()
        Assert.Matches("^About: .+ v\d+\.\d+\.\d+", message)
    End Sub

    <Fact>
    Sub SearchDBFiltersTheTitlesGridByName()
        Dim main = StartForm1()
        main.txtSearchDB.Text = "knight's"
        Assert.Equal("0100C9D0E1F20000", main.DataGridView2.Rows.Cast(Of DataGridViewRow).Single.Cells("ID").Value)
    End Sub

    <Fact>
    Sub TypingATitleListsMatchesAndPickingOneFillsTheIds()
        Dim main = StartForm1()
        main.txtTitle.Text = "Quest"
        Raise(main.txtTitle, "OnKeyUp", New KeyEventArgs(Keys.T))
        Assert.True(main.lbTitleResults.Visible)
        main.lbTitleResults.SelectedIndex = 0
        Assert.Equal("0100C9D0E1F20000", main.txtTitleId.Text)
        Assert.Equal("Knight's Quest", main.txtTitle.Text)
        Assert.False(main.lbTitleResults.Visible)
        Raise(main.txtTitle, "OnKeyUp", New KeyEventArgs(Keys.T))
        Raise(main.TabPage3, "OnClick", EventArgs.Empty)
        Assert.False(main.lbTitleResults.Visible)
    End Sub

    <Fact>
    Sub CloseClosesTheMainWindow()
        Dim main = StartForm1()
        main.btnClose.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

End Class
