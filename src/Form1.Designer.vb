Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyTabControl1 = New myTabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lbTitleResults = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitleId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBuildId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbProviders = New myComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.btnImportSelected = New System.Windows.Forms.Button()
        Me.lblDownloadStatus = New System.Windows.Forms.Label()
        Me.lblPreviewCover = New System.Windows.Forms.Label()
        Me.picTitleImage = New System.Windows.Forms.PictureBox()
        Me.lblSelectBuild = New System.Windows.Forms.Label()
        Me.lvBuildIdFound = New System.Windows.Forms.ListView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.txtSearchDB = New System.Windows.Forms.TextBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnSelectAllList = New System.Windows.Forms.Button()
        Me.btnSelectNoneList = New System.Windows.Forms.Button()
        Me.btnLoadExistingCheats = New System.Windows.Forms.Button()
        Me.btnClearAllTitleCheats = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkInstallYuzu = New System.Windows.Forms.CheckBox()
        Me.chkInstallRyujinx = New System.Windows.Forms.CheckBox()
        Me.btnInstallTogether = New System.Windows.Forms.Button()
        Me.btnInstallSeparately = New System.Windows.Forms.Button()
        Me.tvMyCheats = New System.Windows.Forms.TreeView()
        Me.btnReloadMyCheats = New System.Windows.Forms.Button()
        Me.btnRemoveSelected = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmsSelectAll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewCheats = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllYuzu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllRyujinx = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.MenuStrip1.ForeColor = System.Drawing.Color.White
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Text = "Settings"
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Text = "About"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'MyTabControl1
        '
        Me.MyTabControl1.Controls.Add(Me.TabPage3)
        Me.MyTabControl1.Controls.Add(Me.TabPage4)
        Me.MyTabControl1.Controls.Add(Me.TabPage5)
        Me.MyTabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.MyTabControl1.Location = New System.Drawing.Point(0, 27)
        Me.MyTabControl1.Size = New System.Drawing.Size(1100, 573)
        Me.MyTabControl1.Name = "MyTabControl1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lbTitleResults)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtTitle)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.txtTitleId)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.txtBuildId)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.cbProviders)
        Me.TabPage3.Controls.Add(Me.btnSearch)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.btnSelectAll)
        Me.TabPage3.Controls.Add(Me.btnSelectNone)
        Me.TabPage3.Controls.Add(Me.btnImportSelected)
        Me.TabPage3.Controls.Add(Me.lblDownloadStatus)
        Me.TabPage3.Controls.Add(Me.lblPreviewCover)
        Me.TabPage3.Controls.Add(Me.picTitleImage)
        Me.TabPage3.Controls.Add(Me.lblSelectBuild)
        Me.TabPage3.Controls.Add(Me.lvBuildIdFound)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(49, 54, 59)
        Me.TabPage3.Text = "Search cheats"
        Me.TabPage3.Name = "TabPage3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView1)
        Me.TabPage4.Controls.Add(Me.btnSelectAllList)
        Me.TabPage4.Controls.Add(Me.btnSelectNoneList)
        Me.TabPage4.Controls.Add(Me.btnLoadExistingCheats)
        Me.TabPage4.Controls.Add(Me.btnClearAllTitleCheats)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.btnInstallTogether)
        Me.TabPage4.Controls.Add(Me.btnInstallSeparately)
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(49, 54, 59)
        Me.TabPage4.Text = "Cheats list"
        Me.TabPage4.Name = "TabPage4"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tvMyCheats)
        Me.TabPage5.Controls.Add(Me.btnReloadMyCheats)
        Me.TabPage5.Controls.Add(Me.btnRemoveSelected)
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(49, 54, 59)
        Me.TabPage5.Text = "My cheats"
        Me.TabPage5.Name = "TabPage5"
        '
        'lbTitleResults
        '
        Me.lbTitleResults.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.lbTitleResults.ForeColor = System.Drawing.Color.White
        Me.lbTitleResults.Size = New System.Drawing.Size(420, 124)
        Me.lbTitleResults.Visible = False
        Me.lbTitleResults.Name = "lbTitleResults"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 12)
        Me.Label4.Text = "Title:"
        Me.Label4.Name = "Label4"
        '
        'txtTitle
        '
        Me.txtTitle.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.txtTitle.ForeColor = System.Drawing.Color.White
        Me.txtTitle.Location = New System.Drawing.Point(80, 9)
        Me.txtTitle.Size = New System.Drawing.Size(420, 23)
        Me.txtTitle.Name = "txtTitle"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 41)
        Me.Label1.Text = "Title ID:"
        Me.Label1.Name = "Label1"
        '
        'txtTitleId
        '
        Me.txtTitleId.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.txtTitleId.ForeColor = System.Drawing.Color.White
        Me.txtTitleId.Location = New System.Drawing.Point(80, 38)
        Me.txtTitleId.Size = New System.Drawing.Size(170, 23)
        Me.txtTitleId.Name = "txtTitleId"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(265, 41)
        Me.Label2.Text = "Build ID:"
        Me.Label2.Name = "Label2"
        '
        'txtBuildId
        '
        Me.txtBuildId.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.txtBuildId.ForeColor = System.Drawing.Color.White
        Me.txtBuildId.Location = New System.Drawing.Point(330, 38)
        Me.txtBuildId.Size = New System.Drawing.Size(170, 23)
        Me.txtBuildId.Name = "txtBuildId"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Text = "Provider:"
        Me.Label3.Name = "Label3"
        '
        'cbProviders
        '
        Me.cbProviders.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.cbProviders.ForeColor = System.Drawing.Color.White
        Me.cbProviders.Location = New System.Drawing.Point(80, 67)
        Me.cbProviders.Size = New System.Drawing.Size(300, 23)
        Me.cbProviders.Name = "cbProviders"
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.ForeColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.btnSearch.Location = New System.Drawing.Point(390, 66)
        Me.btnSearch.Size = New System.Drawing.Size(110, 25)
        Me.btnSearch.Text = "Search"
        Me.btnSearch.Name = "btnSearch"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 98)
        Me.Label9.Text = "Cheats found:"
        Me.Label9.Name = "Label9"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(8, 118)
        Me.Panel1.Size = New System.Drawing.Size(492, 360)
        Me.Panel1.Name = "Panel1"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 484)
        Me.btnSelectAll.Size = New System.Drawing.Size(100, 27)
        Me.btnSelectAll.Text = "Select all"
        Me.btnSelectAll.Name = "btnSelectAll"
        '
        'btnSelectNone
        '
        Me.btnSelectNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNone.Location = New System.Drawing.Point(114, 484)
        Me.btnSelectNone.Size = New System.Drawing.Size(100, 27)
        Me.btnSelectNone.Text = "Select none"
        Me.btnSelectNone.Name = "btnSelectNone"
        '
        'btnImportSelected
        '
        Me.btnImportSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportSelected.Location = New System.Drawing.Point(380, 484)
        Me.btnImportSelected.Size = New System.Drawing.Size(120, 27)
        Me.btnImportSelected.Text = "Import selected"
        Me.btnImportSelected.Name = "btnImportSelected"
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.AutoSize = True
        Me.lblDownloadStatus.Location = New System.Drawing.Point(8, 518)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        '
        'lblPreviewCover
        '
        Me.lblPreviewCover.AutoSize = True
        Me.lblPreviewCover.Location = New System.Drawing.Point(610, 130)
        Me.lblPreviewCover.Text = "No cover"
        Me.lblPreviewCover.Name = "lblPreviewCover"
        '
        'picTitleImage
        '
        Me.picTitleImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picTitleImage.Location = New System.Drawing.Point(515, 9)
        Me.picTitleImage.Size = New System.Drawing.Size(256, 256)
        Me.picTitleImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitleImage.Name = "picTitleImage"
        '
        'lblSelectBuild
        '
        Me.lblSelectBuild.AutoSize = True
        Me.lblSelectBuild.Location = New System.Drawing.Point(515, 275)
        Me.lblSelectBuild.Text = "Builds found:"
        Me.lblSelectBuild.Name = "lblSelectBuild"
        '
        'lvBuildIdFound
        '
        Me.lvBuildIdFound.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.lvBuildIdFound.ForeColor = System.Drawing.Color.White
        Me.lvBuildIdFound.Location = New System.Drawing.Point(515, 295)
        Me.lvBuildIdFound.Size = New System.Drawing.Size(256, 183)
        Me.lvBuildIdFound.View = System.Windows.Forms.View.List
        Me.lvBuildIdFound.Name = "lvBuildIdFound"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblSearch)
        Me.Panel2.Controls.Add(Me.txtSearchDB)
        Me.Panel2.Controls.Add(Me.DataGridView2)
        Me.Panel2.Location = New System.Drawing.Point(785, 9)
        Me.Panel2.Size = New System.Drawing.Size(300, 502)
        Me.Panel2.Name = "Panel2"
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Location = New System.Drawing.Point(0, 3)
        Me.lblSearch.Text = "Search titles:"
        Me.lblSearch.Name = "lblSearch"
        '
        'txtSearchDB
        '
        Me.txtSearchDB.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.txtSearchDB.ForeColor = System.Drawing.Color.White
        Me.txtSearchDB.Location = New System.Drawing.Point(90, 0)
        Me.txtSearchDB.Size = New System.Drawing.Size(210, 23)
        Me.txtSearchDB.Name = "txtSearchDB"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.DataGridView2.ForeColor = System.Drawing.Color.Black
        Me.DataGridView2.Location = New System.Drawing.Point(0, 29)
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(300, 473)
        Me.DataGridView2.Name = "DataGridView2"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.DataGridView1.ContextMenuStrip = Me.cmsSelectAll
        Me.DataGridView1.ForeColor = System.Drawing.Color.Black
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(700, 470)
        Me.DataGridView1.Name = "DataGridView1"
        '
        'btnSelectAllList
        '
        Me.btnSelectAllList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAllList.Location = New System.Drawing.Point(8, 484)
        Me.btnSelectAllList.Size = New System.Drawing.Size(100, 27)
        Me.btnSelectAllList.Text = "Select all"
        Me.btnSelectAllList.Name = "btnSelectAllList"
        '
        'btnSelectNoneList
        '
        Me.btnSelectNoneList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNoneList.Location = New System.Drawing.Point(114, 484)
        Me.btnSelectNoneList.Size = New System.Drawing.Size(100, 27)
        Me.btnSelectNoneList.Text = "Select none"
        Me.btnSelectNoneList.Name = "btnSelectNoneList"
        '
        'btnLoadExistingCheats
        '
        Me.btnLoadExistingCheats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadExistingCheats.Location = New System.Drawing.Point(220, 484)
        Me.btnLoadExistingCheats.Size = New System.Drawing.Size(150, 27)
        Me.btnLoadExistingCheats.Text = "Load existing cheats"
        Me.btnLoadExistingCheats.Name = "btnLoadExistingCheats"
        '
        'btnClearAllTitleCheats
        '
        Me.btnClearAllTitleCheats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearAllTitleCheats.Location = New System.Drawing.Point(376, 484)
        Me.btnClearAllTitleCheats.Size = New System.Drawing.Size(160, 27)
        Me.btnClearAllTitleCheats.Text = "Clear all title cheats"
        Me.btnClearAllTitleCheats.Name = "btnClearAllTitleCheats"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkInstallYuzu)
        Me.GroupBox1.Controls.Add(Me.chkInstallRyujinx)
        Me.GroupBox1.Location = New System.Drawing.Point(720, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(360, 80)
        Me.GroupBox1.Text = "Install to:"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'chkInstallYuzu
        '
        Me.chkInstallYuzu.AutoSize = True
        Me.chkInstallYuzu.Location = New System.Drawing.Point(15, 25)
        Me.chkInstallYuzu.Text = "Yuzu"
        Me.chkInstallYuzu.Name = "chkInstallYuzu"
        '
        'chkInstallRyujinx
        '
        Me.chkInstallRyujinx.AutoSize = True
        Me.chkInstallRyujinx.Location = New System.Drawing.Point(15, 50)
        Me.chkInstallRyujinx.Text = "Ryujinx"
        Me.chkInstallRyujinx.Name = "chkInstallRyujinx"
        '
        'btnInstallTogether
        '
        Me.btnInstallTogether.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInstallTogether.Location = New System.Drawing.Point(720, 96)
        Me.btnInstallTogether.Size = New System.Drawing.Size(360, 30)
        Me.btnInstallTogether.Text = "Install together"
        Me.btnInstallTogether.Name = "btnInstallTogether"
        '
        'btnInstallSeparately
        '
        Me.btnInstallSeparately.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInstallSeparately.Location = New System.Drawing.Point(720, 132)
        Me.btnInstallSeparately.Size = New System.Drawing.Size(360, 30)
        Me.btnInstallSeparately.Text = "Install separately"
        Me.btnInstallSeparately.Name = "btnInstallSeparately"
        '
        'tvMyCheats
        '
        Me.tvMyCheats.BackColor = System.Drawing.Color.FromArgb(35, 38, 41)
        Me.tvMyCheats.ForeColor = System.Drawing.Color.White
        Me.tvMyCheats.Location = New System.Drawing.Point(8, 8)
        Me.tvMyCheats.Size = New System.Drawing.Size(700, 470)
        Me.tvMyCheats.Name = "tvMyCheats"
        '
        'btnReloadMyCheats
        '
        Me.btnReloadMyCheats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReloadMyCheats.Location = New System.Drawing.Point(8, 484)
        Me.btnReloadMyCheats.Size = New System.Drawing.Size(100, 27)
        Me.btnReloadMyCheats.Text = "Reload"
        Me.btnReloadMyCheats.Name = "btnReloadMyCheats"
        '
        'btnRemoveSelected
        '
        Me.btnRemoveSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveSelected.Location = New System.Drawing.Point(114, 484)
        Me.btnRemoveSelected.Size = New System.Drawing.Size(130, 27)
        Me.btnRemoveSelected.Text = "Remove selected"
        Me.btnRemoveSelected.Name = "btnRemoveSelected"
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(990, 606)
        Me.btnClose.Size = New System.Drawing.Size(100, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.Name = "btnClose"
        '
        'cmsSelectAll
        '
        Me.cmsSelectAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll, Me.mnuNewCheats, Me.mnuAllYuzu, Me.mnuAllRyujinx})
        Me.cmsSelectAll.Name = "cmsSelectAll"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Text = "Select all"
        Me.mnuSelectAll.Name = "mnuSelectAll"
        '
        'mnuNewCheats
        '
        Me.mnuNewCheats.Text = "Select new cheats"
        Me.mnuNewCheats.Name = "mnuNewCheats"
        '
        'mnuAllYuzu
        '
        Me.mnuAllYuzu.Text = "Select all installed in Yuzu"
        Me.mnuAllYuzu.Name = "mnuAllYuzu"
        '
        'mnuAllRyujinx
        '
        Me.mnuAllRyujinx.Text = "Select all installed in Ryujinx"
        Me.mnuAllRyujinx.Name = "mnuAllRyujinx"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(49, 54, 59)
        Me.ClientSize = New System.Drawing.Size(1100, 640)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MyTabControl1)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ForeColor = System.Drawing.Color.White
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nintendo Switch Emulator Cheats Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtTitleId As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBuildId As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnSearch As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnSelectNone As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents btnImportSelected As Button
    Friend WithEvents lblDownloadStatus As Label
    Friend WithEvents btnClose As Button
    Friend WithEvents picTitleImage As PictureBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents btnClearAllTitleCheats As Button
    Friend WithEvents btnInstallTogether As Button
    Friend WithEvents btnInstallSeparately As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chkInstallYuzu As CheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnSelectNoneList As Button
    Friend WithEvents btnSelectAllList As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents chkInstallRyujinx As CheckBox
    Friend WithEvents lblSelectBuild As Label
    Friend WithEvents lvBuildIdFound As ListView
    Friend WithEvents Label9 As Label
    Friend WithEvents lbTitleResults As ListBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents txtSearchDB As TextBox
    Friend WithEvents lblSearch As Label
    Friend WithEvents cbProviders As myComboBox
    Friend WithEvents cmsSelectAll As ContextMenuStrip
    Friend WithEvents mnuNewCheats As ToolStripMenuItem
    Friend WithEvents mnuAllYuzu As ToolStripMenuItem
    Friend WithEvents mnuAllRyujinx As ToolStripMenuItem
    Friend WithEvents MyTabControl1 As myTabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents lblPreviewCover As Label
    Friend WithEvents btnLoadExistingCheats As Button
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuSelectAll As ToolStripMenuItem
    Friend WithEvents btnRemoveSelected As Button
    Friend WithEvents tvMyCheats As TreeView
    Friend WithEvents btnReloadMyCheats As Button
End Class
