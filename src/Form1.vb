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

    Public iniSettings As New IniFile
    Public settingsFile As String = Application.StartupPath + "\Settings.ini"
    Private appData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    Private providers As New Dictionary(Of String, String)
    Public titlesDBTable As New DataTable
    Public titlesDBBinding As New BindingSource
    Public selectedCheats As Dictionary(Of String, String)
    Private WithEvents CheatDownloader As New WebClient
    Private WithEvents wcrar As New WebClient
    Private totalCheats As Integer
    Private currentProvider As String = ""
    Private currentTitleId As String = ""
    Private currentBuildId As String = ""
    Private CheatExplorerMenuNode As TreeNode ' The node in tvExplorer being right-clicked
    Public YuzuModsPath As String
    Public RyujinxModsPath As String
    Public cheatslipsAPIToken As String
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
    Friend WithEvents RiyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents bwExtract As System.ComponentModel.BackgroundWorker

    Private Declare Ansi Function HideCaret Lib "user32.dll" (ByVal hwnd As Integer) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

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
                ' A missing or empty key leaves the flag False. Any text that CBool cannot read as
                ' a Boolean or a number throws InvalidCastException.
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
                ' Unlike the provider and cover flags, the install targets default to checked when
                ' the key is absent.
                If .GetKeyValue("WhereToInstall", "Ryujinx") <> "" Then
                    chkInstallRyujinx.Checked = CBool(.GetKeyValue("WhereToInstall", "Ryujinx"))
                Else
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

        ' The yuzu config is read only when no usable saved path exists. A missing key leaves
        ' YuzuModsPath Nothing, and Directory.Exists returns False for that, so the config is read
        ' then too.
        If File.Exists(appData + "\yuzu\config\qt-config.ini") = True And Directory.Exists(YuzuModsPath) = False Then
            SR = My.Computer.FileSystem.OpenTextFileReader(appData + "\yuzu\config\qt-config.ini")
            Dim content = SR.ReadToEnd
            Dim match As Match = Regex.Match(content, "load_directory\=([^S\r\n]+)", RegexOptions.None)
            Dim foundPath As String = ""
            If match.Success Then
                foundPath = match.Groups(1).Value
            End If
            ' Doubled backslashes in the config value are collapsed, e.g. C:\\mods becomes
            ' C:\mods. With no match, the path ends up as an empty string.
            YuzuModsPath = foundPath.Replace("\\", "\")
        End If
        ' The Ryujinx default is used only when the Ryujinx data folder exists and the saved path
        ' does not. The mods\contents folders are created so the path points at a real directory.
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
        ' Each key is both the combo box text and the dictionary key. Adding a duplicate key
        ' throws ArgumentException.
        providers.Add("Tinfoil.io", "")
        providers.Add("Github jdoe Cheats", "SXOS Compiled database, you can use it for others Cheat Engine, 32887 cheats in 2002 titles")
        providers.Add("Github asmith Cheats", "A database of 60FPS cheats, resolution cheats, and general graphics cheats for Nintendo Switch games")
        providers.Add("Github bjones Cheats", "A database of cheats for the Nintendo Switch")
        providers.Add("GBATemp.net mlee Post", "A database of cheats for the Nintendo Switch based on user requests")

        For Each substance In providers
            cbProviders.Items.Add(substance.Key)
        Next

        ' This needs at least one provider in the list, or setting index 0 throws.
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

        ' The checkbox column is added first so it sits at index 0. Code elsewhere can then refer
        ' to it as "chk" or column 0.
        Dim cbo As New DataGridViewCheckBoxColumn
        DataGridView1.Columns.Add(cbo)
        cbo.HeaderText = ""
        cbo.Name = "chk"
        cbo.Width = 40
        ' This width replaces the 40 set on the column just above.
        DataGridView1.Columns(0).Width = 30
        ' With one column already present, this adds two text columns at indexes 1 and 2, named
        ' below as Name and Code.
        DataGridView1.ColumnCount = 3
        DataGridView1.Columns(1).Name = "Name"
        DataGridView1.Columns(1).Width = 170
        DataGridView1.Columns(1).ReadOnly = False
        DataGridView1.Columns(2).Name = "Code"
        DataGridView1.Columns(2).Width = 190
        DataGridView1.Columns(2).ReadOnly = False
        ' Double buffering cuts flicker when these grids and the build list repaint many rows.
        EnableDoubleBuffered(DataGridView1)
        EnableDoubleBuffered(DataGridView2)
        SetDoubleBuffering(lvBuildIdFound, True)
        ' The results list is sized and placed directly under the title box so it reads as a
        ' drop-down of matches.
        lbTitleResults.Width = txtTitle.Width
        lbTitleResults.Location = New Point(txtTitle.Location.X, txtTitle.Location.Y + txtTitle.Height)

    End Sub

    Public Shared Sub SetDoubleBuffering(control As Control, value As Boolean)
        ' DoubleBuffered is protected on Control, so it can only be set from outside through
        ' reflection with NonPublic binding.
        Dim controlProperty As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

        controlProperty.SetValue(control, value, Nothing)
    End Sub

End Class
