<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnChangeRyujinxFolder = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRyujinxModsPath = New System.Windows.Forms.TextBox()
        Me.txtYuzuModsPath = New System.Windows.Forms.TextBox()
        Me.btnChangeYuzuFolder = New System.Windows.Forms.Button()
        Me.txtslipsAPIToken = New System.Windows.Forms.TextBox()
        Me.chkUseslipsAPI = New System.Windows.Forms.CheckBox()
        Me.btnUpdateDB = New System.Windows.Forms.Button()
        Me.lblTitlesLoaded = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkCoversCache = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.btnChangeRyujinxFolder)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtRyujinxModsPath)
        Me.GroupBox2.Controls.Add(Me.txtYuzuModsPath)
        Me.GroupBox2.Controls.Add(Me.btnChangeYuzuFolder)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(672, 100)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Emulator mods directory:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(97, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 15)
        Me.Label7.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 15)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Ryujinx mods folder:"
        '
        'btnChangeRyujinxFolder
        '
        Me.btnChangeRyujinxFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeRyujinxFolder.ForeColor = System.Drawing.Color.White
        Me.btnChangeRyujinxFolder.Location = New System.Drawing.Point(559, 58)
        Me.btnChangeRyujinxFolder.Name = "btnChangeRyujinxFolder"
        Me.btnChangeRyujinxFolder.Size = New System.Drawing.Size(87, 27)
        Me.btnChangeRyujinxFolder.TabIndex = 28
        Me.btnChangeRyujinxFolder.Text = "Browse"
        Me.btnChangeRyujinxFolder.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(82, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Yuzu mods folder:"
        '
        'txtRyujinxModsPath
        '
        Me.txtRyujinxModsPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.txtRyujinxModsPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRyujinxModsPath.ForeColor = System.Drawing.Color.White
        Me.txtRyujinxModsPath.Location = New System.Drawing.Point(191, 60)
        Me.txtRyujinxModsPath.Name = "txtRyujinxModsPath"
        Me.txtRyujinxModsPath.ReadOnly = True
        Me.txtRyujinxModsPath.Size = New System.Drawing.Size(362, 23)
        Me.txtRyujinxModsPath.TabIndex = 27
        '
        'txtYuzuModsPath
        '
        Me.txtYuzuModsPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.txtYuzuModsPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYuzuModsPath.ForeColor = System.Drawing.Color.White
        Me.txtYuzuModsPath.Location = New System.Drawing.Point(191, 31)
        Me.txtYuzuModsPath.Name = "txtYuzuModsPath"
        Me.txtYuzuModsPath.ReadOnly = True
        Me.txtYuzuModsPath.Size = New System.Drawing.Size(362, 23)
        Me.txtYuzuModsPath.TabIndex = 11
        '
        'btnChangeYuzuFolder
        '
        Me.btnChangeYuzuFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeYuzuFolder.ForeColor = System.Drawing.Color.White
        Me.btnChangeYuzuFolder.Location = New System.Drawing.Point(559, 29)
        Me.btnChangeYuzuFolder.Name = "btnChangeYuzuFolder"
        Me.btnChangeYuzuFolder.Size = New System.Drawing.Size(87, 27)
        Me.btnChangeYuzuFolder.TabIndex = 18
        Me.btnChangeYuzuFolder.Text = "Browse"
        Me.btnChangeYuzuFolder.UseVisualStyleBackColor = False
        '
        'txtslipsAPIToken
        '
        Me.txtslipsAPIToken.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.txtslipsAPIToken.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtslipsAPIToken.ForeColor = System.Drawing.Color.White
        Me.txtslipsAPIToken.Location = New System.Drawing.Point(191, 43)
        Me.txtslipsAPIToken.MaxLength = 200
        Me.txtslipsAPIToken.Name = "txtslipsAPIToken"
        Me.txtslipsAPIToken.Size = New System.Drawing.Size(272, 23)
        Me.txtslipsAPIToken.TabIndex = 6
        Me.txtslipsAPIToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkUseslipsAPI
        '
        Me.chkUseslipsAPI.AutoSize = True
        Me.chkUseslipsAPI.Location = New System.Drawing.Point(25, 46)
        Me.chkUseslipsAPI.Name = "chkUseslipsAPI"
        Me.chkUseslipsAPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseslipsAPI.Size = New System.Drawing.Size(160, 19)
        Me.chkUseslipsAPI.TabIndex = 16
        Me.chkUseslipsAPI.Text = ":Use Cheatslips API Token"
        Me.chkUseslipsAPI.UseVisualStyleBackColor = True
        '
        'btnUpdateDB
        '
        Me.btnUpdateDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.btnUpdateDB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpdateDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.btnUpdateDB.Location = New System.Drawing.Point(191, 31)
        Me.btnUpdateDB.Name = "btnUpdateDB"
        Me.btnUpdateDB.Size = New System.Drawing.Size(273, 32)
        Me.btnUpdateDB.TabIndex = 12
        Me.btnUpdateDB.Text = "Update Titles DB"
        Me.btnUpdateDB.UseVisualStyleBackColor = False
        '
        'lblTitlesLoaded
        '
        Me.lblTitlesLoaded.AutoSize = True
        Me.lblTitlesLoaded.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblTitlesLoaded.Location = New System.Drawing.Point(470, 38)
        Me.lblTitlesLoaded.Name = "lblTitlesLoaded"
        Me.lblTitlesLoaded.Size = New System.Drawing.Size(98, 17)
        Me.lblTitlesLoaded.TabIndex = 13
        Me.lblTitlesLoaded.Text = "0 Titles loaded."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtslipsAPIToken)
        Me.GroupBox1.Controls.Add(Me.chkUseslipsAPI)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 236)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 85)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Providers:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.chkCoversCache)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.btnUpdateDB)
        Me.GroupBox3.Controls.Add(Me.lblTitlesLoaded)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 118)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Update Database from tinfoil.io:"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(593, 331)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(91, 29)
        Me.btnClose.TabIndex = 33
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(499, 331)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(91, 29)
        Me.btnSave.TabIndex = 34
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'chkCoversCache
        '
        Me.chkCoversCache.AutoSize = True
        Me.chkCoversCache.Location = New System.Drawing.Point(40, 78)
        Me.chkCoversCache.Name = "chkCoversCache"
        Me.chkCoversCache.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkCoversCache.Size = New System.Drawing.Size(148, 19)
        Me.chkCoversCache.TabIndex = 15
        Me.chkCoversCache.Text = ":Use Title Covers Cache"
        Me.chkCoversCache.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(188, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(238, 15)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "(Stores downloaded covers on cache folder)"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(698, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents btnChangeRyujinxFolder As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtRyujinxModsPath As TextBox
    Friend WithEvents txtYuzuModsPath As TextBox
    Friend WithEvents btnChangeYuzuFolder As Button
    Friend WithEvents txtslipsAPIToken As TextBox
    Friend WithEvents chkUseslipsAPI As CheckBox
    Friend WithEvents btnUpdateDB As Button
    Friend WithEvents lblTitlesLoaded As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnClose As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Label2 As Label
    Friend WithEvents chkCoversCache As CheckBox
End Class
