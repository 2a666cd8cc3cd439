''' <summary>
''' Update titles DB and covers, through the stand-in web server of stubs/ (jobs 3 and 7).
''' </summary>
Public Class StubServerTests

    <Fact>
    Sub UpdateTitlesDBDownloadsAndReloadsTheTitles()
        Dim main = StartForm1()
        File.Delete(Path.Combine(Folder, "titlesdb.json"))
        main.titlesDBTable.Clear()
        Dim loaded As String = Nothing
        Dim failure As String = Nothing
        WhenDialogShows(Sub(dialog)
                            Dim settings = DirectCast(dialog, Form2)
                            settings.btnUpdateDB.PerformClick()
                            WaitFor(Function() settings.btnUpdateDB.Text = "Update Titles DB")
                            loaded = settings.lblTitlesLoaded.Text
                            ' A file that can't be written fails the download: that is told, and the titles stay.
                            File.Delete(Path.Combine(Folder, "titlesdb.json"))
                            Directory.CreateDirectory(Path.Combine(Folder, "titlesdb.json"))
                            WhenDialogShows(Sub(box)
                                                failure = MessageText(box)
                                                box.Close()
                                            End Sub)
                            settings.btnUpdateDB.PerformClick()
                            WaitFor(Function() settings.btnUpdateDB.Text = "Update Titles DB")
                            Directory.Delete(Path.Combine(Folder, "titlesdb.json"))
                            settings.btnClose.PerformClick()
                        End Sub)
        main.SettingsToolStripMenuItem.PerformClick()
        Assert.Equal("3 Titles loaded.", loaded)
        Assert.NotNull(failure)
        Assert.Equal(3, main.DataGridView2.Rows.Count)
    End Sub

    <Fact>
    Sub CoversComeFromTheServerAndFromCacheWhenItIsOn()
        Dim cover As String = Path.Combine(Folder, "cache", "0100E5F6A7B80000.png")
        File.Delete(cover)
        Dim main = StartForm1("[General]" & vbCrLf & "lastUsedTitleId=0100E5F6A7B80000")
        Assert.Equal(256, main.picTitleImage.Image.Width)
        Assert.False(File.Exists(cover))
        main.coversCache = True
        main.checkTitleAndCover()
        Assert.True(File.Exists(cover))
        Using small As New Drawing.Bitmap(8, 8)
            small.Save(cover, Drawing.Imaging.ImageFormat.Png)
        End Using
        main.checkTitleAndCover()
        Assert.Equal(8, main.picTitleImage.Image.Width)
        Assert.False(main.lblPreviewCover.Visible)
        main.txtTitleId.Text = "0100FFFFFFFF0000"
        main.checkTitleAndCover()
        Assert.Null(main.picTitleImage.Image)
        Assert.True(main.lblPreviewCover.Visible)
    End Sub

End Class
