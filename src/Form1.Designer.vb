Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Me.ImageList1 = New ImageList(Me.components)
        Me.FolderBrowserDialog1 = New FolderBrowserDialog()
        Me.MenuStrip1 = New MenuStrip()
        Me.SettingsToolStripMenuItem = New ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New ToolStripMenuItem()
        Me.MyTabControl1 = New myTabControl()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.TabPage5 = New TabPage()
        Me.lbTitleResults = New ListBox()
        Me.Label4 = New Label()
        Me.txtTitle = New TextBox()
        Me.Label1 = New Label()
        Me.txtTitleId = New TextBox()
        Me.Label2 = New Label()
        Me.txtBuildId = New TextBox()
        Me.Label3 = New Label()
        Me.cbProviders = New myComboBox()
        Me.btnSearch = New Button()
        Me.Label9 = New Label()
        Me.Panel1 = New Panel()
        Me.btnSelectAll = New Button()
        Me.btnSelectNone = New Button()
        Me.btnImportSelected = New Button()
        Me.lblDownloadStatus = New Label()
        Me.lblPreviewCover = New Label()
        Me.picTitleImage = New PictureBox()
        Me.lblSelectBuild = New Label()
        Me.lvBuildIdFound = New ListView()
        Me.Panel2 = New Panel()
        Me.lblSearch = New Label()
        Me.txtSearchDB = New TextBox()
        Me.DataGridView2 = New DataGridView()
        Me.DataGridView1 = New DataGridView()
        Me.btnSelectAllList = New Button()
        Me.btnSelectNoneList = New Button()
        Me.btnLoadExistingCheats = New Button()
        Me.btnClearAllTitleCheats = New Button()
        Me.GroupBox1 = New GroupBox()
        Me.chkInstallYuzu = New CheckBox()
        Me.chkInstallRyujinx = New CheckBox()
        Me.btnInstallTogether = New Button()
        Me.btnInstallSeparately = New Button()
        Me.tvMyCheats = New TreeView()
        Me.btnReloadMyCheats = New Button()
        Me.btnRemoveSelected = New Button()
        Me.btnClose = New Button()
        Me.cmsSelectAll = New ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New ToolStripMenuItem()
        Me.mnuNewCheats = New ToolStripMenuItem()
        Me.mnuAllYuzu = New ToolStripMenuItem()
        Me.mnuAllRyujinx = New ToolStripMenuItem()
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.BackColor = Color.FromArgb(35, 38, 41)
        Me.MenuStrip1.ForeColor = Color.White
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.SettingsToolStripMenuItem.Text = "Settings"
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.MyTabControl1.Controls.Add(Me.TabPage3)
        Me.MyTabControl1.Controls.Add(Me.TabPage4)
        Me.MyTabControl1.Controls.Add(Me.TabPage5)
        Me.MyTabControl1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.MyTabControl1.Location = New Point(0, 27)
        Me.MyTabControl1.Size = New Size(1100, 573)
        Me.MyTabControl1.Name = "MyTabControl1"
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
        Me.TabPage3.BackColor = Color.FromArgb(49, 54, 59)
        Me.TabPage3.Text = "Search cheats"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage4.Controls.Add(Me.DataGridView1)
        Me.TabPage4.Controls.Add(Me.btnSelectAllList)
        Me.TabPage4.Controls.Add(Me.btnSelectNoneList)
        Me.TabPage4.Controls.Add(Me.btnLoadExistingCheats)
        Me.TabPage4.Controls.Add(Me.btnClearAllTitleCheats)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.btnInstallTogether)
        Me.TabPage4.Controls.Add(Me.btnInstallSeparately)
        Me.TabPage4.BackColor = Color.FromArgb(49, 54, 59)
        Me.TabPage4.Text = "Cheats list"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage5.Controls.Add(Me.tvMyCheats)
        Me.TabPage5.Controls.Add(Me.btnReloadMyCheats)
        Me.TabPage5.Controls.Add(Me.btnRemoveSelected)
        Me.TabPage5.BackColor = Color.FromArgb(49, 54, 59)
        Me.TabPage5.Text = "My cheats"
        Me.TabPage5.Name = "TabPage5"
        Me.lbTitleResults.BackColor = Color.FromArgb(35, 38, 41)
        Me.lbTitleResults.ForeColor = Color.White
        Me.lbTitleResults.Size = New Size(420, 124)
        Me.lbTitleResults.Visible = False
        Me.lbTitleResults.Name = "lbTitleResults"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(8, 12)
        Me.Label4.Text = "Title:"
        Me.Label4.Name = "Label4"
        Me.txtTitle.BackColor = Color.FromArgb(35, 38, 41)
        Me.txtTitle.ForeColor = Color.White
        Me.txtTitle.Location = New Point(80, 9)
        Me.txtTitle.Size = New Size(420, 23)
        Me.txtTitle.Name = "txtTitle"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(8, 41)
        Me.Label1.Text = "Title ID:"
        Me.Label1.Name = "Label1"
        Me.txtTitleId.BackColor = Color.FromArgb(35, 38, 41)
        Me.txtTitleId.ForeColor = Color.White
        Me.txtTitleId.Location = New Point(80, 38)
        Me.txtTitleId.Size = New Size(170, 23)
        Me.txtTitleId.Name = "txtTitleId"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(265, 41)
        Me.Label2.Text = "Build ID:"
        Me.Label2.Name = "Label2"
        Me.txtBuildId.BackColor = Color.FromArgb(35, 38, 41)
        Me.txtBuildId.ForeColor = Color.White
        Me.txtBuildId.Location = New Point(330, 38)
        Me.txtBuildId.Size = New Size(170, 23)
        Me.txtBuildId.Name = "txtBuildId"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(8, 70)
        Me.Label3.Text = "Provider:"
        Me.Label3.Name = "Label3"
        Me.cbProviders.BackColor = Color.FromArgb(35, 38, 41)
        Me.cbProviders.ForeColor = Color.White
        Me.cbProviders.Location = New Point(80, 67)
        Me.cbProviders.Size = New Size(300, 23)
        Me.cbProviders.Name = "cbProviders"
        Me.btnSearch.BackColor = Color.FromArgb(35, 38, 41)
        Me.btnSearch.FlatStyle = FlatStyle.Popup
        Me.btnSearch.ForeColor = Color.FromArgb(35, 38, 41)
        Me.btnSearch.Location = New Point(390, 66)
        Me.btnSearch.Size = New Size(110, 25)
        Me.btnSearch.Text = "Search"
        Me.btnSearch.Name = "btnSearch"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New Point(8, 98)
        Me.Label9.Text = "Cheats found:"
        Me.Label9.Name = "Label9"
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = BorderStyle.FixedSingle
        Me.Panel1.Location = New Point(8, 118)
        Me.Panel1.Size = New Size(492, 360)
        Me.Panel1.Name = "Panel1"
        Me.btnSelectAll.FlatStyle = FlatStyle.Flat
        Me.btnSelectAll.Location = New Point(8, 484)
        Me.btnSelectAll.Size = New Size(100, 27)
        Me.btnSelectAll.Text = "Select all"
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectNone.FlatStyle = FlatStyle.Flat
        Me.btnSelectNone.Location = New Point(114, 484)
        Me.btnSelectNone.Size = New Size(100, 27)
        Me.btnSelectNone.Text = "Select none"
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnImportSelected.FlatStyle = FlatStyle.Flat
        Me.btnImportSelected.Location = New Point(380, 484)
        Me.btnImportSelected.Size = New Size(120, 27)
        Me.btnImportSelected.Text = "Import selected"
        Me.btnImportSelected.Name = "btnImportSelected"
        Me.lblDownloadStatus.AutoSize = True
        Me.lblDownloadStatus.Location = New Point(8, 518)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblPreviewCover.AutoSize = True
        Me.lblPreviewCover.Location = New Point(610, 130)
        Me.lblPreviewCover.Text = "No cover"
        Me.lblPreviewCover.Name = "lblPreviewCover"
        Me.picTitleImage.BorderStyle = BorderStyle.FixedSingle
        Me.picTitleImage.Location = New Point(515, 9)
        Me.picTitleImage.Size = New Size(256, 256)
        Me.picTitleImage.SizeMode = PictureBoxSizeMode.Zoom
        Me.picTitleImage.Name = "picTitleImage"
        Me.lblSelectBuild.AutoSize = True
        Me.lblSelectBuild.Location = New Point(515, 275)
        Me.lblSelectBuild.Text = "Builds found:"
        Me.lblSelectBuild.Name = "lblSelectBuild"
        Me.lvBuildIdFound.BackColor = Color.FromArgb(35, 38, 41)
        Me.lvBuildIdFound.ForeColor = Color.White
        Me.lvBuildIdFound.Location = New Point(515, 295)
        Me.lvBuildIdFound.Size = New Size(256, 183)
        Me.lvBuildIdFound.View = View.List
        Me.lvBuildIdFound.Name = "lvBuildIdFound"
        Me.Panel2.Controls.Add(Me.lblSearch)
        Me.Panel2.Controls.Add(Me.txtSearchDB)
        Me.Panel2.Controls.Add(Me.DataGridView2)
        Me.Panel2.Location = New Point(785, 9)
        Me.Panel2.Size = New Size(300, 502)
        Me.Panel2.Name = "Panel2"
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Location = New Point(0, 3)
        Me.lblSearch.Text = "Search titles:"
        Me.lblSearch.Name = "lblSearch"
        Me.txtSearchDB.BackColor = Color.FromArgb(35, 38, 41)
        Me.txtSearchDB.ForeColor = Color.White
        Me.txtSearchDB.Location = New Point(90, 0)
        Me.txtSearchDB.Size = New Size(210, 23)
        Me.txtSearchDB.Name = "txtSearchDB"
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.BackgroundColor = Color.FromArgb(35, 38, 41)
        Me.DataGridView2.ForeColor = Color.Black
        Me.DataGridView2.Location = New Point(0, 29)
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New Size(300, 473)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.BackgroundColor = Color.FromArgb(35, 38, 41)
        Me.DataGridView1.ContextMenuStrip = Me.cmsSelectAll
        Me.DataGridView1.ForeColor = Color.Black
        Me.DataGridView1.Location = New Point(8, 8)
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New Size(700, 470)
        Me.DataGridView1.Name = "DataGridView1"
        Me.btnSelectAllList.FlatStyle = FlatStyle.Flat
        Me.btnSelectAllList.Location = New Point(8, 484)
        Me.btnSelectAllList.Size = New Size(100, 27)
        Me.btnSelectAllList.Text = "Select all"
        Me.btnSelectAllList.Name = "btnSelectAllList"
        Me.btnSelectNoneList.FlatStyle = FlatStyle.Flat
        Me.btnSelectNoneList.Location = New Point(114, 484)
        Me.btnSelectNoneList.Size = New Size(100, 27)
        Me.btnSelectNoneList.Text = "Select none"
        Me.btnSelectNoneList.Name = "btnSelectNoneList"
        Me.btnLoadExistingCheats.FlatStyle = FlatStyle.Flat
        Me.btnLoadExistingCheats.Location = New Point(220, 484)
        Me.btnLoadExistingCheats.Size = New Size(150, 27)
        Me.btnLoadExistingCheats.Text = "Load existing cheats"
        Me.btnLoadExistingCheats.Name = "btnLoadExistingCheats"
        Me.btnClearAllTitleCheats.FlatStyle = FlatStyle.Flat
        Me.btnClearAllTitleCheats.Location = New Point(376, 484)
        Me.btnClearAllTitleCheats.Size = New Size(160, 27)
        Me.btnClearAllTitleCheats.Text = "Clear all title cheats"
        Me.btnClearAllTitleCheats.Name = "btnClearAllTitleCheats"
        Me.GroupBox1.Controls.Add(Me.chkInstallYuzu)
        Me.GroupBox1.Controls.Add(Me.chkInstallRyujinx)
        Me.GroupBox1.Location = New Point(720, 8)
        Me.GroupBox1.Size = New Size(360, 80)
        Me.GroupBox1.Text = "Install to:"
        Me.GroupBox1.Name = "GroupBox1"
        Me.chkInstallYuzu.AutoSize = True
        Me.chkInstallYuzu.Location = New Point(15, 25)
        Me.chkInstallYuzu.Text = "Yuzu"
        Me.chkInstallYuzu.Name = "chkInstallYuzu"
        Me.chkInstallRyujinx.AutoSize = True
        Me.chkInstallRyujinx.Location = New Point(15, 50)
        Me.chkInstallRyujinx.Text = "Ryujinx"
        Me.chkInstallRyujinx.Name = "chkInstallRyujinx"
        Me.btnInstallTogether.FlatStyle = FlatStyle.Flat
        Me.btnInstallTogether.Location = New Point(720, 96)
        Me.btnInstallTogether.Size = New Size(360, 30)
        Me.btnInstallTogether.Text = "Install together"
        Me.btnInstallTogether.Name = "btnInstallTogether"
        Me.btnInstallSeparately.FlatStyle = FlatStyle.Flat
        Me.btnInstallSeparately.Location = New Point(720, 132)
        Me.btnInstallSeparately.Size = New Size(360, 30)
        Me.btnInstallSeparately.Text = "Install separately"
        Me.btnInstallSeparately.Name = "btnInstallSeparately"
        Me.tvMyCheats.BackColor = Color.FromArgb(35, 38, 41)
        Me.tvMyCheats.ForeColor = Color.White
        Me.tvMyCheats.Location = New Point(8, 8)
        Me.tvMyCheats.Size = New Size(700, 470)
        Me.tvMyCheats.Name = "tvMyCheats"
        Me.btnReloadMyCheats.FlatStyle = FlatStyle.Flat
        Me.btnReloadMyCheats.Location = New Point(8, 484)
        Me.btnReloadMyCheats.Size = New Size(100, 27)
        Me.btnReloadMyCheats.Text = "Reload"
        Me.btnReloadMyCheats.Name = "btnReloadMyCheats"
        Me.btnRemoveSelected.FlatStyle = FlatStyle.Flat
        Me.btnRemoveSelected.Location = New Point(114, 484)
        Me.btnRemoveSelected.Size = New Size(130, 27)
        Me.btnRemoveSelected.Text = "Remove selected"
        Me.btnRemoveSelected.Name = "btnRemoveSelected"
        Me.btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.btnClose.FlatStyle = FlatStyle.Flat
        Me.btnClose.Location = New Point(990, 606)
        Me.btnClose.Size = New Size(100, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.Name = "btnClose"
        Me.cmsSelectAll.Items.AddRange(New ToolStripItem() {Me.mnuSelectAll, Me.mnuNewCheats, Me.mnuAllYuzu, Me.mnuAllRyujinx})
        Me.cmsSelectAll.Name = "cmsSelectAll"
        Me.mnuSelectAll.Text = "Select all"
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuNewCheats.Text = "Select new cheats"
        Me.mnuNewCheats.Name = "mnuNewCheats"
        Me.mnuAllYuzu.Text = "Select all installed in Yuzu"
        Me.mnuAllYuzu.Name = "mnuAllYuzu"
        Me.mnuAllRyujinx.Text = "Select all installed in Ryujinx"
        Me.mnuAllRyujinx.Name = "mnuAllRyujinx"
        Me.AutoScaleDimensions = New SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.FromArgb(49, 54, 59)
        Me.ClientSize = New Size(1100, 640)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MyTabControl1)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New Font("Segoe UI", 9.0!)
        Me.ForeColor = Color.White
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = FormStartPosition.CenterScreen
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
