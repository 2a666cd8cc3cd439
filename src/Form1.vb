' Finds Nintendo Switch cheat codes from several online providers, gathers them into an editable
' list, and writes them as cheat files into Yuzu and Ryujinx mod folders. Settings and the
' emulator mod paths are loaded in Form1_Load, and btnSearch_Click then fills Panel1 through
' showCheat, either from a web request or from an archive that wcrar downloads once and extracts
' beside the exe. Importing moves the shown cheats into DataGridView1 through readCheats and
' addCheatRow; for Cheatslips the ticked urls in selectedCheats are fetched instead, and
' CheckProgress follows their states. Installing writes the ticked rows to
' modsPath\titleId\modFolder\cheats\buildId.txt for every path targetPaths returns, and the My
' Cheats tree reads that same layout back. currentProvider, currentTitleId and currentBuildId are
' fixed when a search starts, so the asynchronous archive handlers work on the search that began
' them.
Option Strict On
Imports System.IO
Imports System.Net
Imports SharpCompress.Archives
Imports SharpCompress.Common
Imports System.Reflection
Imports System.Text.RegularExpressions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loaded once in Form1_Load, then saved back to settingsFile after each search and each change
    ''' of an install checkbox.
    ''' </summary>
    Public iniSettings As New IniFile
    Public settingsFile As String = Application.StartupPath + "\Settings.ini"
    Private appData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' The key text is what btnSearch_Click matches in its Select Case, so any key other than the
    ''' two web providers is treated as an archive to download.
    ''' </summary>
    Private providers As New Dictionary(Of String, String)
    Public titlesDBTable As New DataTable
    Public titlesDBBinding As New BindingSource
    ''' <summary>
    ''' Keyed by cheat url, since btnImportSelected_Click passes a key to DownloadAsync.Start; each
    ''' value is a progress state, and CheckProgress counts the ones equal to "done".
    ''' </summary>
    Public selectedCheats As New Dictionary(Of String, String)
    ''' <summary>
    ''' Used synchronously for Cheatslips and Tinfoil; its headers persist between calls, which is
    ''' why the token header is removed before each search.
    ''' </summary>
    Private WithEvents CheatDownloader As New WebClient
    ''' <summary>
    ''' Used only for the asynchronous archive download, whose end is handled by
    ''' wcrar_DownloadFileCompleted.
    ''' </summary>
    Private WithEvents wcrar As New WebClient
    ''' <summary>
    ''' Number of urls in the current Cheatslips import, set before the first download;
    ''' CheckProgress compares the done count against it.
    ''' </summary>
    Private totalCheats As Integer
    ''' <summary>
    ''' Set by btnSearch_Click alone, so archiveFolder still names the searched provider if
    ''' cbProviders changes while a download runs.
    ''' </summary>
    Private currentProvider As String = ""
    Private currentTitleId As String = ""
    Private currentBuildId As String = ""
    Private CheatExplorerMenuNode As TreeNode ' The node in tvExplorer being right-clicked
    ''' <summary>
    ''' Read from the ini or detected in Form1_Load; an empty path keeps the emulator out of
    ''' targetPaths.
    ''' </summary>
    Public YuzuModsPath As String
    Public RyujinxModsPath As String
    Public cheatslipsAPIToken As String
    ''' <summary>
    ''' The token header is sent to Cheatslips only when this is true.
    ''' </summary>
    Public cheatslipsAPIActive As Boolean
    Public coversCache As Boolean

    Private components As System.ComponentModel.IContainer
    Friend WithEvents cmsCheatExplorer As ContextMenuStrip
    Friend WithEvents mnuCEFindCheats As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuCEcopyTitleId As ToolStripMenuItem
    Friend WithEvents mnuCEcopyBuildId As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuCEExplore As ToolStripMenuItem
    Friend WithEvents YuzuFolderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RyujinxFolderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents bwExtract As System.ComponentModel.BackgroundWorker

    Private Declare Ansi Function HideCaret Lib "user32.dll" (ByVal hwnd As Integer) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Settings must load before the emulator detection below, because detection runs only when the
    ''' ini path is missing; the table columns must exist before loadTitlesDB and checkTitleAndCover
    ''' use them.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim version() As String
        version = Application.ProductVersion.Split(New Char() {"."c})
        Me.Text = Me.Text + " v" & version(0) & "." & version(1) & "." & version(2)

        Dim SR As System.IO.StreamReader
        ' Try to load settings from ini file
        If File.Exists(settingsFile) Then
            With Me.iniSettings
                .Load(settingsFile, False)

                YuzuModsPath = .GetKeyValue("EmulatorModPaths", "YuzuModsPath")
                RyujinxModsPath = .GetKeyValue("EmulatorModPaths", "RyujinxModsPath")
                cheatslipsAPIToken = .GetKeyValue("Providers", "cheatslipsAPIToken")
                ' An empty key keeps the default; a stored value is read back with CBool, matching
                ' the "True"/"False" text that Checked.ToString writes.
                If .GetKeyValue("Providers", "cheatslipsAPIActive") <> "" Then
                    cheatslipsAPIActive = CBool(.GetKeyValue("Providers", "cheatslipsAPIActive"))
                Else
                    cheatslipsAPIActive = False
                End If
                If .GetKeyValue("General", "coversCache") <> "" Then
                    coversCache = CBool(.GetKeyValue("General", "coversCache"))
                Else
                    coversCache = False
                End If
                If .GetKeyValue("WhereToInstall", "Ryujinx") <> "" Then
                    chkInstallRyujinx.Checked = CBool(.GetKeyValue("WhereToInstall", "Ryujinx"))
                Else
                    ' Both emulators are ticked by default when the file holds no choice.
                    chkInstallRyujinx.Checked = True
                End If
                If .GetKeyValue("WhereToInstall", "Yuzu") <> "" Then
                    chkInstallYuzu.Checked = CBool(.GetKeyValue("WhereToInstall", "Yuzu"))
                Else
                    chkInstallYuzu.Checked = True
                End If
                txtTitleId.Text = .GetKeyValue("General", "lastUsedTitleId")
                txtBuildId.Text = .GetKeyValue("General", "lastUsedBuildId")
            End With
        End If

        ' Also runs when YuzuModsPath is unset, since Directory.Exists returns False for Nothing.
        If File.Exists(appData + "\yuzu\config\qt-config.ini") = True And Directory.Exists(YuzuModsPath) = False Then
            SR = My.Computer.FileSystem.OpenTextFileReader(appData + "\yuzu\config\qt-config.ini")
            Dim content = SR.ReadToEnd
            SR.Close()
            Dim match As Match = Regex.Match(content, "load_directory\=([^\r\n]+)", RegexOptions.None)
            Dim foundPath As String = ""
            If match.Success Then
                foundPath = match.Groups(1).Value
            End If
            ' Yuzu's config stores backslashes doubled, so "C:\\games\\load" becomes
            ' "C:\games\load"; when the key is absent the path becomes empty and targetPaths skips
            ' Yuzu.
            YuzuModsPath = foundPath.Replace("\\", "\")
        End If
        ' For Ryujinx the mods\contents folder is created under its AppData folder and used as the
        ' mods path.
        If Directory.Exists(appData + "\Ryujinx") = True And Directory.Exists(RyujinxModsPath) = False Then
            If System.IO.Directory.Exists(appData + "\Ryujinx\mods") = False Then
                System.IO.Directory.CreateDirectory(appData + "\Ryujinx\mods")
            End If
            If System.IO.Directory.Exists(appData + "\Ryujinx\mods\contents") = False Then
                System.IO.Directory.CreateDirectory(appData + "\Ryujinx\mods\contents")
            End If
            RyujinxModsPath = appData + "\Ryujinx\mods\contents"
        End If

        chkInstallYuzu.Enabled = True
        chkInstallRyujinx.Enabled = True

        '' Create dictionary and load all sites in Providers ComboBox
        providers.Add("Cheatslips.com", "")
        providers.Add("Tinfoil.io", "")
        providers.Add("Github jdoe Cheats", "SXOS Compiled database, you can use it for others Cheat Engine, 32887 cheats in 2002 titles")
        providers.Add("Github asmith Cheats", "A database of 60FPS cheats, resolution cheats, and general graphics cheats for Nintendo Switch games")
        providers.Add("Github bjones Cheats", "A database of cheats for the Nintendo Switch")
        providers.Add("GBATemp.net mlee Post", "A database of cheats for the Nintendo Switch based on user requests")

        For Each provider In providers
            cbProviders.Items.Add(provider.Key)
        Next

        ' Index 0 selects the first key added, so Cheatslips.com is the default provider.
        cbProviders.SelectedIndex = 0

        'Add columns for DB table
        titlesDBTable.Columns.Add("Name", GetType(String))
        titlesDBTable.Columns.Add("Publisher", GetType(String))
        titlesDBTable.Columns.Add("Size", GetType(String))
        titlesDBTable.Columns.Add("Release", GetType(String))
        titlesDBTable.Columns.Add("ID", GetType(String))
        titlesDBTable.Columns.Add("Hours", GetType(String))
        titlesDBTable.Columns.Add("Rating", GetType(String))

        ' Load core titles DB
        loadTitlesDB()

        'Check Title + cover
        checkTitleAndCover()

        ' Column 0 is the checkbox named "chk"; setting ColumnCount to 3 appends two text columns,
        ' and addCheatRow and the install code depend on that order and on the names "chk", "Name"
        ' and "Code".
        Dim chkColumn As New DataGridViewCheckBoxColumn
        DataGridView1.Columns.Add(chkColumn)
        chkColumn.HeaderText = ""
        chkColumn.Name = "chk"
        chkColumn.Width = 40
        DataGridView1.Columns(0).Width = 30
        DataGridView1.ColumnCount = 3
        DataGridView1.Columns(1).Name = "Name"
        DataGridView1.Columns(1).Width = 170
        DataGridView1.Columns(1).ReadOnly = False
        DataGridView1.Columns(2).Name = "Code"
        DataGridView1.Columns(2).Width = 190
        DataGridView1.Columns(2).ReadOnly = False
        SetDoubleBuffering(DataGridView1, True)
        SetDoubleBuffering(DataGridView2, True)
        SetDoubleBuffering(lvBuildIdFound, True)
        ' Places the suggestion list directly under txtTitle so it reads as a drop-down of that
        ' box.
        lbTitleResults.Width = txtTitle.Width
        lbTitleResults.Location = New Point(txtTitle.Location.X, txtTitle.Location.Y + txtTitle.Height)

    End Sub

    ''' <summary>
    ''' DoubleBuffered is a protected property, so it is set through reflection with NonPublic to
    ''' cut flicker while the grids and list view redraw.
    ''' </summary>
    Public Shared Sub SetDoubleBuffering(control As Control, value As Boolean)
        Dim controlProperty As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

        controlProperty.SetValue(control, value, Nothing)
    End Sub

    ''' <summary>
    ''' Fills titlesDBTable again from titlesdb.json beside the exe; DataGridView2 shows it through titlesDBBinding.
    ''' </summary>
    Public Sub loadTitlesDB()
        ' Clear removes the rows but keeps the columns, so the table can be reloaded; without the
        ' file the table stays empty and titleName returns "".
        titlesDBTable.Clear()
        If File.Exists(Application.StartupPath & "\titlesdb.json") Then
            ' Expects a "data" collection whose items carry these keys; a missing key adds Nothing
            ' in that column.
            For Each title In Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Application.StartupPath & "\titlesdb.json"))("data")
                titlesDBTable.Rows.Add(title.Value(Of String)("name"), title.Value(Of String)("publisher"), title.Value(Of String)("size"), title.Value(Of String)("release_date"), title.Value(Of String)("id"), title.Value(Of String)("hours"), title.Value(Of String)("user_rating"))
            Next
        End If
        titlesDBBinding.DataSource = titlesDBTable
        DataGridView2.DataSource = titlesDBBinding
    End Sub

    Private Function titleName(titleId As String) As String
        ' Quotes are doubled for the Select expression, so an id containing O'B is searched as
        ' 'O''B'; the first match's name is returned, or "" when none is found.
        Dim found As DataRow() = titlesDBTable.Select("ID = '" & titleId.Replace("'", "''") & "'")
        Return If(found.Length > 0, CStr(found(0)("Name")), "")
    End Function

    ''' <summary>
    ''' Shows the name and the cover of the title in txtTitleId. With coversCache on, a cover is kept in
    ''' cache\ and read from there the next time.
    ''' </summary>
    Public Sub checkTitleAndCover()
        txtTitle.Text = titleName(txtTitleId.Text)
        Dim cover As String = Application.StartupPath & "\cache\" & txtTitleId.Text & ".png"
        Try
            Dim data As Byte()
            ' The cache is read only when coversCache is on; any failure here, from the download
            ' or from decoding the bytes, falls to the Catch and shows lblPreviewCover instead.
            If coversCache And File.Exists(cover) Then
                data = File.ReadAllBytes(cover)
            Else
                data = New WebClient().DownloadData("https://tinfoil.media/ti/" & txtTitleId.Text & "/256/256/")
                If coversCache Then
                    Directory.CreateDirectory(Application.StartupPath & "\cache")
                    File.WriteAllBytes(cover, data)
                End If
            End If
            ' The MemoryStream is left open, because an Image made by FromStream needs its stream
            ' for as long as it exists.
            picTitleImage.Image = Image.FromStream(New MemoryStream(data))
            lblPreviewCover.Visible = False
        Catch ex As Exception
            picTitleImage.Image = Nothing
            lblPreviewCover.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' The sections of a cheat file: each "[Cheat name]" line with the code lines under it.
    ''' </summary>
    Private Function readCheats(text As String) As List(Of KeyValuePair(Of String, String))
        Dim cheats As New List(Of KeyValuePair(Of String, String))
        Dim code As New List(Of String)
        ' Splitting on LF alone still handles CRLF text, because Trim removes the trailing CR.
        For Each line In text.Split(New Char() {ControlChars.Lf})
            line = line.Trim
            ' For "[Inf HP]", "0400 01", "", "0400 02" the result is one pair ("Inf HP", "0400 01"
            ' CRLF "0400 02"): blank lines are skipped, lines before the first header are dropped,
            ' and a header without code keeps "".
            If line.StartsWith("[") And line.EndsWith("]") Then
                cheats.Add(New KeyValuePair(Of String, String)(line.Substring(1, line.Length - 2), ""))
                code.Clear()
            ElseIf line <> "" And cheats.Count > 0 Then
                code.Add(line)
                ' KeyValuePair is immutable, so the last pair is replaced on every code line with
                ' all the code gathered so far.
                cheats(cheats.Count - 1) = New KeyValuePair(Of String, String)(cheats(cheats.Count - 1).Key, String.Join(vbCrLf, code))
            End If
        Next
        Return cheats
    End Function

    ''' <summary>
    ''' The first row with a given name wins, and later cheats with the same name are dropped; new
    ''' rows start ticked.
    ''' </summary>
    Private Sub addCheatRow(name As String, code As String)
        For Each row As DataGridViewRow In DataGridView1.Rows
            If CStr(row.Cells("Name").Value) = name Then Exit Sub
        Next
        DataGridView1.Rows.Add(True, name, code)
    End Sub

    ''' <summary>
    ''' One cheat downloaded from Cheatslips: its "content" is a cheat file, each section a row of the list.
    ''' </summary>
    Public Sub ParseCheatslips(json As String)
        For Each cheat In readCheats(Newtonsoft.Json.Linq.JObject.Parse(json).Value(Of String)("content"))
            addCheatRow(cheat.Key, cheat.Value)
        Next
    End Sub

    Public Sub CheckProgress()
        ' Once every url in the current import is "done", the view switches to the list on
        ' TabPage4.
        Dim done As Integer = selectedCheats.Values.Where(Function(state) state = "done").Count
        lblDownloadStatus.Text = done & " of " & totalCheats
        If done = totalCheats Then MyTabControl1.SelectedTab = TabPage4
    End Sub

    Private Sub showCheat(name As String, code As String, Optional url As String = "")
        ' i is the number of panels already shown, so each panel sits 155 pixels below the last:
        ' the third cheat (i = 2) is placed at y = 313, and panels with an even i get "White".
        Dim i As Integer = Panel1.Controls.Count
        addPanel("plcheat" & i, Panel1.Width - 25, 150, 3, 3 + i * 155, If(i Mod 2 = 0, "White", ""))
        addField("cheat" & i, "[" & name & "]" & vbCrLf & code, Panel1.Width - 35, 110, 5, 15, 0, i, url)
    End Sub

    Private Sub showCheats(cheatFile As String)
        For Each cheat In readCheats(cheatFile)
            showCheat(cheat.Key, cheat.Value)
        Next
    End Sub

    ''' <summary>
    ''' Where the archive of the current provider is extracted, beside the exe.
    ''' </summary>
    Private Function archiveFolder() As String
        ' For example StartupPath\Tinfoil.io; the downloaded file itself is this path plus
        ' ".archive".
        Return Application.StartupPath & "\" & currentProvider
    End Function

    ''' <summary>
    ''' Shows the cheats of the title and build found anywhere in the extracted archive, or lists the
    ''' builds found when the title is there but the build is not.
    ''' </summary>
    Private Sub showArchiveCheats()
        ' The search pattern is the exact title id at any depth, so a title folder nested under
        ' the archive's top folder is found; when its build file is missing, the builds it does
        ' have are listed in lvBuildIdFound instead.
        For Each titleFolder In Directory.GetDirectories(archiveFolder(), currentTitleId, SearchOption.AllDirectories)
            If File.Exists(titleFolder & "\cheats\" & currentBuildId & ".txt") Then
                showCheats(File.ReadAllText(titleFolder & "\cheats\" & currentBuildId & ".txt"))
            ElseIf Directory.Exists(titleFolder & "\cheats") Then
                For Each buildFile In Directory.GetFiles(titleFolder & "\cheats", "*.txt")
                    lvBuildIdFound.Items.Add(Path.GetFileNameWithoutExtension(buildFile))
                Next
            End If
        Next
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        currentProvider = cbProviders.Text
        currentTitleId = txtTitleId.Text
        currentBuildId = txtBuildId.Text
        ' The ids are saved before fetching, so they come back on the next start even if the
        ' search fails.
        iniSettings.SetKeyValue("General", "lastUsedTitleId", currentTitleId)
        iniSettings.SetKeyValue("General", "lastUsedBuildId", currentBuildId)
        iniSettings.Save(settingsFile)
        Panel1.Controls.Clear()
        selectedCheats.Clear()
        lvBuildIdFound.Items.Clear()
        Try
            Select Case currentProvider
                Case "Cheatslips.com"
                    ' Removing first keeps the header from being added twice and drops it when the
                    ' token is switched off.
                    CheatDownloader.Headers.Remove("X-API-TOKEN")
                    If cheatslipsAPIActive Then CheatDownloader.Headers.Add("X-API-TOKEN", cheatslipsAPIToken)
                    ' The request is synchronous, so the form does not respond until Cheatslips
                    ' answers.
                    For Each cheat In Newtonsoft.Json.Linq.JObject.Parse(CheatDownloader.DownloadString("https://www.cheatslips.com/api/v1/cheats/" & currentTitleId & "/" & currentBuildId))("cheats")
                        ' Only a request with a token gets the url; a box without one can't be ticked.
                        showCheat(String.Join(", ", cheat("titles").Values(Of String)), "", If(cheat.Value(Of String)("url"), ""))
                    Next
                Case "Tinfoil.io"
                    ' Tinfoil's answer is parsed directly as cheat file text.
                    showCheats(CheatDownloader.DownloadString("https://tinfoil.io/Title/" & currentTitleId & "/Cheats/" & currentBuildId))
                Case Else
                    ' An archive is downloaded and extracted once; later searches use the extracted copy.
                    If Not Directory.Exists(archiveFolder()) Then
                        lblDownloadStatus.Text = "Downloading..."
                        If currentProvider.StartsWith("Github") Then
                            ' The second word of the provider key is used as the repository owner,
                            ' and the main branch is fetched as a zip.
                            wcrar.DownloadFileAsync(New Uri("https://github.com/" & currentProvider.Split(" "c)(1) & "/cheats/archive/refs/heads/main.zip"), archiveFolder() & ".archive")
                        Else
                            wcrar.DownloadFileAsync(New Uri("https://gbatemp.net/attachments/cheats.rar"), archiveFolder() & ".archive")
                        End If
                        ' Leaving here skips the status text below; wcrar_DownloadFileCompleted
                        ' shows the result once the archive is ready.
                        Exit Sub
                    End If
                    showArchiveCheats()
            End Select
        Catch ex As WebException
            ' Tinfoil.io answers 404 for a build without cheats.
        End Try
        ' Each panel is one cheat, so the panel count is the number of cheats found.
        lblDownloadStatus.Text = Panel1.Controls.Count & " cheats found."
    End Sub

    Private Sub wcrar_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles wcrar.DownloadProgressChanged
        lblDownloadStatus.Text = "Downloading... " & e.ProgressPercentage & "%"
    End Sub

    Private Sub wcrar_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles wcrar.DownloadFileCompleted
        ' On error the folder is not created, so the next search downloads again.
        If e.Error IsNot Nothing Then
            lblDownloadStatus.Text = "Download failed."
            Exit Sub
        End If
        ' The folder is created only after a successful download, and its existence is what
        ' btnSearch_Click checks to skip downloading.
        Directory.CreateDirectory(archiveFolder())
        ' ArchiveFactory detects the format from the file content, so the same ".archive" name
        ' serves both the Github zip and the GBATemp rar.
        Using archive As IArchive = ArchiveFactory.Open(archiveFolder() & ".archive")
            ' ExtractFullPath keeps the archive's folders, which showArchiveCheats then searches
            ' at any depth.
            archive.WriteToDirectory(archiveFolder(), New ExtractionOptions With {.ExtractFullPath = True, .Overwrite = True})
        End Using
        showArchiveCheats()
        lblDownloadStatus.Text = Panel1.Controls.Count & " cheats found."
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click, btnSelectNone.Click
        For Each cheatPanel As Control In Panel1.Controls
            For Each box In cheatPanel.Controls.OfType(Of CheckBox)
                ' Both buttons share this handler; the boxes are ticked only when the sender is
                ' btnSelectAll.
                box.Checked = sender Is btnSelectAll
            Next
        Next
    End Sub

    ''' <summary>
    ''' Cheatslips: the ticked cheats are downloaded one after another by DownloadAsync. Other providers:
    ''' every cheat shown goes into the list.
    ''' </summary>
    Private Sub btnImportSelected_Click(sender As Object, e As EventArgs) Handles btnImportSelected.Click
        ' The text boxes hold "[name]" followed by code, as showCheat built them, so they are
        ' parsed again and added once per name.
        If currentProvider <> "Cheatslips.com" Then
            For Each cheatPanel As Control In Panel1.Controls
                For Each field In cheatPanel.Controls.OfType(Of TextBox)
                    For Each cheat In readCheats(field.Text)
                        addCheatRow(cheat.Key, cheat.Value)
                    Next
                Next
            Next
            MyTabControl1.SelectedTab = TabPage4
        ElseIf selectedCheats.Count > 0 Then
            totalCheats = selectedCheats.Count
            ' The keys are copied with ToList because writing to the dictionary while enumerating
            ' its Keys would throw.
            For Each url In selectedCheats.Keys.ToList
                selectedCheats(url) = ""
            Next
            ' Every state is cleared, the first url is marked "." and its download is started.
            selectedCheats(selectedCheats.Keys.First) = "."
            Call New DownloadAsync().Start(selectedCheats.Keys.First)
        End If
    End Sub

    Private Sub btnSelectAllList_Click(sender As Object, e As EventArgs) Handles btnSelectAllList.Click, btnSelectNoneList.Click, mnuSelectAll.Click
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' Every sender other than btnSelectNoneList ticks the rows, mnuSelectAll included.
            row.Cells("chk").Value = sender IsNot btnSelectNoneList
        Next
    End Sub

    ''' <summary>
    ''' New cheats: the rows installed in no ticked emulator. All Yuzu / All Ryujinx: the rows installed there.
    ''' </summary>
    Private Sub mnuNewCheats_Click(sender As Object, e As EventArgs) Handles mnuNewCheats.Click, mnuAllYuzu.Click, mnuAllRyujinx.Click
        Dim installed As New List(Of String)
        ' New cheats checks every ticked emulator's path; the All items check only that emulator's
        ' path, even if it is not ticked.
        For Each modsPath In If(sender Is mnuNewCheats, targetPaths(), {If(sender Is mnuAllYuzu, YuzuModsPath, RyujinxModsPath)}.ToList)
            installed.AddRange(installedCheats(modsPath).Select(Function(cheat) cheat.Key))
        Next
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' With New cheats, an installed row gives True Xor True = False, so only the rows not
            ' yet installed are ticked; with the All items the Xor is with False, so the installed
            ' rows are ticked.
            row.Cells("chk").Value = installed.Contains(CStr(row.Cells("Name").Value)) Xor sender Is mnuNewCheats
        Next
    End Sub

    ''' <summary>
    ''' The mods paths of the ticked emulators that have one.
    ''' </summary>
    Private Function targetPaths() As List(Of String)
        Dim paths As New List(Of String)
        ' A mods path that is Nothing counts as equal to "" in Visual Basic, so an unset path is
        ' also skipped.
        If chkInstallYuzu.Checked And YuzuModsPath <> "" Then paths.Add(YuzuModsPath)
        If chkInstallRyujinx.Checked And RyujinxModsPath <> "" Then paths.Add(RyujinxModsPath)
        Return paths
    End Function

    ''' <summary>
    ''' The cheats installed for the title and build in every mod folder of one emulator.
    ''' </summary>
    Private Function installedCheats(modsPath As String) As List(Of KeyValuePair(Of String, String))
        Dim cheats As New List(Of KeyValuePair(Of String, String))
        For Each modFolder In titleModFolders(modsPath)
            ' Uses the build id in txtBuildId, not the one from the last search.
            If File.Exists(modFolder & "\cheats\" & txtBuildId.Text & ".txt") Then
                cheats.AddRange(readCheats(File.ReadAllText(modFolder & "\cheats\" & txtBuildId.Text & ".txt")))
            End If
        Next
        Return cheats
    End Function

    ''' <summary>
    ''' The mod folders of the title in txtTitleId under one emulator's mods path; none when it has no folder there.
    ''' </summary>
    Private Function titleModFolders(modsPath As String) As String()
        If Not Directory.Exists(modsPath & "\" & txtTitleId.Text) Then Return {}
        Return Directory.GetDirectories(modsPath & "\" & txtTitleId.Text)
    End Function

    ''' <summary>
    ''' Together: the ticked rows in one file of the mod folder "Cheats". Separately: a mod folder for each.
    ''' </summary>
    Private Sub btnInstallTogether_Click(sender As Object, e As EventArgs) Handles btnInstallTogether.Click, btnInstallSeparately.Click
        Dim cheatFiles As New Dictionary(Of String, String)
        Dim installed As Integer = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            If CBool(row.Cells("chk").Value) Then
                ' Together puts every ticked row in the one mod folder "Cheats"; Separately names
                ' the folder after the cheat, so rows with the same name share one file.
                Dim modFolder As String = If(sender Is btnInstallTogether, "Cheats", CStr(row.Cells("Name").Value))
                If Not cheatFiles.ContainsKey(modFolder) Then cheatFiles.Add(modFolder, "")
                ' A row "Inf HP" with code "0400 01" adds "[Inf HP]" CRLF "0400 01" CRLF, the same
                ' layout readCheats reads back.
                cheatFiles(modFolder) &= "[" & CStr(row.Cells("Name").Value) & "]" & vbCrLf & CStr(row.Cells("Code").Value) & vbCrLf
                installed += 1
            End If
        Next
        For Each modsPath In targetPaths()
            For Each cheatFile In cheatFiles
                ' CreateDirectory does nothing when the folder exists, and WriteAllText replaces
                ' any build file already there.
                Directory.CreateDirectory(modsPath & "\" & txtTitleId.Text & "\" & cheatFile.Key & "\cheats")
                File.WriteAllText(modsPath & "\" & txtTitleId.Text & "\" & cheatFile.Key & "\cheats\" & txtBuildId.Text & ".txt", cheatFile.Value)
            Next
        Next
        lblDownloadStatus.Text = installed & " cheats installed."
    End Sub

    Private Sub chkInstallYuzu_CheckedChanged(sender As Object, e As EventArgs) Handles chkInstallYuzu.CheckedChanged, chkInstallRyujinx.CheckedChanged
        ' Each box saves only its own key: Form1_Load sets them one after the other from the file.
        iniSettings.SetKeyValue("WhereToInstall", If(sender Is chkInstallYuzu, "Yuzu", "Ryujinx"), DirectCast(sender, CheckBox).Checked.ToString)
        iniSettings.Save(settingsFile)
    End Sub

    Private Sub btnLoadExistingCheats_Click(sender As Object, e As EventArgs) Handles btnLoadExistingCheats.Click
        For Each modsPath In targetPaths()
            For Each cheat In installedCheats(modsPath)
                addCheatRow(cheat.Key, cheat.Value)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Only the cheats folders inside each mod folder of the title are deleted; the mod folders
    ''' stay, and the list is emptied.
    ''' </summary>
    Private Sub btnClearAllTitleCheats_Click(sender As Object, e As EventArgs) Handles btnClearAllTitleCheats.Click
        If MessageBox.Show("Delete all cheats of " & txtTitleId.Text & " in the ticked emulators?", "Clear all title cheats", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            For Each modsPath In targetPaths()
                For Each modFolder In titleModFolders(modsPath)
                    If Directory.Exists(modFolder & "\cheats") Then Directory.Delete(modFolder & "\cheats", True)
                Next
            Next
            DataGridView1.Rows.Clear()
        End If
    End Sub

    Private Sub btnReloadMyCheats_Click(sender As Object, e As EventArgs) Handles btnReloadMyCheats.Click
        ' The tree is rebuilt from disk each time, so it shows installs and deletions made since
        ' the last reload.
        tvMyCheats.Nodes.Clear()
        addEmulatorNode("Yuzu", YuzuModsPath)
        addEmulatorNode("Ryujinx", RyujinxModsPath)
        tvMyCheats.ExpandAll()
    End Sub

    ''' <summary>
    ''' Emulator, then title id and name, mod folder and build file; each node below the emulator has
    ''' its folder or file as Tag.
    ''' </summary>
    Private Sub addEmulatorNode(emulator As String, modsPath As String)
        Dim emulatorNode As TreeNode = tvMyCheats.Nodes.Add(emulator)
        ' The emulator node is added before the check, so both emulators appear even without a
        ' mods folder.
        If Not Directory.Exists(modsPath) Then Exit Sub
        For Each titleFolder In Directory.GetDirectories(modsPath)
            ' The name is empty when the title id is not in the titles table.
            Dim titleNode As TreeNode = emulatorNode.Nodes.Add(Path.GetFileName(titleFolder) & " - " & titleName(Path.GetFileName(titleFolder)))
            titleNode.Tag = titleFolder
            ' Only mod folders that contain a cheats folder are shown.
            For Each modFolder In Directory.GetDirectories(titleFolder).Where(Function(folder) Directory.Exists(folder & "\cheats"))
                Dim modNode As TreeNode = titleNode.Nodes.Add(Path.GetFileName(modFolder))
                modNode.Tag = modFolder
                For Each buildFile In Directory.GetFiles(modFolder & "\cheats", "*.txt")
                    modNode.Nodes.Add(Path.GetFileName(buildFile)).Tag = buildFile
                Next
            Next
        Next
    End Sub

    Private Sub btnRemoveSelected_Click(sender As Object, e As EventArgs) Handles btnRemoveSelected.Click
        ' Emulator nodes have no Tag, so a whole mods root can't be deleted from here.
        If tvMyCheats.SelectedNode Is Nothing OrElse tvMyCheats.SelectedNode.Tag Is Nothing Then Exit Sub
        Dim target As String = CStr(tvMyCheats.SelectedNode.Tag)
        If MessageBox.Show("Delete " & target & "?", "Remove selected", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' The Tag is a folder for title and mod nodes and a file for build nodes, so the kind
            ' is checked before deleting.
            If Directory.Exists(target) Then
                Directory.Delete(target, True)
            Else
                File.Delete(target)
            End If
            btnReloadMyCheats_Click(sender, e)
        End If
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        Using settings As New Form2
            settings.ShowDialog(Me)
        End Using
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBox.Show(My.Application.Info.Title & " v" & Application.ProductVersion, "About")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click
        lbTitleResults.Visible = False
    End Sub

    Private Sub txtSearchDB_TextChanged(sender As Object, e As EventArgs) Handles txtSearchDB.TextChanged
        ' Shows the titles whose name contains the typed text; quotes are doubled so the filter
        ' expression stays valid.
        titlesDBBinding.Filter = "Name LIKE '%" & txtSearchDB.Text.Replace("'", "''") & "%'"
    End Sub

    Private Sub txtTitle_KeyUp(sender As Object, e As KeyEventArgs) Handles txtTitle.KeyUp
        lbTitleResults.Items.Clear()
        For Each title In titlesDBTable.Select("Name LIKE '%" & txtTitle.Text.Replace("'", "''") & "%'")
            lbTitleResults.Items.Add(title("Name"))
        Next
        ' The suggestion list is shown only when it has matches.
        lbTitleResults.Visible = lbTitleResults.Items.Count > 0
        lbTitleResults.BringToFront()
    End Sub

    Private Sub lbTitleResults_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbTitleResults.SelectedIndexChanged
        ' Guards the case when the list is cleared or has no selected item.
        If lbTitleResults.SelectedIndex < 0 Then Exit Sub
        ' Takes the first row with exactly this name, so for duplicate names the first row's id is
        ' used.
        txtTitleId.Text = CStr(titlesDBTable.Select("Name = '" & CStr(lbTitleResults.SelectedItem).Replace("'", "''") & "'")(0)("ID"))
        lbTitleResults.Visible = False
        checkTitleAndCover()
    End Sub

    ''' <summary>
    ''' The button has the same fore and back colour, so its caption is drawn here in white.
    ''' </summary>
    Private Sub btnSearch_Paint(sender As Object, e As PaintEventArgs) Handles btnSearch.Paint
        TextRenderer.DrawText(e.Graphics, btnSearch.Text, btnSearch.Font, btnSearch.ClientRectangle, Color.White)
    End Sub

    Private Sub GroupBox1_Paint(sender As Object, e As PaintEventArgs) Handles GroupBox1.Paint
        ' The background is cleared first so that the frame and the white caption drawn next are
        ' not painted over the default look.
        e.Graphics.Clear(GroupBox1.BackColor)
        GroupBoxRenderer.DrawGroupBox(e.Graphics, GroupBox1.ClientRectangle, GroupBox1.Text, GroupBox1.Font, Color.White, VisualStyles.GroupBoxState.Normal)
    End Sub

End Class
