' A settings dialog that shows five values from Form1's fields on load and, on save, writes them
' back to Form1 and into its INI settings under three sections before saving to Form1's settings
' file. It also downloads a titles database JSON to the startup folder through one asynchronous
' WebClient, shows progress in the update button's text and reloads Form1's titles table when the
' download succeeds. The button text also acts as a busy flag: Close and Save only close the form
' while it reads "Update Titles DB". The group boxes and the update button are painted by hand
' with white text.
Imports System.Net
Imports System.Threading
Imports Newtonsoft.Json.Linq
Public Class Form2
    ''' <summary>
    ''' WithEvents binds the progress and completion handlers below to this one client, which lives
    ''' as long as the form, so a download can finish after its click handler has returned.
    ''' </summary>
    Private WithEvents wc As WebClient = New WebClient
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Form1
            txtYuzuModsPath.Text = .YuzuModsPath
            txtRyujinxModsPath.Text = .RyujinxModsPath
            txtslipsAPIToken.Text = .cheatslipsAPIToken
            chkUseslipsAPI.Checked = .cheatslipsAPIActive
            chkCoversCache.Checked = .coversCache
        End With
        updatedbStatus()
    End Sub

    Private Sub GroupBox1_Paint(sender As Object, e As PaintEventArgs) Handles GroupBox1.Paint
        e.Graphics.Clear(GroupBox1.BackColor)
        GroupBoxRenderer.DrawGroupBox(e.Graphics, GroupBox1.ClientRectangle, GroupBox1.Text, GroupBox1.Font, Color.White, VisualStyles.GroupBoxState.Normal)
    End Sub
    Private Sub GroupBox2_Paint(sender As Object, e As PaintEventArgs) Handles GroupBox2.Paint
        e.Graphics.Clear(GroupBox2.BackColor)
        GroupBoxRenderer.DrawGroupBox(e.Graphics, GroupBox2.ClientRectangle, GroupBox2.Text, GroupBox2.Font, Color.White, VisualStyles.GroupBoxState.Normal)
    End Sub
    Private Sub GroupBox3_Paint(sender As Object, e As PaintEventArgs) Handles GroupBox3.Paint
        e.Graphics.Clear(GroupBox3.BackColor)
        GroupBoxRenderer.DrawGroupBox(e.Graphics, GroupBox3.ClientRectangle, GroupBox3.Text, GroupBox3.Font, Color.White, VisualStyles.GroupBoxState.Normal)
    End Sub

    Private Sub updatedbStatus()
        If IO.File.Exists(Application.StartupPath & "\titlesdb.json") Then
            ' The count comes from Form1's in-memory table, not from the file; the file's
            ' existence only chooses which message is shown.
            lblTitlesLoaded.Text = Form1.titlesDBTable.Rows.Count.ToString & " Titles loaded."
        Else
            lblTitlesLoaded.Text = "Titles DB not found."
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' During a download the text reads "Loading..." or a percentage, so closing is skipped
        ' until the completion handler resets it.
        If btnUpdateDB.Text = "Update Titles DB" Then
            Me.Close()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        With Form1
            .YuzuModsPath = txtYuzuModsPath.Text
            .RyujinxModsPath = txtRyujinxModsPath.Text
            .cheatslipsAPIToken = txtslipsAPIToken.Text
            .cheatslipsAPIActive = chkUseslipsAPI.Checked
            .coversCache = chkCoversCache.Checked

            .iniSettings.SetKeyValue("EmulatorModPaths", "YuzuModsPath", .YuzuModsPath)
            .iniSettings.SetKeyValue("EmulatorModPaths", "RyujinxModsPath", .RyujinxModsPath)
            .iniSettings.SetKeyValue("Providers", "cheatslipsAPIToken", .cheatslipsAPIToken)
            ' CStr of a Boolean gives "True" or "False", the same text that ToString writes for
            ' the covers flag below.
            .iniSettings.SetKeyValue("Providers", "cheatslipsAPIActive", CStr(.cheatslipsAPIActive))
            .iniSettings.SetKeyValue("General", "coversCache", chkCoversCache.Checked.ToString)


            .iniSettings.Save(.settingsFile)
        End With
        ' Save pressed during a download still stores the settings but leaves the dialog open.
        If btnUpdateDB.Text = "Update Titles DB" Then
            Me.Close()
        End If

    End Sub


    Private Sub btnUpdateDB_Click(sender As Object, e As EventArgs) Handles btnUpdateDB.Click

        ' Disabling the button stops a second DownloadFileAsync call on the client while it is
        ' busy.
        btnUpdateDB.Enabled = False
        btnUpdateDB.Text = "Loading..."
        ' DoEvents lets the button repaint with "Loading..." before the download starts.
        Application.DoEvents()
        ' The download writes over the titles file at the same path that updatedbStatus checks.
        wc.DownloadFileAsync(New Uri("https://tinfoil.media/Title/ApiJson/"), Application.StartupPath & "\titlesdb.json")
    End Sub

    Private Sub btnUpdateDB_Paint(sender As Object, e As PaintEventArgs) Handles btnUpdateDB.Paint
        'subclass paint event to draw text
        Dim buttonTemp As Button = CType(sender, Button)
        Dim textBrushTemp As New SolidBrush(Color.White)

        Dim stringFormatCentre = New StringFormat With {
            .Alignment = StringAlignment.Center,
            .LineAlignment = StringAlignment.Center
        }

        ' The text is drawn centred in white over the button's own rendering.
        e.Graphics.DrawString(buttonTemp.Text, buttonTemp.Font, textBrushTemp, buttonTemp.ClientRectangle, stringFormatCentre)

        textBrushTemp.Dispose()
        stringFormatCentre.Dispose()
    End Sub
    Public Sub wc_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
        ' For example, 42 percent shows "Loading... 42%".
        btnUpdateDB.Text = "Loading... " & e.ProgressPercentage.ToString & "%"
    End Sub
    Public Sub wc_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wc.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            ' A failed download is told, and the titles already loaded stay.
            MessageBox.Show(e.Error.Message, "Update Titles DB")
        Else
            btnUpdateDB.Text = "Done."
            Application.DoEvents()
            Form1.loadTitlesDB()
            ' Sleep blocks the UI thread for 300 ms, so "Done." stays visible briefly.
            Thread.Sleep(300)
        End If
        ' These steps run after both success and failure, so the label is refreshed and the button
        ' text, which also allows closing again, is always restored.
        updatedbStatus()
        btnUpdateDB.Enabled = True
        btnUpdateDB.Text = "Update Titles DB"
    End Sub
    Private Sub btnChangeYuzuFolder_Click(sender As Object, e As EventArgs) Handles btnChangeYuzuFolder.Click

        ' This only sets the folder the dialog opens in; if the dialog is cancelled, the text box
        ' keeps its value.
        FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\yuzu"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtYuzuModsPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnChangeRyujinxFolder_Click(sender As Object, e As EventArgs) Handles btnChangeRyujinxFolder.Click
        FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ryujinx"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtRyujinxModsPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

End Class
