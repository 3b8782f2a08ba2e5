Imports System.Net
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.pnlEpisodes = New System.Windows.Forms.Panel
        Me.cboFeedList = New System.Windows.Forms.ComboBox
        Me.pnlPodCasts = New System.Windows.Forms.Panel
        Me.lblbtnDeleteFeed = New System.Windows.Forms.Label
        Me.lblbtnSearchAddFeed = New System.Windows.Forms.Label
        Me.lblbtnEdit = New System.Windows.Forms.Label
        Me.lblbtnViewEpisodes = New System.Windows.Forms.Label
        Me.lblbtnAddFeed = New System.Windows.Forms.Label
        Me.pnlSettings = New System.Windows.Forms.Panel
        Me.lblsetBackColor = New System.Windows.Forms.Label
        Me.pbsetBackColor = New System.Windows.Forms.PictureBox
        Me.llbsetCheckForUpdates = New System.Windows.Forms.LinkLabel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cbSetFading = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbsetDockDistance = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbsetHideOnLink = New System.Windows.Forms.CheckBox
        Me.llbsetResetSettings = New System.Windows.Forms.LinkLabel
        Me.cbsetAutoPlay = New System.Windows.Forms.CheckBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.cbsetAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.tbsetOpacity = New System.Windows.Forms.TrackBar
        Me.cbsetOpactity = New System.Windows.Forms.CheckBox
        Me.cbsetUsAlbumArtAsBackground = New System.Windows.Forms.CheckBox
        Me.cbsetAutoDock = New System.Windows.Forms.CheckBox
        Me.cbsetShowOnStartup = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlNowPlaying = New System.Windows.Forms.Panel
        Me.PauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlVolume = New System.Windows.Forms.Panel
        Me.pbVolumeLevel = New System.Windows.Forms.PictureBox
        Me.PpbImage = New System.Windows.Forms.PictureBox
        Me.Rating1 = New PorCastPlayerControls.Rating
        Me.pnlPlayingExtra = New System.Windows.Forms.Panel
        Me.pbDetails = New System.Windows.Forms.PictureBox
        Me.pbWebsite = New System.Windows.Forms.PictureBox
        Me.pbDownload = New System.Windows.Forms.PictureBox
        Me.pbEpisodes = New System.Windows.Forms.PictureBox
        Me.pbVolume = New System.Windows.Forms.PictureBox
        Me.abtbEpisode = New ZBobb.AlphaBlendTextBox
        Me.abtbTitle = New ZBobb.AlphaBlendTextBox
        Me.lblDuration = New ZBobb.AlphaBlendTextBox
        Me.lblCurProgress = New ZBobb.AlphaBlendTextBox
        Me.PtxtCopyright = New ZBobb.AlphaBlendTextBox
        Me.PtxtTitle = New ZBobb.AlphaBlendTextBox
        Me.pnlProgressBack = New System.Windows.Forms.Panel
        Me.pbLoadProgress = New System.Windows.Forms.PictureBox
        Me.pbProgress1 = New System.Windows.Forms.PictureBox
        Me.PtxtEpisode = New ZBobb.AlphaBlendTextBox
        Me.PlblState = New ZBobb.AlphaBlendTextBox
        Me.APTB_BACK = New ZBobb.AlphaBlendTextBox
        Me.tmrPosition = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefreshPlaying = New System.Windows.Forms.Timer(Me.components)
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCopyright = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.notficnTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmnusTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NowPlayingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EpisodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PodCastsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HideToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.VolumeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForumsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GalleriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RPGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MugglesInteractToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imagesControls = New System.Windows.Forms.ImageList(Me.components)
        Me.txtToFocus = New System.Windows.Forms.TextBox
        Me.webClient = New System.Net.WebClient
        Me.pbRes_Download2 = New System.Windows.Forms.PictureBox
        Me.pbRes_Download1 = New System.Windows.Forms.PictureBox
        Me.imagesMisc = New System.Windows.Forms.ImageList(Me.components)
        Me.DD_lblToDo = New System.Windows.Forms.Label
        Me.DD_lblDropDown = New System.Windows.Forms.Label
        Me.DD_pbIcon = New System.Windows.Forms.PictureBox
        Me.DD_cmsDown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PodCastsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NowPlayingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.YourPodCastsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.HideToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tooltipFileTypes = New System.Windows.Forms.ToolTip(Me.components)
        Me.tooltipMadeFor = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrFade = New System.Windows.Forms.Timer(Me.components)
        Me.pbResNewBack = New System.Windows.Forms.PictureBox
        Me.ErrorViewControl1 = New ErrorViewControl
        Me.lstEpisodes = New CListBox
        Me.lstPodCasts = New CListBox
        Me.PlayControl = New PlayControls
        Me.pnlEpisodes.SuspendLayout()
        Me.pnlPodCasts.SuspendLayout()
        Me.pnlSettings.SuspendLayout()
        CType(Me.pbsetBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbsetDockDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbsetOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNowPlaying.SuspendLayout()
        Me.pnlVolume.SuspendLayout()
        CType(Me.pbVolumeLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PpbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlayingExtra.SuspendLayout()
        CType(Me.pbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbWebsite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEpisodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProgressBack.SuspendLayout()
        CType(Me.pbLoadProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbProgress1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAbout.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnusTray.SuspendLayout()
        CType(Me.pbRes_Download2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRes_Download1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DD_pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DD_cmsDown.SuspendLayout()
        CType(Me.pbResNewBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEpisodes
        '
        Me.pnlEpisodes.BackColor = System.Drawing.Color.Transparent
        Me.pnlEpisodes.Controls.Add(Me.cboFeedList)
        Me.pnlEpisodes.Controls.Add(Me.lstEpisodes)
        Me.pnlEpisodes.Location = New System.Drawing.Point(25, 53)
        Me.pnlEpisodes.Name = "pnlEpisodes"
        Me.pnlEpisodes.Size = New System.Drawing.Size(155, 201)
        Me.pnlEpisodes.TabIndex = 4
        '
        'cboFeedList
        '
        Me.cboFeedList.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cboFeedList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeedList.DropDownWidth = 150
        Me.cboFeedList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFeedList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFeedList.FormattingEnabled = True
        Me.cboFeedList.Location = New System.Drawing.Point(2, 1)
        Me.cboFeedList.Name = "cboFeedList"
        Me.cboFeedList.Size = New System.Drawing.Size(151, 23)
        Me.cboFeedList.TabIndex = 1
        '
        'pnlPodCasts
        '
        Me.pnlPodCasts.BackColor = System.Drawing.Color.Transparent
        Me.pnlPodCasts.Controls.Add(Me.lstPodCasts)
        Me.pnlPodCasts.Controls.Add(Me.lblbtnDeleteFeed)
        Me.pnlPodCasts.Controls.Add(Me.lblbtnSearchAddFeed)
        Me.pnlPodCasts.Controls.Add(Me.lblbtnEdit)
        Me.pnlPodCasts.Controls.Add(Me.lblbtnViewEpisodes)
        Me.pnlPodCasts.Controls.Add(Me.lblbtnAddFeed)
        Me.pnlPodCasts.Location = New System.Drawing.Point(230, 53)
        Me.pnlPodCasts.Name = "pnlPodCasts"
        Me.pnlPodCasts.Size = New System.Drawing.Size(155, 201)
        Me.pnlPodCasts.TabIndex = 7
        '
        'lblbtnDeleteFeed
        '
        Me.lblbtnDeleteFeed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbtnDeleteFeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbtnDeleteFeed.Image = CType(resources.GetObject("lblbtnDeleteFeed.Image"), System.Drawing.Image)
        Me.lblbtnDeleteFeed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblbtnDeleteFeed.Location = New System.Drawing.Point(48, 4)
        Me.lblbtnDeleteFeed.Name = "lblbtnDeleteFeed"
        Me.lblbtnDeleteFeed.Size = New System.Drawing.Size(22, 20)
        Me.lblbtnDeleteFeed.TabIndex = 1
        Me.lblbtnDeleteFeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblbtnDeleteFeed, "Delete PodCast")
        '
        'lblbtnSearchAddFeed
        '
        Me.lblbtnSearchAddFeed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbtnSearchAddFeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbtnSearchAddFeed.Image = CType(resources.GetObject("lblbtnSearchAddFeed.Image"), System.Drawing.Image)
        Me.lblbtnSearchAddFeed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblbtnSearchAddFeed.Location = New System.Drawing.Point(25, 4)
        Me.lblbtnSearchAddFeed.Name = "lblbtnSearchAddFeed"
        Me.lblbtnSearchAddFeed.Size = New System.Drawing.Size(22, 20)
        Me.lblbtnSearchAddFeed.TabIndex = 5
        Me.lblbtnSearchAddFeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblbtnSearchAddFeed, "Search For a PodCast")
        '
        'lblbtnEdit
        '
        Me.lblbtnEdit.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lblbtnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbtnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbtnEdit.Image = CType(resources.GetObject("lblbtnEdit.Image"), System.Drawing.Image)
        Me.lblbtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblbtnEdit.Location = New System.Drawing.Point(69, 4)
        Me.lblbtnEdit.Name = "lblbtnEdit"
        Me.lblbtnEdit.Size = New System.Drawing.Size(25, 20)
        Me.lblbtnEdit.TabIndex = 4
        Me.lblbtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblbtnEdit, "Edit PodCast Info")
        '
        'lblbtnViewEpisodes
        '
        Me.lblbtnViewEpisodes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbtnViewEpisodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbtnViewEpisodes.Image = CType(resources.GetObject("lblbtnViewEpisodes.Image"), System.Drawing.Image)
        Me.lblbtnViewEpisodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblbtnViewEpisodes.Location = New System.Drawing.Point(129, 4)
        Me.lblbtnViewEpisodes.Name = "lblbtnViewEpisodes"
        Me.lblbtnViewEpisodes.Size = New System.Drawing.Size(23, 20)
        Me.lblbtnViewEpisodes.TabIndex = 3
        Me.lblbtnViewEpisodes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblbtnViewEpisodes, "View Episodes")
        '
        'lblbtnAddFeed
        '
        Me.lblbtnAddFeed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbtnAddFeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbtnAddFeed.Image = CType(resources.GetObject("lblbtnAddFeed.Image"), System.Drawing.Image)
        Me.lblbtnAddFeed.Location = New System.Drawing.Point(4, 3)
        Me.lblbtnAddFeed.Name = "lblbtnAddFeed"
        Me.lblbtnAddFeed.Size = New System.Drawing.Size(23, 22)
        Me.lblbtnAddFeed.TabIndex = 0
        Me.lblbtnAddFeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblbtnAddFeed, "Add PodCast")
        '
        'pnlSettings
        '
        Me.pnlSettings.AutoScroll = True
        Me.pnlSettings.AutoScrollMargin = New System.Drawing.Size(2, 8)
        Me.pnlSettings.BackColor = System.Drawing.Color.Transparent
        Me.pnlSettings.Controls.Add(Me.lblsetBackColor)
        Me.pnlSettings.Controls.Add(Me.pbsetBackColor)
        Me.pnlSettings.Controls.Add(Me.llbsetCheckForUpdates)
        Me.pnlSettings.Controls.Add(Me.PictureBox3)
        Me.pnlSettings.Controls.Add(Me.PictureBox2)
        Me.pnlSettings.Controls.Add(Me.PictureBox1)
        Me.pnlSettings.Controls.Add(Me.cbSetFading)
        Me.pnlSettings.Controls.Add(Me.Label4)
        Me.pnlSettings.Controls.Add(Me.tbsetDockDistance)
        Me.pnlSettings.Controls.Add(Me.Label5)
        Me.pnlSettings.Controls.Add(Me.cbsetHideOnLink)
        Me.pnlSettings.Controls.Add(Me.llbsetResetSettings)
        Me.pnlSettings.Controls.Add(Me.cbsetAutoPlay)
        Me.pnlSettings.Controls.Add(Me.Label80)
        Me.pnlSettings.Controls.Add(Me.cbsetAlwaysOnTop)
        Me.pnlSettings.Controls.Add(Me.tbsetOpacity)
        Me.pnlSettings.Controls.Add(Me.cbsetOpactity)
        Me.pnlSettings.Controls.Add(Me.cbsetUsAlbumArtAsBackground)
        Me.pnlSettings.Controls.Add(Me.cbsetAutoDock)
        Me.pnlSettings.Controls.Add(Me.cbsetShowOnStartup)
        Me.pnlSettings.Controls.Add(Me.Label3)
        Me.pnlSettings.Location = New System.Drawing.Point(436, 53)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(152, 201)
        Me.pnlSettings.TabIndex = 8
        '
        'lblsetBackColor
        '
        Me.lblsetBackColor.AutoSize = True
        Me.lblsetBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblsetBackColor.Location = New System.Drawing.Point(42, 368)
        Me.lblsetBackColor.Name = "lblsetBackColor"
        Me.lblsetBackColor.Size = New System.Drawing.Size(74, 16)
        Me.lblsetBackColor.TabIndex = 20
        Me.lblsetBackColor.Text = "Back Color"
        '
        'pbsetBackColor
        '
        Me.pbsetBackColor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbsetBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbsetBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbsetBackColor.Location = New System.Drawing.Point(17, 365)
        Me.pbsetBackColor.Name = "pbsetBackColor"
        Me.pbsetBackColor.Size = New System.Drawing.Size(23, 22)
        Me.pbsetBackColor.TabIndex = 19
        Me.pbsetBackColor.TabStop = False
        '
        'llbsetCheckForUpdates
        '
        Me.llbsetCheckForUpdates.AutoSize = True
        Me.llbsetCheckForUpdates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbsetCheckForUpdates.LinkColor = System.Drawing.Color.Navy
        Me.llbsetCheckForUpdates.Location = New System.Drawing.Point(2, 119)
        Me.llbsetCheckForUpdates.Name = "llbsetCheckForUpdates"
        Me.llbsetCheckForUpdates.Size = New System.Drawing.Size(124, 16)
        Me.llbsetCheckForUpdates.TabIndex = 18
        Me.llbsetCheckForUpdates.TabStop = True
        Me.llbsetCheckForUpdates.Text = "Check For Updates"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.linepng
        Me.PictureBox3.Location = New System.Drawing.Point(81, 407)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(43, 10)
        Me.PictureBox3.TabIndex = 17
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.linepng
        Me.PictureBox2.Location = New System.Drawing.Point(37, 161)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(90, 8)
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.linepng
        Me.PictureBox1.Location = New System.Drawing.Point(54, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(74, 8)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'cbSetFading
        '
        Me.cbSetFading.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cbSetFading.AutoSize = True
        Me.cbSetFading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSetFading.Location = New System.Drawing.Point(4, 334)
        Me.cbSetFading.Name = "cbSetFading"
        Me.cbSetFading.Size = New System.Drawing.Size(92, 20)
        Me.cbSetFading.TabIndex = 14
        Me.cbSetFading.Text = "Use fading"
        Me.cbSetFading.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "View"
        '
        'tbsetDockDistance
        '
        Me.tbsetDockDistance.AutoSize = False
        Me.tbsetDockDistance.BackColor = System.Drawing.Color.White
        Me.tbsetDockDistance.Location = New System.Drawing.Point(21, 86)
        Me.tbsetDockDistance.Maximum = 40
        Me.tbsetDockDistance.Minimum = 5
        Me.tbsetDockDistance.Name = "tbsetDockDistance"
        Me.tbsetDockDistance.Size = New System.Drawing.Size(93, 27)
        Me.tbsetDockDistance.TabIndex = 13
        Me.tbsetDockDistance.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbsetDockDistance.Value = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Distance:"
        '
        'cbsetHideOnLink
        '
        Me.cbsetHideOnLink.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cbsetHideOnLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetHideOnLink.Location = New System.Drawing.Point(4, 288)
        Me.cbsetHideOnLink.Name = "cbsetHideOnLink"
        Me.cbsetHideOnLink.Size = New System.Drawing.Size(117, 37)
        Me.cbsetHideOnLink.TabIndex = 11
        Me.cbsetHideOnLink.Text = "Hide when opening link"
        Me.cbsetHideOnLink.UseVisualStyleBackColor = True
        '
        'llbsetResetSettings
        '
        Me.llbsetResetSettings.AutoSize = True
        Me.llbsetResetSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbsetResetSettings.LinkColor = System.Drawing.Color.Navy
        Me.llbsetResetSettings.Location = New System.Drawing.Point(3, 420)
        Me.llbsetResetSettings.Name = "llbsetResetSettings"
        Me.llbsetResetSettings.Size = New System.Drawing.Size(93, 16)
        Me.llbsetResetSettings.TabIndex = 9
        Me.llbsetResetSettings.TabStop = True
        Me.llbsetResetSettings.Text = "Reset Ratings"
        '
        'cbsetAutoPlay
        '
        Me.cbsetAutoPlay.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cbsetAutoPlay.AutoSize = True
        Me.cbsetAutoPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetAutoPlay.Location = New System.Drawing.Point(6, 442)
        Me.cbsetAutoPlay.Name = "cbsetAutoPlay"
        Me.cbsetAutoPlay.Size = New System.Drawing.Size(80, 20)
        Me.cbsetAutoPlay.TabIndex = 10
        Me.cbsetAutoPlay.Text = "Autoplay"
        Me.cbsetAutoPlay.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(4, 402)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(77, 13)
        Me.Label80.TabIndex = 8
        Me.Label80.Text = "Now Playing"
        '
        'cbsetAlwaysOnTop
        '
        Me.cbsetAlwaysOnTop.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cbsetAlwaysOnTop.AutoSize = True
        Me.cbsetAlwaysOnTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetAlwaysOnTop.Location = New System.Drawing.Point(4, 263)
        Me.cbsetAlwaysOnTop.Name = "cbsetAlwaysOnTop"
        Me.cbsetAlwaysOnTop.Size = New System.Drawing.Size(110, 20)
        Me.cbsetAlwaysOnTop.TabIndex = 7
        Me.cbsetAlwaysOnTop.Text = "Always on top"
        Me.cbsetAlwaysOnTop.UseVisualStyleBackColor = True
        '
        'tbsetOpacity
        '
        Me.tbsetOpacity.AutoSize = False
        Me.tbsetOpacity.BackColor = System.Drawing.Color.White
        Me.tbsetOpacity.Location = New System.Drawing.Point(23, 233)
        Me.tbsetOpacity.Maximum = 99
        Me.tbsetOpacity.Minimum = 20
        Me.tbsetOpacity.Name = "tbsetOpacity"
        Me.tbsetOpacity.Size = New System.Drawing.Size(93, 26)
        Me.tbsetOpacity.TabIndex = 6
        Me.tbsetOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbsetOpacity.Value = 20
        '
        'cbsetOpactity
        '
        Me.cbsetOpactity.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cbsetOpactity.AutoSize = True
        Me.cbsetOpactity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetOpactity.Location = New System.Drawing.Point(5, 215)
        Me.cbsetOpactity.Name = "cbsetOpactity"
        Me.cbsetOpactity.Size = New System.Drawing.Size(73, 20)
        Me.cbsetOpactity.TabIndex = 5
        Me.cbsetOpactity.Text = "Opactiy"
        Me.cbsetOpactity.UseVisualStyleBackColor = True
        '
        'cbsetUsAlbumArtAsBackground
        '
        Me.cbsetUsAlbumArtAsBackground.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetUsAlbumArtAsBackground.Location = New System.Drawing.Point(5, 174)
        Me.cbsetUsAlbumArtAsBackground.Name = "cbsetUsAlbumArtAsBackground"
        Me.cbsetUsAlbumArtAsBackground.Size = New System.Drawing.Size(121, 36)
        Me.cbsetUsAlbumArtAsBackground.TabIndex = 4
        Me.cbsetUsAlbumArtAsBackground.Text = "Use album art as background"
        Me.cbsetUsAlbumArtAsBackground.UseVisualStyleBackColor = True
        '
        'cbsetAutoDock
        '
        Me.cbsetAutoDock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetAutoDock.Location = New System.Drawing.Point(7, 44)
        Me.cbsetAutoDock.Name = "cbsetAutoDock"
        Me.cbsetAutoDock.Size = New System.Drawing.Size(121, 20)
        Me.cbsetAutoDock.TabIndex = 2
        Me.cbsetAutoDock.Text = "Auto Dock"
        Me.cbsetAutoDock.UseVisualStyleBackColor = True
        '
        'cbsetShowOnStartup
        '
        Me.cbsetShowOnStartup.AutoSize = True
        Me.cbsetShowOnStartup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsetShowOnStartup.Location = New System.Drawing.Point(7, 21)
        Me.cbsetShowOnStartup.Name = "cbsetShowOnStartup"
        Me.cbsetShowOnStartup.Size = New System.Drawing.Size(121, 20)
        Me.cbsetShowOnStartup.TabIndex = 1
        Me.cbsetShowOnStartup.Text = "Show on startup"
        Me.cbsetShowOnStartup.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "General"
        '
        'pnlNowPlaying
        '
        Me.pnlNowPlaying.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlNowPlaying.AutoScrollMargin = New System.Drawing.Size(8, 8)
        Me.pnlNowPlaying.BackColor = System.Drawing.Color.Transparent
        Me.pnlNowPlaying.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlNowPlaying.Controls.Add(Me.PlayControl)
        Me.pnlNowPlaying.Controls.Add(Me.pnlVolume)
        Me.pnlNowPlaying.Controls.Add(Me.PpbImage)
        Me.pnlNowPlaying.Controls.Add(Me.Rating1)
        Me.pnlNowPlaying.Controls.Add(Me.pnlPlayingExtra)
        Me.pnlNowPlaying.Controls.Add(Me.pbVolume)
        Me.pnlNowPlaying.Controls.Add(Me.abtbEpisode)
        Me.pnlNowPlaying.Controls.Add(Me.abtbTitle)
        Me.pnlNowPlaying.Controls.Add(Me.lblDuration)
        Me.pnlNowPlaying.Controls.Add(Me.lblCurProgress)
        Me.pnlNowPlaying.Controls.Add(Me.PtxtCopyright)
        Me.pnlNowPlaying.Controls.Add(Me.PtxtTitle)
        Me.pnlNowPlaying.Controls.Add(Me.pnlProgressBack)
        Me.pnlNowPlaying.Controls.Add(Me.PtxtEpisode)
        Me.pnlNowPlaying.Controls.Add(Me.PlblState)
        Me.pnlNowPlaying.Controls.Add(Me.APTB_BACK)
        Me.pnlNowPlaying.Location = New System.Drawing.Point(641, 53)
        Me.pnlNowPlaying.Name = "pnlNowPlaying"
        Me.pnlNowPlaying.Size = New System.Drawing.Size(153, 200)
        Me.pnlNowPlaying.TabIndex = 9
        '
        'PauseToolStripMenuItem
        '
        Me.PauseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.PauseToolStripMenuItem.Enabled = False
        Me.PauseToolStripMenuItem.Image = CType(resources.GetObject("PauseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PauseToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PauseToolStripMenuItem.Name = "PauseToolStripMenuItem"
        Me.PauseToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.PauseToolStripMenuItem.Text = "Pause"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.PlayToolStripMenuItem.Enabled = False
        Me.PlayToolStripMenuItem.Image = CType(resources.GetObject("PlayToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.PlayToolStripMenuItem.Text = "Play"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.StopToolStripMenuItem.Enabled = False
        Me.StopToolStripMenuItem.Image = CType(resources.GetObject("StopToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StopToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'pnlVolume
        '
        Me.pnlVolume.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlVolume.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlVolume.BackgroundImage = CType(resources.GetObject("pnlVolume.BackgroundImage"), System.Drawing.Image)
        Me.pnlVolume.Controls.Add(Me.pbVolumeLevel)
        Me.pnlVolume.Location = New System.Drawing.Point(131, 89)
        Me.pnlVolume.Name = "pnlVolume"
        Me.pnlVolume.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlVolume.Size = New System.Drawing.Size(12, 52)
        Me.pnlVolume.TabIndex = 20
        Me.pnlVolume.Visible = False
        '
        'pbVolumeLevel
        '
        Me.pbVolumeLevel.BackgroundImage = CType(resources.GetObject("pbVolumeLevel.BackgroundImage"), System.Drawing.Image)
        Me.pbVolumeLevel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbVolumeLevel.Enabled = False
        Me.pbVolumeLevel.Location = New System.Drawing.Point(2, 31)
        Me.pbVolumeLevel.Name = "pbVolumeLevel"
        Me.pbVolumeLevel.Size = New System.Drawing.Size(8, 19)
        Me.pbVolumeLevel.TabIndex = 0
        Me.pbVolumeLevel.TabStop = False
        '
        'PpbImage
        '
        Me.PpbImage.BackColor = System.Drawing.Color.White
        Me.PpbImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PpbImage.Location = New System.Drawing.Point(1, 0)
        Me.PpbImage.Name = "PpbImage"
        Me.PpbImage.Size = New System.Drawing.Size(63, 68)
        Me.PpbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PpbImage.TabIndex = 14
        Me.PpbImage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PpbImage, "Album Art (click to enlarge or shrink)")
        '
        'Rating1
        '
        Me.Rating1.BackColor = System.Drawing.Color.Transparent
        Me.Rating1.Location = New System.Drawing.Point(35, 101)
        Me.Rating1.Name = "Rating1"
        Me.Rating1.Size = New System.Drawing.Size(82, 22)
        Me.Rating1.TabIndex = 36
        Me.Rating1.Visible = False
        '
        'pnlPlayingExtra
        '
        Me.pnlPlayingExtra.Controls.Add(Me.pbDetails)
        Me.pnlPlayingExtra.Controls.Add(Me.pbWebsite)
        Me.pnlPlayingExtra.Controls.Add(Me.pbDownload)
        Me.pnlPlayingExtra.Controls.Add(Me.pbEpisodes)
        Me.pnlPlayingExtra.Location = New System.Drawing.Point(64, 45)
        Me.pnlPlayingExtra.Name = "pnlPlayingExtra"
        Me.pnlPlayingExtra.Size = New System.Drawing.Size(88, 24)
        Me.pnlPlayingExtra.TabIndex = 35
        '
        'pbDetails
        '
        Me.pbDetails.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pbDetails.Image = CType(resources.GetObject("pbDetails.Image"), System.Drawing.Image)
        Me.pbDetails.Location = New System.Drawing.Point(64, 0)
        Me.pbDetails.Name = "pbDetails"
        Me.pbDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.pbDetails.Size = New System.Drawing.Size(22, 22)
        Me.pbDetails.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbDetails.TabIndex = 33
        Me.pbDetails.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDetails, "Episode Details")
        Me.pbDetails.Visible = False
        '
        'pbWebsite
        '
        Me.pbWebsite.Image = CType(resources.GetObject("pbWebsite.Image"), System.Drawing.Image)
        Me.pbWebsite.Location = New System.Drawing.Point(0, 0)
        Me.pbWebsite.Name = "pbWebsite"
        Me.pbWebsite.Padding = New System.Windows.Forms.Padding(2)
        Me.pbWebsite.Size = New System.Drawing.Size(22, 22)
        Me.pbWebsite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbWebsite.TabIndex = 21
        Me.pbWebsite.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbWebsite, "PodCast Website")
        Me.pbWebsite.Visible = False
        '
        'pbDownload
        '
        Me.pbDownload.Image = CType(resources.GetObject("pbDownload.Image"), System.Drawing.Image)
        Me.pbDownload.Location = New System.Drawing.Point(21, 0)
        Me.pbDownload.Name = "pbDownload"
        Me.pbDownload.Size = New System.Drawing.Size(22, 22)
        Me.pbDownload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbDownload.TabIndex = 22
        Me.pbDownload.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDownload, "Download Episode")
        Me.pbDownload.Visible = False
        '
        'pbEpisodes
        '
        Me.pbEpisodes.Image = CType(resources.GetObject("pbEpisodes.Image"), System.Drawing.Image)
        Me.pbEpisodes.Location = New System.Drawing.Point(42, 0)
        Me.pbEpisodes.Name = "pbEpisodes"
        Me.pbEpisodes.Padding = New System.Windows.Forms.Padding(3)
        Me.pbEpisodes.Size = New System.Drawing.Size(22, 22)
        Me.pbEpisodes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEpisodes.TabIndex = 23
        Me.pbEpisodes.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbEpisodes, "Back to Episodes")
        Me.pbEpisodes.Visible = False
        '
        'pbVolume
        '
        Me.pbVolume.Image = CType(resources.GetObject("pbVolume.Image"), System.Drawing.Image)
        Me.pbVolume.Location = New System.Drawing.Point(130, 142)
        Me.pbVolume.Name = "pbVolume"
        Me.pbVolume.Size = New System.Drawing.Size(14, 13)
        Me.pbVolume.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbVolume.TabIndex = 5
        Me.pbVolume.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbVolume, "Volume")
        '
        'abtbEpisode
        '
        Me.abtbEpisode.BackAlpha = 30
        Me.abtbEpisode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.abtbEpisode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.abtbEpisode.Cursor = System.Windows.Forms.Cursors.Default
        Me.abtbEpisode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abtbEpisode.Location = New System.Drawing.Point(1, 72)
        Me.abtbEpisode.Name = "abtbEpisode"
        Me.abtbEpisode.ReadOnly = True
        Me.abtbEpisode.Size = New System.Drawing.Size(62, 13)
        Me.abtbEpisode.TabIndex = 32
        Me.abtbEpisode.TabStop = False
        '
        'abtbTitle
        '
        Me.abtbTitle.BackAlpha = 30
        Me.abtbTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.abtbTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.abtbTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.abtbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abtbTitle.Location = New System.Drawing.Point(67, 0)
        Me.abtbTitle.Name = "abtbTitle"
        Me.abtbTitle.ReadOnly = True
        Me.abtbTitle.Size = New System.Drawing.Size(37, 13)
        Me.abtbTitle.TabIndex = 31
        Me.abtbTitle.TabStop = False
        '
        'lblDuration
        '
        Me.lblDuration.BackAlpha = 30
        Me.lblDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDuration.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDuration.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDuration.Location = New System.Drawing.Point(85, 157)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.ReadOnly = True
        Me.lblDuration.Size = New System.Drawing.Size(52, 13)
        Me.lblDuration.TabIndex = 30
        Me.lblDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCurProgress
        '
        Me.lblCurProgress.BackAlpha = 30
        Me.lblCurProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCurProgress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCurProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurProgress.Location = New System.Drawing.Point(14, 157)
        Me.lblCurProgress.Name = "lblCurProgress"
        Me.lblCurProgress.ReadOnly = True
        Me.lblCurProgress.Size = New System.Drawing.Size(56, 13)
        Me.lblCurProgress.TabIndex = 29
        '
        'PtxtCopyright
        '
        Me.PtxtCopyright.BackAlpha = 30
        Me.PtxtCopyright.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PtxtCopyright.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PtxtCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.PtxtCopyright.Location = New System.Drawing.Point(66, 29)
        Me.PtxtCopyright.Name = "PtxtCopyright"
        Me.PtxtCopyright.ReadOnly = True
        Me.PtxtCopyright.Size = New System.Drawing.Size(73, 13)
        Me.PtxtCopyright.TabIndex = 24
        '
        'PtxtTitle
        '
        Me.PtxtTitle.AcceptsTab = True
        Me.PtxtTitle.BackAlpha = 30
        Me.PtxtTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PtxtTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PtxtTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.PtxtTitle.Location = New System.Drawing.Point(67, 13)
        Me.PtxtTitle.Name = "PtxtTitle"
        Me.PtxtTitle.ReadOnly = True
        Me.PtxtTitle.Size = New System.Drawing.Size(80, 13)
        Me.PtxtTitle.TabIndex = 18
        '
        'pnlProgressBack
        '
        Me.pnlProgressBack.BackgroundImage = CType(resources.GetObject("pnlProgressBack.BackgroundImage"), System.Drawing.Image)
        Me.pnlProgressBack.Controls.Add(Me.pbLoadProgress)
        Me.pnlProgressBack.Controls.Add(Me.pbProgress1)
        Me.pnlProgressBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlProgressBack.Location = New System.Drawing.Point(16, 144)
        Me.pnlProgressBack.Name = "pnlProgressBack"
        Me.pnlProgressBack.Size = New System.Drawing.Size(112, 10)
        Me.pnlProgressBack.TabIndex = 6
        '
        'pbLoadProgress
        '
        Me.pbLoadProgress.BackColor = System.Drawing.Color.Gray
        Me.pbLoadProgress.Location = New System.Drawing.Point(0, 0)
        Me.pbLoadProgress.Name = "pbLoadProgress"
        Me.pbLoadProgress.Size = New System.Drawing.Size(1, 11)
        Me.pbLoadProgress.TabIndex = 1
        Me.pbLoadProgress.TabStop = False
        '
        'pbProgress1
        '
        Me.pbProgress1.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbProgress1.Enabled = False
        Me.pbProgress1.Image = CType(resources.GetObject("pbProgress1.Image"), System.Drawing.Image)
        Me.pbProgress1.Location = New System.Drawing.Point(0, 0)
        Me.pbProgress1.Name = "pbProgress1"
        Me.pbProgress1.Size = New System.Drawing.Size(0, 10)
        Me.pbProgress1.TabIndex = 0
        Me.pbProgress1.TabStop = False
        '
        'PtxtEpisode
        '
        Me.PtxtEpisode.BackAlpha = 30
        Me.PtxtEpisode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PtxtEpisode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PtxtEpisode.Cursor = System.Windows.Forms.Cursors.Default
        Me.PtxtEpisode.Location = New System.Drawing.Point(3, 85)
        Me.PtxtEpisode.Name = "PtxtEpisode"
        Me.PtxtEpisode.ReadOnly = True
        Me.PtxtEpisode.Size = New System.Drawing.Size(144, 13)
        Me.PtxtEpisode.TabIndex = 25
        '
        'PlblState
        '
        Me.PlblState.BackAlpha = 30
        Me.PlblState.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PlblState.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlblState.Cursor = System.Windows.Forms.Cursors.Default
        Me.PlblState.Location = New System.Drawing.Point(6, 125)
        Me.PlblState.Name = "PlblState"
        Me.PlblState.ReadOnly = True
        Me.PlblState.Size = New System.Drawing.Size(139, 13)
        Me.PlblState.TabIndex = 26
        '
        'APTB_BACK
        '
        Me.APTB_BACK.BackAlpha = 30
        Me.APTB_BACK.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.APTB_BACK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.APTB_BACK.Cursor = System.Windows.Forms.Cursors.Default
        Me.APTB_BACK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.APTB_BACK.Location = New System.Drawing.Point(0, 0)
        Me.APTB_BACK.Multiline = True
        Me.APTB_BACK.Name = "APTB_BACK"
        Me.APTB_BACK.ReadOnly = True
        Me.APTB_BACK.ShortcutsEnabled = False
        Me.APTB_BACK.Size = New System.Drawing.Size(153, 200)
        Me.APTB_BACK.TabIndex = 27
        '
        'tmrPosition
        '
        Me.tmrPosition.Enabled = True
        Me.tmrPosition.Interval = 2
        '
        'tmrRefreshPlaying
        '
        Me.tmrRefreshPlaying.Enabled = True
        Me.tmrRefreshPlaying.Interval = 500
        '
        'pnlAbout
        '
        Me.pnlAbout.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlAbout.AutoScrollMargin = New System.Drawing.Size(8, 8)
        Me.pnlAbout.BackColor = System.Drawing.Color.Transparent
        Me.pnlAbout.Controls.Add(Me.Label6)
        Me.pnlAbout.Controls.Add(Me.txtCopyright)
        Me.pnlAbout.Controls.Add(Me.Label9)
        Me.pnlAbout.Controls.Add(Me.TextBox1)
        Me.pnlAbout.Controls.Add(Me.Label13)
        Me.pnlAbout.Controls.Add(Me.Label10)
        Me.pnlAbout.Controls.Add(Me.Label7)
        Me.pnlAbout.Controls.Add(Me.Label2)
        Me.pnlAbout.Controls.Add(Me.Label1)
        Me.pnlAbout.Controls.Add(Me.PictureBox7)
        Me.pnlAbout.Location = New System.Drawing.Point(846, 53)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(153, 201)
        Me.pnlAbout.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(4, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 12)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Special Thanks:"
        '
        'txtCopyright
        '
        Me.txtCopyright.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopyright.Location = New System.Drawing.Point(4, 158)
        Me.txtCopyright.Name = "txtCopyright"
        Me.txtCopyright.Size = New System.Drawing.Size(145, 45)
        Me.txtCopyright.TabIndex = 19
        Me.txtCopyright.Text = "Label6"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(41, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 12)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Programmer/Design:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(3, 80)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(148, 74)
        Me.TextBox1.TabIndex = 16
        Me.TextBox1.Text = "Jordan P" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Casey M, Robin K, Taylor " & _
            "B" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ZBobb AlphaBlend TextBoxes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Atom.NET" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Podcast Search Service" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Windows Media Player" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Morgan E" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "www.xtremevbtalk.com" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GlassButt" & _
            "on (www.buttons-lib.example)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(42, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 12)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "#name"
        Me.ToolTip1.SetToolTip(Me.Label13, "click to send e-mail")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(70, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Build "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Version "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "NP "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(3, 30)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(36, 35)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 7
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Sam T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(sam@staff.example)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XQZ")
        '
        'notficnTray
        '
        Me.notficnTray.ContextMenuStrip = Me.cmnusTray
        Me.notficnTray.Icon = CType(resources.GetObject("notficnTray.Icon"), System.Drawing.Icon)
        Me.notficnTray.Text = "NP PodCast Player"
        Me.notficnTray.Visible = True
        '
        'cmnusTray
        '
        Me.cmnusTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem5, Me.ShowToolStripMenuItem, Me.HideToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.cmnusTray.Name = "cmnusTray"
        Me.cmnusTray.Size = New System.Drawing.Size(134, 136)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NowPlayingToolStripMenuItem, Me.EpisodesToolStripMenuItem, Me.PodCastsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.HideToolStripMenuItem1})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Menu"
        '
        'NowPlayingToolStripMenuItem
        '
        Me.NowPlayingToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.NowPlayingToolStripMenuItem.Image = CType(resources.GetObject("NowPlayingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NowPlayingToolStripMenuItem.Name = "NowPlayingToolStripMenuItem"
        Me.NowPlayingToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NowPlayingToolStripMenuItem.Text = " Now Playing"
        '
        'EpisodesToolStripMenuItem
        '
        Me.EpisodesToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.EpisodesToolStripMenuItem.Image = CType(resources.GetObject("EpisodesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EpisodesToolStripMenuItem.Name = "EpisodesToolStripMenuItem"
        Me.EpisodesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EpisodesToolStripMenuItem.Text = " Episodes"
        '
        'PodCastsToolStripMenuItem
        '
        Me.PodCastsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.PodCastsToolStripMenuItem.Image = CType(resources.GetObject("PodCastsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PodCastsToolStripMenuItem.Name = "PodCastsToolStripMenuItem"
        Me.PodCastsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PodCastsToolStripMenuItem.Text = "PodCasts"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'HideToolStripMenuItem1
        '
        Me.HideToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.HideToolStripMenuItem1.Image = CType(resources.GetObject("HideToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HideToolStripMenuItem1.Name = "HideToolStripMenuItem1"
        Me.HideToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.HideToolStripMenuItem1.Text = "Hide"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.BackColor = System.Drawing.Color.White
        Me.ToolStripMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.PauseToolStripMenuItem, Me.StopToolStripMenuItem, Me.VolumeToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem2.Text = "Playing"
        '
        'VolumeToolStripMenuItem
        '
        Me.VolumeToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.VolumeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpToolStripMenuItem, Me.DownToolStripMenuItem, Me.MuteToolStripMenuItem})
        Me.VolumeToolStripMenuItem.Image = CType(resources.GetObject("VolumeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VolumeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VolumeToolStripMenuItem.Name = "VolumeToolStripMenuItem"
        Me.VolumeToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.VolumeToolStripMenuItem.Text = "Volume"
        '
        'UpToolStripMenuItem
        '
        Me.UpToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.UpToolStripMenuItem.Name = "UpToolStripMenuItem"
        Me.UpToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.UpToolStripMenuItem.Text = "Up"
        '
        'DownToolStripMenuItem
        '
        Me.DownToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DownToolStripMenuItem.Name = "DownToolStripMenuItem"
        Me.DownToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.DownToolStripMenuItem.Text = "Down"
        '
        'MuteToolStripMenuItem
        '
        Me.MuteToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.MuteToolStripMenuItem.Image = CType(resources.GetObject("MuteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MuteToolStripMenuItem.Name = "MuteToolStripMenuItem"
        Me.MuteToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.MuteToolStripMenuItem.Text = "Mute"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.BackColor = System.Drawing.Color.White
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewsToolStripMenuItem, Me.ForumsToolStripMenuItem, Me.GalleriesToolStripMenuItem, Me.TopToolStripMenuItem, Me.RPGToolStripMenuItem, Me.MugglesInteractToolStripMenuItem, Me.ChatToolStripMenuItem})
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem5.Text = "TormeRen"
        '
        'NewsToolStripMenuItem
        '
        Me.NewsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.NewsToolStripMenuItem.Image = CType(resources.GetObject("NewsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewsToolStripMenuItem.Name = "NewsToolStripMenuItem"
        Me.NewsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.NewsToolStripMenuItem.Text = "News"
        '
        'ForumsToolStripMenuItem
        '
        Me.ForumsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ForumsToolStripMenuItem.Image = CType(resources.GetObject("ForumsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ForumsToolStripMenuItem.Name = "ForumsToolStripMenuItem"
        Me.ForumsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ForumsToolStripMenuItem.Text = "Forums"
        '
        'GalleriesToolStripMenuItem
        '
        Me.GalleriesToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.GalleriesToolStripMenuItem.Image = CType(resources.GetObject("GalleriesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GalleriesToolStripMenuItem.Name = "GalleriesToolStripMenuItem"
        Me.GalleriesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.GalleriesToolStripMenuItem.Text = "Galleries"
        '
        'TopToolStripMenuItem
        '
        Me.TopToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.TopToolStripMenuItem.Image = CType(resources.GetObject("TopToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TopToolStripMenuItem.Name = "TopToolStripMenuItem"
        Me.TopToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TopToolStripMenuItem.Text = " Topsites"
        '
        'RPGToolStripMenuItem
        '
        Me.RPGToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.RPGToolStripMenuItem.Image = CType(resources.GetObject("RPGToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RPGToolStripMenuItem.Name = "RPGToolStripMenuItem"
        Me.RPGToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RPGToolStripMenuItem.Text = "RPG"
        '
        'MugglesInteractToolStripMenuItem
        '
        Me.MugglesInteractToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.MugglesInteractToolStripMenuItem.Image = CType(resources.GetObject("MugglesInteractToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MugglesInteractToolStripMenuItem.Name = "MugglesInteractToolStripMenuItem"
        Me.MugglesInteractToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.MugglesInteractToolStripMenuItem.Text = "Muggles Interact"
        '
        'ChatToolStripMenuItem
        '
        Me.ChatToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ChatToolStripMenuItem.Image = CType(resources.GetObject("ChatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChatToolStripMenuItem.Name = "ChatToolStripMenuItem"
        Me.ChatToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ChatToolStripMenuItem.Text = "Chat"
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ShowToolStripMenuItem.Image = CType(resources.GetObject("ShowToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.HideToolStripMenuItem.Image = CType(resources.GetObject("HideToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.HideToolStripMenuItem.Text = "Hide"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.CloseToolStripMenuItem.Image = CType(resources.GetObject("CloseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'imagesControls
        '
        Me.imagesControls.ImageStream = CType(resources.GetObject("imagesControls.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagesControls.TransparentColor = System.Drawing.Color.Transparent
        Me.imagesControls.Images.SetKeyName(0, "Play.png")
        Me.imagesControls.Images.SetKeyName(1, "Play2.png")
        Me.imagesControls.Images.SetKeyName(2, "Pause.png")
        Me.imagesControls.Images.SetKeyName(3, "Pause2.png")
        Me.imagesControls.Images.SetKeyName(4, "Stop.png")
        Me.imagesControls.Images.SetKeyName(5, "Stop2.png")
        Me.imagesControls.Images.SetKeyName(6, "Volume.png")
        Me.imagesControls.Images.SetKeyName(7, "Volume2.png")
        Me.imagesControls.Images.SetKeyName(8, "Mute.png")
        '
        'txtToFocus
        '
        Me.txtToFocus.Location = New System.Drawing.Point(955, 6)
        Me.txtToFocus.MaxLength = 1
        Me.txtToFocus.Name = "txtToFocus"
        Me.txtToFocus.Size = New System.Drawing.Size(26, 20)
        Me.txtToFocus.TabIndex = 12
        '
        'webClient
        '
        Me.webClient.BaseAddress = ""
        Me.webClient.CachePolicy = Nothing
        Me.webClient.Credentials = Nothing
        Me.webClient.Encoding = CType(resources.GetObject("webClient.Encoding"), System.Text.Encoding)
        Me.webClient.Headers = CType(resources.GetObject("webClient.Headers"), System.Net.WebHeaderCollection)
        Me.webClient.QueryString = CType(resources.GetObject("webClient.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.webClient.UseDefaultCredentials = False
        '
        'pbRes_Download2
        '
        Me.pbRes_Download2.Image = CType(resources.GetObject("pbRes_Download2.Image"), System.Drawing.Image)
        Me.pbRes_Download2.Location = New System.Drawing.Point(923, 5)
        Me.pbRes_Download2.Name = "pbRes_Download2"
        Me.pbRes_Download2.Size = New System.Drawing.Size(26, 24)
        Me.pbRes_Download2.TabIndex = 13
        Me.pbRes_Download2.TabStop = False
        '
        'pbRes_Download1
        '
        Me.pbRes_Download1.Image = My.Resources.Resources.DownloadEpisode
        Me.pbRes_Download1.Location = New System.Drawing.Point(892, 5)
        Me.pbRes_Download1.Name = "pbRes_Download1"
        Me.pbRes_Download1.Size = New System.Drawing.Size(26, 24)
        Me.pbRes_Download1.TabIndex = 14
        Me.pbRes_Download1.TabStop = False
        '
        'imagesMisc
        '
        Me.imagesMisc.ImageStream = CType(resources.GetObject("imagesMisc.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagesMisc.TransparentColor = System.Drawing.Color.Transparent
        Me.imagesMisc.Images.SetKeyName(0, "Blank PodCast")
        Me.imagesMisc.Images.SetKeyName(1, "LoadError")
        '
        'DD_lblToDo
        '
        Me.DD_lblToDo.AllowDrop = True
        Me.DD_lblToDo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DD_lblToDo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DD_lblToDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD_lblToDo.Image = My.Resources.Resources.backi
        Me.DD_lblToDo.Location = New System.Drawing.Point(26, 24)
        Me.DD_lblToDo.Name = "DD_lblToDo"
        Me.DD_lblToDo.Padding = New System.Windows.Forms.Padding(22, 0, 0, 0)
        Me.DD_lblToDo.Size = New System.Drawing.Size(152, 26)
        Me.DD_lblToDo.TabIndex = 15
        Me.DD_lblToDo.Text = "Podcasts"
        Me.DD_lblToDo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DD_lblDropDown
        '
        Me.DD_lblDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DD_lblDropDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DD_lblDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD_lblDropDown.Image = CType(resources.GetObject("DD_lblDropDown.Image"), System.Drawing.Image)
        Me.DD_lblDropDown.Location = New System.Drawing.Point(158, 25)
        Me.DD_lblDropDown.Name = "DD_lblDropDown"
        Me.DD_lblDropDown.Size = New System.Drawing.Size(19, 24)
        Me.DD_lblDropDown.TabIndex = 16
        Me.DD_lblDropDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DD_pbIcon
        '
        Me.DD_pbIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DD_pbIcon.Image = CType(resources.GetObject("DD_pbIcon.Image"), System.Drawing.Image)
        Me.DD_pbIcon.Location = New System.Drawing.Point(28, 26)
        Me.DD_pbIcon.Name = "DD_pbIcon"
        Me.DD_pbIcon.Padding = New System.Windows.Forms.Padding(2)
        Me.DD_pbIcon.Size = New System.Drawing.Size(21, 21)
        Me.DD_pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.DD_pbIcon.TabIndex = 17
        Me.DD_pbIcon.TabStop = False
        '
        'DD_cmsDown
        '
        Me.DD_cmsDown.AutoSize = False
        Me.DD_cmsDown.BackColor = System.Drawing.Color.White
        Me.DD_cmsDown.DropShadowEnabled = False
        Me.DD_cmsDown.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PodCastsToolStripMenuItem1, Me.NowPlayingToolStripMenuItem1, Me.YourPodCastsToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.HideToolStripMenuItem2, Me.CloseToolStripMenuItem1})
        Me.DD_cmsDown.Name = "DD_cmsDown"
        Me.DD_cmsDown.ShowItemToolTips = False
        Me.DD_cmsDown.Size = New System.Drawing.Size(152, 158)
        '
        'PodCastsToolStripMenuItem1
        '
        Me.PodCastsToolStripMenuItem1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PodCastsToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PodCastsToolStripMenuItem1.Image = CType(resources.GetObject("PodCastsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PodCastsToolStripMenuItem1.Name = "PodCastsToolStripMenuItem1"
        Me.PodCastsToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.PodCastsToolStripMenuItem1.Text = "Now Playing"
        '
        'NowPlayingToolStripMenuItem1
        '
        Me.NowPlayingToolStripMenuItem1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NowPlayingToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NowPlayingToolStripMenuItem1.Image = CType(resources.GetObject("NowPlayingToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.NowPlayingToolStripMenuItem1.Name = "NowPlayingToolStripMenuItem1"
        Me.NowPlayingToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.NowPlayingToolStripMenuItem1.Text = "Episodes"
        '
        'YourPodCastsToolStripMenuItem
        '
        Me.YourPodCastsToolStripMenuItem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.YourPodCastsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YourPodCastsToolStripMenuItem.Image = CType(resources.GetObject("YourPodCastsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.YourPodCastsToolStripMenuItem.Name = "YourPodCastsToolStripMenuItem"
        Me.YourPodCastsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.YourPodCastsToolStripMenuItem.Text = "Podcasts"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripMenuItem4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem4.Text = "Settings"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem3.Text = "About"
        '
        'HideToolStripMenuItem2
        '
        Me.HideToolStripMenuItem2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.HideToolStripMenuItem2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HideToolStripMenuItem2.Image = CType(resources.GetObject("HideToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.HideToolStripMenuItem2.Name = "HideToolStripMenuItem2"
        Me.HideToolStripMenuItem2.Size = New System.Drawing.Size(160, 22)
        Me.HideToolStripMenuItem2.Text = "Hide"
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CloseToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseToolStripMenuItem1.Image = CType(resources.GetObject("CloseToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.CloseToolStripMenuItem1.Text = "Close"
        '
        'tooltipFileTypes
        '
        Me.tooltipFileTypes.ToolTipTitle = "Playable File Types"
        '
        'tooltipMadeFor
        '
        Me.tooltipMadeFor.ToolTipTitle = "Made For"
        '
        'tmrFade
        '
        Me.tmrFade.Interval = 1
        '
        'pbResNewBack
        '
        Me.pbResNewBack.Image = CType(resources.GetObject("pbResNewBack.Image"), System.Drawing.Image)
        Me.pbResNewBack.Location = New System.Drawing.Point(863, 5)
        Me.pbResNewBack.Name = "pbResNewBack"
        Me.pbResNewBack.Size = New System.Drawing.Size(25, 24)
        Me.pbResNewBack.TabIndex = 18
        Me.pbResNewBack.TabStop = False
        '
        'ErrorViewControl1
        '
        Me.ErrorViewControl1.BackColor = System.Drawing.Color.Transparent
        Me.ErrorViewControl1.ErrorImage = My.Resources.Resources.ErrorBack5
        Me.ErrorViewControl1.ErrorShowing = True
        Me.ErrorViewControl1.Location = New System.Drawing.Point(63, 190)
        Me.ErrorViewControl1.Name = "ErrorViewControl1"
        Me.ErrorViewControl1.ParentListBox = Me.lstEpisodes
        Me.ErrorViewControl1.Size = New System.Drawing.Size(79, 59)
        Me.ErrorViewControl1.TabIndex = 19
        '
        'lstEpisodes
        '
        Me.lstEpisodes.AutoScroll = True
        Me.lstEpisodes.BackgroundImage = My.Resources.Resources.ErrorBack5
        Me.lstEpisodes.ItemSpacing = 0
        Me.lstEpisodes.ItemTransparency = 100
        Me.lstEpisodes.Location = New System.Drawing.Point(2, 27)
        Me.lstEpisodes.Name = "lstEpisodes"
        Me.lstEpisodes.SelectedItem = Nothing
        Me.lstEpisodes.Size = New System.Drawing.Size(151, 173)
        Me.lstEpisodes.TabIndex = 5
        '
        'lstPodCasts
        '
        Me.lstPodCasts.AutoScroll = True
        Me.lstPodCasts.ItemSpacing = 0
        Me.lstPodCasts.ItemTransparency = 100
        Me.lstPodCasts.Location = New System.Drawing.Point(2, 26)
        Me.lstPodCasts.Name = "lstPodCasts"
        Me.lstPodCasts.SelectedItem = Nothing
        Me.lstPodCasts.Size = New System.Drawing.Size(151, 173)
        Me.lstPodCasts.TabIndex = 6
        '
        'PlayControl
        '
        Me.PlayControl.AutomaticallySyncWithMenuItems = True
        Me.PlayControl.AutoPlay = True
        Me.PlayControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PlayControl.DisabledIconColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PlayControl.DisabledIconTransparencyAsAlpha = 150
        Me.PlayControl.DisabledItemCursor = System.Windows.Forms.Cursors.Default
        Me.PlayControl.EnabledItemCursor = System.Windows.Forms.Cursors.Hand
        Me.PlayControl.IconColor = System.Drawing.Color.Black
        Me.PlayControl.IconShadowColor = System.Drawing.Color.White
        Me.PlayControl.IconSize = New System.Drawing.Size(10, 10)
        Me.PlayControl.IconSpacing = 8
        Me.PlayControl.Location = New System.Drawing.Point(20, 172)
        Me.PlayControl.Mute = False
        Me.PlayControl.Name = "PlayControl"
        Me.PlayControl.PauseEnabled = False
        Me.PlayControl.PlayEnabled = False
        Me.PlayControl.Size = New System.Drawing.Size(115, 18)
        Me.PlayControl.StopEnabled = False
        Me.PlayControl.Sync_Pause = Me.PauseToolStripMenuItem
        Me.PlayControl.Sync_Play = Me.PlayToolStripMenuItem
        Me.PlayControl.Sync_Stop = Me.StopToolStripMenuItem
        Me.PlayControl.SyncMenuItemsIcons = True
        Me.PlayControl.TabIndex = 37
        Me.PlayControl.URL = ""
        Me.PlayControl.Volume = 50
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1036, 272)
        Me.Controls.Add(Me.ErrorViewControl1)
        Me.Controls.Add(Me.pbResNewBack)
        Me.Controls.Add(Me.DD_pbIcon)
        Me.Controls.Add(Me.DD_lblDropDown)
        Me.Controls.Add(Me.DD_lblToDo)
        Me.Controls.Add(Me.pbRes_Download1)
        Me.Controls.Add(Me.pbRes_Download2)
        Me.Controls.Add(Me.txtToFocus)
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.pnlPodCasts)
        Me.Controls.Add(Me.pnlEpisodes)
        Me.Controls.Add(Me.pnlSettings)
        Me.Controls.Add(Me.pnlNowPlaying)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.TransparencyKey = System.Drawing.Color.Maroon
        Me.pnlEpisodes.ResumeLayout(False)
        Me.pnlPodCasts.ResumeLayout(False)
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        CType(Me.pbsetBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbsetDockDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbsetOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNowPlaying.ResumeLayout(False)
        Me.pnlNowPlaying.PerformLayout()
        Me.pnlVolume.ResumeLayout(False)
        CType(Me.pbVolumeLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PpbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlayingExtra.ResumeLayout(False)
        CType(Me.pbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbWebsite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEpisodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProgressBack.ResumeLayout(False)
        CType(Me.pbLoadProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbProgress1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAbout.ResumeLayout(False)
        Me.pnlAbout.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnusTray.ResumeLayout(False)
        CType(Me.pbRes_Download2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRes_Download1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DD_pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DD_cmsDown.ResumeLayout(False)
        CType(Me.pbResNewBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
