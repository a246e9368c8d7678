<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IGrabForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IGrabForm))
        Me.SearchMusicButton = New System.Windows.Forms.Button
        Me.SearchingMusicLabel = New System.Windows.Forms.Label
        Me.SongsDataView = New System.Windows.Forms.DataGridView
        Me.TitleKolom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ArtistKolom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FilenameKolom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabsTabControl = New System.Windows.Forms.TabControl
        Me.MusicTabPage = New System.Windows.Forms.TabPage
        Me.GrabbingMusicLabel = New System.Windows.Forms.Label
        Me.GrabMusicButton = New System.Windows.Forms.Button
        Me.GrabGroupBox = New System.Windows.Forms.GroupBox
        Me.ATMusicRadioButton = New System.Windows.Forms.RadioButton
        Me.TAMusicRadioButton = New System.Windows.Forms.RadioButton
        Me.TMusicRadioButton = New System.Windows.Forms.RadioButton
        Me.RenameMusicCheckBox = New System.Windows.Forms.CheckBox
        Me.BrowseMusicButton = New System.Windows.Forms.Button
        Me.LocationTextBox = New System.Windows.Forms.TextBox
        Me.LocationMusicLabel = New System.Windows.Forms.Label
        Me.AboutTabPage = New System.Windows.Forms.TabPage
        Me.StatusAboutLabel = New System.Windows.Forms.Label
        Me.ProgrammerAboutLabel = New System.Windows.Forms.Label
        Me.LinkAboutLabel = New System.Windows.Forms.LinkLabel
        CType(Me.SongsDataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabsTabControl.SuspendLayout()
        Me.MusicTabPage.SuspendLayout()
        Me.GrabGroupBox.SuspendLayout()
        Me.AboutTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'SearchMusicButton
        '
        Me.SearchMusicButton.Location = New System.Drawing.Point(6, 359)
        Me.SearchMusicButton.Name = "SearchMusicButton"
        Me.SearchMusicButton.Size = New System.Drawing.Size(101, 23)
        Me.SearchMusicButton.TabIndex = 1
        Me.SearchMusicButton.Text = "Search iPod"
        Me.SearchMusicButton.UseVisualStyleBackColor = True
        '
        'SearchingMusicLabel
        '
        Me.SearchingMusicLabel.AutoSize = True
        Me.SearchingMusicLabel.Location = New System.Drawing.Point(8, 382)
        Me.SearchingMusicLabel.Name = "SearchingMusicLabel"
        Me.SearchingMusicLabel.Size = New System.Drawing.Size(64, 13)
        Me.SearchingMusicLabel.TabIndex = 2
        Me.SearchingMusicLabel.Text = "Searching..."
        Me.SearchingMusicLabel.Visible = False
        '
        'SongsDataView
        '
        Me.SongsDataView.AllowUserToAddRows = False
        Me.SongsDataView.AllowUserToDeleteRows = False
        Me.SongsDataView.AllowUserToOrderColumns = True
        Me.SongsDataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SongsDataView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TitleKolom, Me.ArtistKolom, Me.FilenameKolom})
        Me.SongsDataView.Dock = System.Windows.Forms.DockStyle.Top
        Me.SongsDataView.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SongsDataView.Location = New System.Drawing.Point(3, 3)
        Me.SongsDataView.Name = "SongsDataView"
        Me.SongsDataView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.SongsDataView.Size = New System.Drawing.Size(478, 352)
        Me.SongsDataView.TabIndex = 3
        '
        'TitleKolom
        '
        Me.TitleKolom.HeaderText = "Title"
        Me.TitleKolom.Name = "TitleKolom"
        Me.TitleKolom.ReadOnly = True
        Me.TitleKolom.Width = 210
        '
        'ArtistKolom
        '
        Me.ArtistKolom.HeaderText = "Artist"
        Me.ArtistKolom.Name = "ArtistKolom"
        Me.ArtistKolom.ReadOnly = True
        Me.ArtistKolom.Width = 130
        '
        'FilenameKolom
        '
        Me.FilenameKolom.HeaderText = "Filename"
        Me.FilenameKolom.Name = "FilenameKolom"
        Me.FilenameKolom.ReadOnly = True
        Me.FilenameKolom.Width = 75
        '
        'tabsTabControl
        '
        Me.tabsTabControl.Controls.Add(Me.MusicTabPage)
        Me.tabsTabControl.Controls.Add(Me.AboutTabPage)
        Me.tabsTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsTabControl.Location = New System.Drawing.Point(0, 0)
        Me.tabsTabControl.Name = "tabsTabControl"
        Me.tabsTabControl.SelectedIndex = 0
        Me.tabsTabControl.Size = New System.Drawing.Size(492, 466)
        Me.tabsTabControl.TabIndex = 4
        '
        'MusicTabPage
        '
        Me.MusicTabPage.Controls.Add(Me.GrabbingMusicLabel)
        Me.MusicTabPage.Controls.Add(Me.GrabMusicButton)
        Me.MusicTabPage.Controls.Add(Me.GrabGroupBox)
        Me.MusicTabPage.Controls.Add(Me.SongsDataView)
        Me.MusicTabPage.Controls.Add(Me.SearchMusicButton)
        Me.MusicTabPage.Controls.Add(Me.SearchingMusicLabel)
        Me.MusicTabPage.Location = New System.Drawing.Point(4, 22)
        Me.MusicTabPage.Name = "MusicTabPage"
        Me.MusicTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.MusicTabPage.Size = New System.Drawing.Size(484, 440)
        Me.MusicTabPage.TabIndex = 0
        Me.MusicTabPage.Text = "Music"
        Me.MusicTabPage.UseVisualStyleBackColor = True
        '
        'GrabbingMusicLabel
        '
        Me.GrabbingMusicLabel.AutoSize = True
        Me.GrabbingMusicLabel.Location = New System.Drawing.Point(8, 397)
        Me.GrabbingMusicLabel.Name = "GrabbingMusicLabel"
        Me.GrabbingMusicLabel.Size = New System.Drawing.Size(59, 13)
        Me.GrabbingMusicLabel.TabIndex = 5
        Me.GrabbingMusicLabel.Text = "Grabbing..."
        Me.GrabbingMusicLabel.Visible = False
        '
        'GrabMusicButton
        '
        Me.GrabMusicButton.Location = New System.Drawing.Point(6, 412)
        Me.GrabMusicButton.Name = "GrabMusicButton"
        Me.GrabMusicButton.Size = New System.Drawing.Size(101, 23)
        Me.GrabMusicButton.TabIndex = 5
        Me.GrabMusicButton.Text = "Grab..."
        Me.GrabMusicButton.UseVisualStyleBackColor = True
        '
        'GrabGroupBox
        '
        Me.GrabGroupBox.Controls.Add(Me.ATMusicRadioButton)
        Me.GrabGroupBox.Controls.Add(Me.TAMusicRadioButton)
        Me.GrabGroupBox.Controls.Add(Me.TMusicRadioButton)
        Me.GrabGroupBox.Controls.Add(Me.RenameMusicCheckBox)
        Me.GrabGroupBox.Controls.Add(Me.BrowseMusicButton)
        Me.GrabGroupBox.Controls.Add(Me.LocationTextBox)
        Me.GrabGroupBox.Controls.Add(Me.LocationMusicLabel)
        Me.GrabGroupBox.Location = New System.Drawing.Point(113, 361)
        Me.GrabGroupBox.Name = "GrabGroupBox"
        Me.GrabGroupBox.Size = New System.Drawing.Size(363, 71)
        Me.GrabGroupBox.TabIndex = 4
        Me.GrabGroupBox.TabStop = False
        Me.GrabGroupBox.Text = "Grab options:"
        '
        'ATMusicRadioButton
        '
        Me.ATMusicRadioButton.AutoSize = True
        Me.ATMusicRadioButton.Location = New System.Drawing.Point(106, 51)
        Me.ATMusicRadioButton.Name = "ATMusicRadioButton"
        Me.ATMusicRadioButton.Size = New System.Drawing.Size(94, 17)
        Me.ATMusicRadioButton.TabIndex = 6
        Me.ATMusicRadioButton.Text = "Artist - Title.ext"
        Me.ATMusicRadioButton.UseVisualStyleBackColor = True
        '
        'TAMusicRadioButton
        '
        Me.TAMusicRadioButton.AutoSize = True
        Me.TAMusicRadioButton.Checked = True
        Me.TAMusicRadioButton.Location = New System.Drawing.Point(6, 51)
        Me.TAMusicRadioButton.Name = "TAMusicRadioButton"
        Me.TAMusicRadioButton.Size = New System.Drawing.Size(94, 17)
        Me.TAMusicRadioButton.TabIndex = 5
        Me.TAMusicRadioButton.TabStop = True
        Me.TAMusicRadioButton.Text = "Title - Artist.ext"
        Me.TAMusicRadioButton.UseVisualStyleBackColor = True
        '
        'TMusicRadioButton
        '
        Me.TMusicRadioButton.AutoSize = True
        Me.TMusicRadioButton.Location = New System.Drawing.Point(207, 51)
        Me.TMusicRadioButton.Name = "TMusicRadioButton"
        Me.TMusicRadioButton.Size = New System.Drawing.Size(62, 17)
        Me.TMusicRadioButton.TabIndex = 4
        Me.TMusicRadioButton.Text = "Title.ext"
        Me.TMusicRadioButton.UseVisualStyleBackColor = True
        '
        'RenameMusicCheckBox
        '
        Me.RenameMusicCheckBox.AutoSize = True
        Me.RenameMusicCheckBox.Checked = True
        Me.RenameMusicCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RenameMusicCheckBox.Location = New System.Drawing.Point(6, 36)
        Me.RenameMusicCheckBox.Name = "RenameMusicCheckBox"
        Me.RenameMusicCheckBox.Size = New System.Drawing.Size(355, 17)
        Me.RenameMusicCheckBox.TabIndex = 3
        Me.RenameMusicCheckBox.Text = "Change original filename                                                      (if po" & _
            "ssible)"
        Me.RenameMusicCheckBox.UseVisualStyleBackColor = True
        '
        'BrowseMusicButton
        '
        Me.BrowseMusicButton.Location = New System.Drawing.Point(335, 11)
        Me.BrowseMusicButton.Name = "BrowseMusicButton"
        Me.BrowseMusicButton.Size = New System.Drawing.Size(26, 23)
        Me.BrowseMusicButton.TabIndex = 2
        Me.BrowseMusicButton.Text = "..."
        Me.BrowseMusicButton.UseVisualStyleBackColor = True
        '
        'LocationTextBox
        '
        Me.LocationTextBox.Location = New System.Drawing.Point(63, 13)
        Me.LocationTextBox.Name = "LocationTextBox"
        Me.LocationTextBox.Size = New System.Drawing.Size(272, 20)
        Me.LocationTextBox.TabIndex = 1
        Me.LocationTextBox.Text = "C:\"
        '
        'LocationMusicLabel
        '
        Me.LocationMusicLabel.AutoSize = True
        Me.LocationMusicLabel.Location = New System.Drawing.Point(6, 16)
        Me.LocationMusicLabel.Name = "LocationMusicLabel"
        Me.LocationMusicLabel.Size = New System.Drawing.Size(51, 13)
        Me.LocationMusicLabel.TabIndex = 0
        Me.LocationMusicLabel.Text = "Location:"
        '
        'AboutTabPage
        '
        Me.AboutTabPage.Controls.Add(Me.LinkAboutLabel)
        Me.AboutTabPage.Controls.Add(Me.ProgrammerAboutLabel)
        Me.AboutTabPage.Controls.Add(Me.StatusAboutLabel)
        Me.AboutTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AboutTabPage.Name = "AboutTabPage"
        Me.AboutTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AboutTabPage.Size = New System.Drawing.Size(484, 440)
        Me.AboutTabPage.TabIndex = 2
        Me.AboutTabPage.Text = "About.."
        Me.AboutTabPage.UseVisualStyleBackColor = True
        '
        'StatusAboutLabel
        '
        Me.StatusAboutLabel.AutoSize = True
        Me.StatusAboutLabel.Location = New System.Drawing.Point(8, 12)
        Me.StatusAboutLabel.Name = "StatusAboutLabel"
        Me.StatusAboutLabel.Size = New System.Drawing.Size(96, 13)
        Me.StatusAboutLabel.TabIndex = 0
        Me.StatusAboutLabel.Text = "Status: WORKING"
        '
        'ProgrammerAboutLabel
        '
        Me.ProgrammerAboutLabel.AutoSize = True
        Me.ProgrammerAboutLabel.Location = New System.Drawing.Point(8, 35)
        Me.ProgrammerAboutLabel.Name = "ProgrammerAboutLabel"
        Me.ProgrammerAboutLabel.Size = New System.Drawing.Size(155, 13)
        Me.ProgrammerAboutLabel.TabIndex = 1
        Me.ProgrammerAboutLabel.Text = "Programmer: Alex Sample"
        '
        'LinkAboutLabel
        '
        Me.LinkAboutLabel.AutoSize = True
        Me.LinkAboutLabel.Location = New System.Drawing.Point(8, 57)
        Me.LinkAboutLabel.Name = "LinkAboutLabel"
        Me.LinkAboutLabel.Size = New System.Drawing.Size(164, 13)
        Me.LinkAboutLabel.TabIndex = 2
        Me.LinkAboutLabel.TabStop = True
        Me.LinkAboutLabel.Text = "http://www.programmer-site.example"
        '
        'IGrabForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 466)
        Me.Controls.Add(Me.tabsTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "IGrabForm"
        Me.Text = "IGrab - Browse your Ipod "
        CType(Me.SongsDataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabsTabControl.ResumeLayout(False)
        Me.MusicTabPage.ResumeLayout(False)
        Me.MusicTabPage.PerformLayout()
        Me.GrabGroupBox.ResumeLayout(False)
        Me.GrabGroupBox.PerformLayout()
        Me.AboutTabPage.ResumeLayout(False)
        Me.AboutTabPage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SearchMusicButton As System.Windows.Forms.Button
    Friend WithEvents SearchingMusicLabel As System.Windows.Forms.Label
    Friend WithEvents SongsDataView As System.Windows.Forms.DataGridView
    Friend WithEvents tabsTabControl As System.Windows.Forms.TabControl
    Friend WithEvents MusicTabPage As System.Windows.Forms.TabPage
    Friend WithEvents AboutTabPage As System.Windows.Forms.TabPage
    Friend WithEvents TitleKolom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtistKolom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilenameKolom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrabMusicButton As System.Windows.Forms.Button
    Friend WithEvents GrabGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BrowseMusicButton As System.Windows.Forms.Button
    Friend WithEvents LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LocationMusicLabel As System.Windows.Forms.Label
    Friend WithEvents GrabbingMusicLabel As System.Windows.Forms.Label
    Friend WithEvents RenameMusicCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TAMusicRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TMusicRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ATMusicRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents LinkAboutLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ProgrammerAboutLabel As System.Windows.Forms.Label
    Friend WithEvents StatusAboutLabel As System.Windows.Forms.Label

End Class
