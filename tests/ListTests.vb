''' <summary>
''' The cheat list, installing, loading, clearing and My cheats, on mod folders made here (jobs 11 to 16).
''' </summary>
Public Class ListTests

    Private ReadOnly yuzu As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString, "yuzu")
    Private ReadOnly ryujinx As String = Path.Combine(Path.GetDirectoryName(yuzu), "ryujinx")
    Private Const TitleAndBuild As String = "0100A1B2C3D40000/{0}/cheats/3F8A2B1C4D5E6F70.txt"

    ''' <summary>
    ''' Form1 on the Cheats list tab, with cheats A and B installed in Yuzu's mod folder Old and B in Ryujinx's.
    ''' </summary>
    Private Function StartWithInstalledCheats() As Form1
        Install(yuzu, "Old", "[A]" & vbCrLf & "01" & vbCrLf & "[B]" & vbCrLf & "02" & vbCrLf)
        Install(ryujinx, "Old", "[B]" & vbCrLf & "02" & vbCrLf)
        Dim main = StartForm1("[EmulatorModPaths]" & vbCrLf & "YuzuModsPath=" & yuzu & vbCrLf & "RyujinxModsPath=" & ryujinx & vbCrLf &
                              "[General]" & vbCrLf & "lastUsedTitleId=0100A1B2C3D40000" & vbCrLf & "lastUsedBuildId=3F8A2B1C4D5E6F70")
        main.MyTabControl1.SelectedTab = main.TabPage4
        main.btnLoadExistingCheats.PerformClick()
        Return main
    End Function

    Private Sub Install(modsPath As String, modFolder As String, cheats As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(modsPath, String.Format(TitleAndBuild, modFolder))))
        File.WriteAllText(Path.Combine(modsPath, String.Format(TitleAndBuild, modFolder)), cheats)
    End Sub

    Private Function Ticked(main As Form1) As String
        Return String.Join(",", main.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(row) CBool(row.Cells("chk").Value)).Select(Function(row) row.Cells("Name").Value))
    End Function

    <Fact>
    Sub LoadExistingListsEachNameOnceAndInstallWritesTogetherOrSeparately()
        Dim main = StartWithInstalledCheats()
        main.btnLoadExistingCheats.PerformClick()
        Assert.Equal("A,B", Ticked(main))
        main.btnInstallTogether.PerformClick()
        Assert.Equal("[A]" & vbCrLf & "01" & vbCrLf & "[B]" & vbCrLf & "02" & vbCrLf, File.ReadAllText(Path.Combine(ryujinx, String.Format(TitleAndBuild, "Cheats"))))
        main.btnInstallSeparately.PerformClick()
        Assert.Equal("[B]" & vbCrLf & "02" & vbCrLf, File.ReadAllText(Path.Combine(yuzu, String.Format(TitleAndBuild, "B"))))
        Assert.Equal("2 cheats installed.", main.lblDownloadStatus.Text)
    End Sub

    <Fact>
    Sub SelectionMenusTickByWhereTheCheatsAreInstalledAndTargetsAreSaved()
        Dim main = StartWithInstalledCheats()
        main.btnSelectNoneList.PerformClick()
        Assert.Equal("", Ticked(main))
        main.mnuAllRyujinx.PerformClick()
        Assert.Equal("B", Ticked(main))
        main.mnuAllYuzu.PerformClick()
        Assert.Equal("A,B", Ticked(main))
        main.chkInstallYuzu.Checked = False
        main.mnuNewCheats.PerformClick()
        Assert.Equal("A", Ticked(main))
        main.mnuSelectAll.PerformClick()
        Assert.Equal("A,B", Ticked(main))
        Assert.Equal("False", Saved("WhereToInstall", "Yuzu"))
        Assert.Equal("True", Saved("WhereToInstall", "Ryujinx"))
    End Sub

    <Fact>
    Sub ClearAllTitleCheatsDeletesTheCheatsFoldersAfterYes()
        Dim main = StartWithInstalledCheats()
        main.chkInstallRyujinx.Checked = False
        WhenDialogShows(Sub(dialog) dialog.DialogResult = DialogResult.Yes)
        main.btnClearAllTitleCheats.PerformClick()
        Assert.Empty(main.DataGridView1.Rows)
        Assert.False(Directory.Exists(Path.Combine(yuzu, "0100A1B2C3D40000/Old/cheats")))
        Assert.True(File.Exists(Path.Combine(ryujinx, String.Format(TitleAndBuild, "Old"))))
    End Sub

    <Fact>
    Sub MyCheatsListsTheInstalledFilesAndRemovesTheSelectedOne()
        Dim main = StartWithInstalledCheats()
        main.MyTabControl1.SelectedTab = main.TabPage5
        main.btnReloadMyCheats.PerformClick()
        Dim title As TreeNode = main.tvMyCheats.Nodes(0).Nodes(0)
        Assert.Equal("0100A1B2C3D40000 - Sample Kart Racer", title.Text)
        main.tvMyCheats.SelectedNode = title.Nodes(0).Nodes(0)
        WhenDialogShows(Sub(dialog) dialog.DialogResult = DialogResult.Yes)
        main.btnRemoveSelected.PerformClick()
        Assert.False(File.Exists(Path.Combine(yuzu, String.Format(TitleAndBuild, "Old"))))
        Assert.Empty(main.tvMyCheats.Nodes(0).Nodes(0).Nodes(0).Nodes)
        Assert.Equal("Ryujinx", main.tvMyCheats.Nodes(1).Text)
    End Sub

End Class
