''' <summary>
''' Search at the providers, select and import, against stubs/ (jobs 8, 9 and 10).
''' </summary>
Public Class SearchTests

    Private Function Search(provider As String, buildId As String, Optional settings As String = Nothing) As Form1
        Dim main = StartForm1(settings)
        main.txtTitleId.Text = "0100A1B2C3D40000"
        main.txtBuildId.Text = buildId
        main.cbProviders.SelectedItem = provider
        main.btnSearch.PerformClick()
        WaitFor(Function() main.lblDownloadStatus.Text.EndsWith("cheats found."))
        Return main
    End Function

    <Fact>
    Sub CheatslipsWithATokenImportsTheTickedCheats()
        Dim main = Search("Cheatslips.com", "3F8A2B1C4D5E6F70", "[Providers]" & vbCrLf & "cheatslipsAPIToken=abc" & vbCrLf & "cheatslipsAPIActive=True")
        Assert.Equal(2, main.Panel1.Controls.Count)
        main.btnSelectAll.PerformClick()
        Assert.Equal(2, main.selectedCheats.Count)
        main.btnImportSelected.PerformClick()
        WaitFor(Function() main.MyTabControl1.SelectedTab Is main.TabPage4)
        Assert.Equal("2 of 2", main.lblDownloadStatus.Text)
        Assert.Equal({"Infinite Coins", "Max Speed"}, main.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells("Name").Value)))
        Assert.Equal("04000000 00A1B3D4 42C80000" & vbCrLf & "04000000 00A1B3D8 42C80000", main.DataGridView1.Rows(1).Cells("Code").Value)
        Assert.Equal("3F8A2B1C4D5E6F70", Saved("General", "lastUsedBuildId"))
    End Sub

    <Fact>
    Sub CheatslipsWithoutATokenShowsCheatsThatCannotBeTicked()
        Dim main = Search("Cheatslips.com", "3F8A2B1C4D5E6F70")
        Assert.Equal(2, main.Panel1.Controls.Count)
        main.btnSelectAll.PerformClick()
        Assert.Empty(main.selectedCheats)
        Assert.False(main.Panel1.Controls(0).Controls.OfType(Of CheckBox).Single.Checked)
    End Sub

    <Fact>
    Sub TinfoilShowsASectionAPanelAndNoneForAMissingBuild()
        Dim main = Search("Tinfoil.io", "3F8A2B1C4D5E6F70")
        Assert.Equal(2, main.Panel1.Controls.Count)
        Assert.StartsWith("[Max Speed]", main.Panel1.Controls(1).Controls.OfType(Of TextBox).Single.Text)
        main.txtBuildId.Text = "0000000000000000"
        main.btnSearch.PerformClick()
        Assert.Equal("0 cheats found.", main.lblDownloadStatus.Text)
    End Sub

    <Fact>
    Sub ArchiveIsExtractedOnceAndImportTakesEveryCheatShown()
        If Directory.Exists(Path.Combine(Folder, "Github jdoe Cheats")) Then Directory.Delete(Path.Combine(Folder, "Github jdoe Cheats"), True)
        Dim main = Search("Github jdoe Cheats", "3F8A2B1C4D5E6F70")
        Assert.Equal(2, main.Panel1.Controls.Count)
        main.btnImportSelected.PerformClick()
        Assert.Equal(2, main.DataGridView1.Rows.Count)
        Assert.Same(main.TabPage4, main.MyTabControl1.SelectedTab)
        main.MyTabControl1.SelectedTab = main.TabPage3
        main.txtBuildId.Text = "0000000000000000"
        main.btnSearch.PerformClick()
        Assert.Empty(main.Panel1.Controls)
        Assert.Equal({"3F8A2B1C4D5E6F70", "9B7C6D5E4F3A2B10"}, main.lvBuildIdFound.Items.Cast(Of ListViewItem).Select(Function(item) item.Text).OrderBy(Function(text) text))
    End Sub

End Class
