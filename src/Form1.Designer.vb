Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents imagesControls As System.Windows.Forms.ImageList
    Friend WithEvents lblbtnViewEpisodes As System.Windows.Forms.Label
    Friend WithEvents txtToFocus As System.Windows.Forms.TextBox
    Friend WithEvents pnlVolume As System.Windows.Forms.Panel
    Friend WithEvents pbVolumeLevel As System.Windows.Forms.PictureBox
    Friend WithEvents lblbtnEdit As System.Windows.Forms.Label
    Friend WithEvents pbDownload As System.Windows.Forms.PictureBox
    Friend WithEvents pbWebsite As System.Windows.Forms.PictureBox
    Friend WithEvents webClient As System.Net.WebClient
    Friend WithEvents pbRes_Download2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbRes_Download1 As System.Windows.Forms.PictureBox
    Friend WithEvents imagesMisc As System.Windows.Forms.ImageList
    Friend WithEvents pbEpisodes As System.Windows.Forms.PictureBox
    Friend WithEvents DD_lblToDo As System.Windows.Forms.Label
    Friend WithEvents DD_lblDropDown As System.Windows.Forms.Label
    Friend WithEvents DD_pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents DD_cmsDown As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PodCastsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NowPlayingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YourPodCastsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooltipFileTypes As System.Windows.Forms.ToolTip
    Friend WithEvents tooltipMadeFor As System.Windows.Forms.ToolTip
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PtxtTitle As ZBobb.AlphaBlendTextBox
    Friend WithEvents PtxtCopyright As ZBobb.AlphaBlendTextBox
    Friend WithEvents PtxtEpisode As ZBobb.AlphaBlendTextBox
    Friend WithEvents PlblState As ZBobb.AlphaBlendTextBox
    Friend WithEvents lblDuration As ZBobb.AlphaBlendTextBox
    Friend WithEvents lblCurProgress As ZBobb.AlphaBlendTextBox
    Friend WithEvents abtbEpisode As ZBobb.AlphaBlendTextBox
    Friend WithEvents abtbTitle As ZBobb.AlphaBlendTextBox
    Friend WithEvents lblbtnSearchAddFeed As System.Windows.Forms.Label
    Friend WithEvents APTB_BACK As ZBobb.AlphaBlendTextBox
    Friend WithEvents pbDetails As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPlayingExtra As System.Windows.Forms.Panel
    Friend WithEvents llbsetResetSettings As System.Windows.Forms.LinkLabel
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents cbsetAutoPlay As System.Windows.Forms.CheckBox
    Friend WithEvents Rating1 As PorCastPlayerControls.Rating
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForumsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GalleriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
