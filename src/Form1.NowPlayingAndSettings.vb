' Handles the now-playing panel and the settings page of the main form. Dragging on the volume
' panel maps the mouse position to the height of a level bar and then to the player volume. The
' website, details and download buttons each act on the current episode. The download handlers
' coordinate through isBusy and DownloadFileName, so one click starts a download and the next
' cancels it. Each settings control loads the stored settings, changes one field, saves them and
' applies the change live. StartupSettingsLoad pushes stored values into those controls, which can
' raise the same handlers when a value changes.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tray icon whose balloon tips report the outcome of each download when it finishes.
    ''' </summary>
    Public WithEvents notficnTray As System.Windows.Forms.NotifyIcon

    ''' <summary>
    ''' Acts only while VolumeDragDown is set. The mouse Y is turned into a bar height measured from
    ''' the panel's bottom. Above the panel gives the full height minus 4, below it gives 0, and
    ''' otherwise the height is Height - Y - 2. For a 104-pixel panel with Y = 52, the bar is 50
    ''' high.
    ''' </summary>
    Private Sub pnlVolume_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlVolume.MouseMove
        If VolumeDragDown Then
            If e.Y < 0 Then
                pbVolumeLevel.Height = pnlVolume.Height - 4
            ElseIf e.Y - 4 > pnlVolume.Height - 4 Then
                pbVolumeLevel.Height = 0
            Else
                pbVolumeLevel.Height = pnlVolume.Height - e.Y - 2
            End If
            'Calculates from level to a 0 to 100 percent

            Try
                ' Turns the bar height into a percentage of the panel height. A 50-pixel bar in a
                ' 104-pixel panel gives 50 / 1.04, about 48. Because the top clamp stops 4 pixels
                ' short of the full height, 100 is not quite reached.
                PlayControl.Volume = pbVolumeLevel.Height / (pnlVolume.Height / 100)
            Catch ex As Exception
                pbProgress1.Height = 0
            End Try

            ' Updates the speaker icon so it follows the new level, showing the mute image when
            ' the volume reaches 0.
            CHECKVOLUME()
        End If
    End Sub

    ''' <summary>
    ''' Releasing the button ends the drag and closes the volume popup, then refreshes the icon one
    ''' final time.
    ''' </summary>
    Private Sub pnlVolume_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlVolume.MouseUp
        VolumeDragDown = False
        pnlVolume.Visible = False
        CHECKVOLUME()

    End Sub
    ''' <summary>
    ''' If pnlVolume held the focus, moving focus elsewhere raises this event and closes the popup.
    ''' </summary>
    Private Sub pnlVolume_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlVolume.Validated
        pnlVolume.Visible = False
    End Sub
    Private Sub pnlNowPlaying_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlNowPlaying.Click
        pnlVolume.Visible = False
    End Sub


    ''' <summary>
    ''' Toggles the album art between two fixed sizes, but only when an image is loaded. Any size
    ''' other than the small one switches to small, so an unexpected size resets to small. Both
    ''' locations are (1, 0), so only the size changes.
    ''' </summary>
    Private Sub PpbImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PpbImage.Click
        Dim SmallSize As New Size With {.Width = 63, .Height = 68}
        Dim LargeSize As New Size With {.Width = 152, .Height = 140}
        Dim SmallLocation As New Point With {.X = 1, .Y = 0}
        Dim LargeLocation As New Point With {.X = 1, .Y = 0}
        If PpbImage.Image IsNot Nothing Then
            If PpbImage.Size = SmallSize Then
                PpbImage.Size = LargeSize
                PpbImage.Location = LargeLocation

            Else
                PpbImage.Size = SmallSize
                PpbImage.Location = SmallLocation
            End If
            pnlVolume.Visible = False
        End If
    End Sub

    Public Enum WebsiteLinkTypes
        LinkNews
        LinkForums
        LinkGalleries
        LinkTopsites
        LinkRPG
        LinkMugglesInteract
        LinkChat
    End Enum

    ''' <summary>
    ''' Only a left click opens the site. The form is hidden first when HideOnLink is set.
    ''' </summary>
    Private Sub pbWebsite_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbWebsite.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            pnlVolume.Visible = False
            ' A scheme is added, unless it has one, so the shell treats the path as a web address
            ' for the default browser rather than as a local file.
            If WebsitePath.StartsWith("http://") = False And WebsitePath.StartsWith("https://") = False Then
                ' The field itself is rewritten, so the prefix stays for later clicks and is never
                ' added twice.
                WebsitePath = "http://" & WebsitePath
            End If
            ' Using a web address as FileName relies on the shell to hand it to the default
            ' browser.
            Dim p As New Process
            p.StartInfo.FileName = WebsitePath
            If HideOnLink Then
                Me.Hide()
            End If
            p.Start()
        End If
    End Sub
    ''' <summary>
    ''' Fills a new details window from the RSS arrays at the current PlayArrayNum. It copies
    ''' TopMost so an always-on-top main form does not cover the window.
    ''' </summary>
    Private Sub pbDetails_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbDetails.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim epd As New EpisodeDetails
            epd.txtPodCast.Text = NowPodCast_.PodCast_Title
            epd.txtEpisode.Text = RSS1.Item_Title(PlayArrayNum)
            epd.txtDuration.Text = RSS1.Item_Duration(PlayArrayNum)
            epd.txtReleaseDate.Text = RSS1.Item_Date(PlayArrayNum)
            epd.txtDescription.Text = RSS1.Item_Summary(PlayArrayNum)
            epd.TopMost = Me.TopMost
            epd.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs after a download finishes, fails or is cancelled. Clearing isBusy first lets the next
    ''' click on the download button start a new download instead of cancelling.
    ''' </summary>
    Private Sub webClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles webClient.DownloadFileCompleted
        isBusy = False
        ' A cancelled download's file, named by its token, is deleted once the download lets go of it.
        If e.Cancelled AndAlso System.IO.File.Exists(e.UserState) Then Kill(e.UserState)
        notficnTray.BalloonTipTitle = "Downloading Episode"
        notficnTray.BalloonTipText = "Download Complete"


        ' Whatever the outcome, the button image goes back to the idle one and the balloon reports
        ' success or the error's message.
        If e.Error Is Nothing Then
            notficnTray.BalloonTipTitle = "Downloading Episode"
            notficnTray.BalloonTipText = "Download Complete"
            pbDownload.Image = pbRes_Download1.Image
        Else
            Try
                notficnTray.BalloonTipTitle = "Downloading Episode"
                notficnTray.BalloonTipText = "Download not complete:" & vbLf & e.Error.Message
            Catch ex As Exception

            End Try
            pbDownload.Image = pbRes_Download1.Image
        End If
        ' The balloon is shown with a requested timeout of 3000 milliseconds.
        notficnTray.ShowBalloonTip(3000)

    End Sub


    ''' <summary>
    ''' Keeps the hover text on the download button showing the live percentage while bytes arrive.
    ''' </summary>
    Private Sub webClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles webClient.DownloadProgressChanged
        ToolTip1.SetToolTip(pbDownload, "Downloading... " & e.ProgressPercentage & "% [click to cancel]")
    End Sub

    ''' <summary>
    ''' Acts as a toggle. When a download is running it cancels it and removes the partial file.
    ''' Otherwise it asks where to save FileName, which is treated as the source URL, and starts an
    ''' asynchronous download.
    ''' </summary>
    Private Sub downloadit(ByVal FileName As String)
        If isBusy Then
            ' CancelAsync returns at once. The completed handler runs later with Cancelled set and
            ' deletes the file named by the user state.
            webClient.CancelAsync()
            isBusy = False
            Try
                ' Kill raises an error when the file is missing, hence the existence check. Any
                ' other failure to delete, such as a file the download still holds, is ignored so
                ' the cancel still completes; the file is deleted again when the download ends.
                If System.IO.File.Exists(DownloadFileName) Then
                    Kill(DownloadFileName)
                End If
            Catch ex As Exception

            End Try
            DownloadFileName = ""
        Else
            Try
                'setup a save box to ask the file locaiton
                Dim fd As New SaveFileDialog

                ' The suggested save name comes from the last part of the URL. '?' is stripped
                ' because it cannot appear in a Windows file name, and '=' is stripped along with
                ' it.
                Dim EpisodeTitle As String = StripPath(PlayControl.URL)

                EpisodeTitle = EpisodeTitle.Replace("?", "")
                EpisodeTitle = EpisodeTitle.Replace("=", "")

                Dim getext As String = GetExtension(PlayControl.URL)

                ' Builds a filter that shows only the URL's extension. For "mp3" it is "mp3 files
                ' (*.mp3)|*.mp3".
                fd.Filter = getext & " files (*." & getext & ")|*." & getext
                fd.FileName = EpisodeTitle
                'handles the diologresult
                Dim result As DialogResult = fd.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then

                    Dim uriNew As Uri
                    ' A malformed URL throws UriFormatException here, before anything starts. The
                    ' catch below shows its message.
                    uriNew = New Uri(FileName)

                    ' The chosen path is passed twice: once as the target and once as the user
                    ' state, which the completed handler uses to find the file after a cancel.
                    Me.webClient.DownloadFileAsync(uriNew, fd.FileName, fd.FileName)
                    ToolTip1.SetToolTip(pbDownload, "Cancel Download")
                    pbDownload.Image = pbRes_Download2.Image
                    ' The busy state and the file name are recorded only after the download has
                    ' started, so a cancelled save dialog leaves the toggle idle.
                    isBusy = True
                    DownloadFileName = fd.FileName
                End If
            Catch ex As UriFormatException
                MessageBox.Show(ex.Message)

            End Try
        End If

    End Sub

    Private Sub pbDownload_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbDownload.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            pnlVolume.Visible = False
            ' The current player URL is both the download source and the source of the suggested
            ' file name.
            downloadit(PlayControl.URL)
        End If
    End Sub

    ''' <summary>
    ''' Sends focus to txtToFocus when any of these surfaces is clicked. If the volume panel had
    ''' focus, it loses it and its Validated handler hides it.
    ''' </summary>
    Private Sub abtbEpisode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlAbout.MouseDown, lblDuration.MouseDown, lblCurProgress.MouseDown, abtbEpisode.MouseDown, abtbTitle.MouseDown, APTB_BACK.MouseDown
        txtToFocus.Focus()
    End Sub
    Private Sub pbEpisodes_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbEpisodes.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            pnlVolume.Visible = False
            ' Brings the episode list to the front and then lets CheckTopMostPanel react to which
            ' panel is now on top.
            pnlEpisodes.BringToFront()
            CheckTopMostPanel()

        End If
    End Sub

    ''' <summary>
    ''' Shows the mute image when the volume is 0 or the player is muted, and the normal speaker
    ''' image otherwise.
    ''' </summary>
    Public Sub CHECKVOLUME()
        If PlayControl.Volume = 0 Or PlayControl.Mute Then
            pbVolume.Image = imagesControls.Images("Mute.png")
        Else
            PlayControl.Mute = False
            pbVolume.Image = imagesControls.Images("Volume.png")
        End If

    End Sub

    Private Sub cbsetShowOnStartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetShowOnStartup.CheckedChanged
        ' Each settings handler starts from a freshly loaded store and changes one field before
        ' saving. This keeps the other stored settings intact.
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.ShowOnStart = cbsetShowOnStartup.Checked
        Store.SaveMainSettings()

        ' The choice is saved before the registry is touched. A failure here is ignored and leaves
        ' the stored setting changed: HKLM needs administrator rights, or the Run key may be
        ' absent. A value that is already gone is not deleted again.
        Try
            Dim key As RegistryKey
            ' Opened for writing. A null key or missing rights throws, and the catch below ignores
            ' it.
            key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            If Store.ShowOnStart Then
                key.SetValue("Sample PodCast Player", Application.ExecutablePath)
            Else
                ' Passing False makes the delete a no-op when the value does not exist.
                key.DeleteValue("Sample PodCast Player", False)
            End If
            key.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbsetAutoDock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetAutoDock.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.AutoDock = cbsetAutoDock.Checked
        Store.SaveMainSettings()
        ' Also updates the form's live AutoDock flag, so docking changes without a restart.
        AutoDock = cbsetAutoDock.Checked
        CheckTopMostPanel()
    End Sub

    Private Sub cbsetUsAlbumArtAsBackground_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetUsAlbumArtAsBackground.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.UseAlbumArt = cbsetUsAlbumArtAsBackground.Checked
        Store.SaveMainSettings()
        ' Applies the album-art background choice at once through NowPlayingTransparency.
        Call NowPlayingTransparency(cbsetUsAlbumArtAsBackground.Checked)
    End Sub

    Private Sub cbsetOpactity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetOpactity.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.UseTransparency = cbsetOpactity.Checked
        Store.SaveMainSettings()
        ' The dropdown menu is made 0.1 more opaque than the form, capped at 1. A level of 80
        ' gives a form at 0.8 and a menu at 0.9. At 95 the menu would exceed 1, so it stays at
        ' 0.95.
        If Store.UseTransparency = True Then
            Me.Opacity = Store.TransparencyLevel / 100
            Dim addone As Double
            addone = Store.TransparencyLevel / 100
            If addone + 0.1 <= 1 Then
                Me.DD_cmsDown.Opacity = addone + 0.1
            Else
                Me.DD_cmsDown.Opacity = addone
            End If
        Else
            ' Turning transparency off makes both the form and the menu fully opaque, but the
            ' stored level is kept.
            Me.Opacity = 1
            Me.DD_cmsDown.Opacity = 1
        End If
    End Sub

    ''' <summary>
    ''' The new level is always saved but only applied while transparency is enabled.
    ''' </summary>
    Private Sub tbsetOpacity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbsetOpacity.Scroll
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.TransparencyLevel = tbsetOpacity.Value
        Store.SaveMainSettings()
        If Store.UseTransparency = True Then
            Me.Opacity = Store.TransparencyLevel / 100
            Dim addone As Double
            addone = Store.TransparencyLevel / 100
            If addone + 0.1 <= 1 Then
                Me.DD_cmsDown.Opacity = addone + 0.1
            Else
                Me.DD_cmsDown.Opacity = addone
            End If
        End If
    End Sub

    Private Sub tbsetDockDistance_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbsetDockDistance.Scroll

        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.DockDistanceLevel = tbsetDockDistance.Value
        Store.SaveMainSettings()
        ' The live distance follows the slider here only when auto-dock is on.
        If Store.AutoDock = True Then
            DockDistanceLevel = Store.DockDistanceLevel
        End If
    End Sub

    ''' <summary>
    ''' Also fires when StartupSettingsLoad sets the slider's Value, so the live distance matches
    ''' the stored one at startup.
    ''' </summary>
    Private Sub tbsetDockDistance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbsetDockDistance.ValueChanged
        DockDistanceLevel = tbsetDockDistance.Value
    End Sub

    Private Sub cbsetAlwaysOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetAlwaysOnTop.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.AlwaysOnTop = cbsetAlwaysOnTop.Checked
        Store.SaveMainSettings()
        ' Applies the stored choice straight to the form's TopMost.
        Me.TopMost = Store.AlwaysOnTop
    End Sub

    Private Sub cbsetAutoPlay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetAutoPlay.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.AutoPlay = cbsetAutoPlay.Checked
        Store.SaveMainSettings()
        ' The player's AutoPlay follows the stored flag.
        If Store.AutoPlay = True Then
            PlayControl.AutoPlay = True
        Else
            PlayControl.AutoPlay = False
        End If
    End Sub

    Private Sub cbsetHideOnLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbsetHideOnLink.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.HideOnLink = cbsetHideOnLink.Checked
        Store.SaveMainSettings()
        ' Updates the live flag checked by the website and update links before they hide the form.
        If Store.HideOnLink = True Then
            HideOnLink = True
        Else
            HideOnLink = False
        End If
    End Sub

    ''' <summary>
    ''' Only stores the fading choice; no live field is changed here.
    ''' </summary>
    Private Sub cbsetFading_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSetFading.CheckedChanged
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        Store.UseFading = cbSetFading.Checked
        Store.SaveMainSettings()
    End Sub

    Private Sub llbsetResetSettings_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbsetResetSettings.LinkClicked
        ' Only Yes goes ahead. No and Cancel leave the ratings file alone.
        If MsgBox("Are you sure you would like to reset all episode ratings? This cannot be restored.", MsgBoxStyle.YesNoCancel, "Sample PodCast Player") = MsgBoxResult.Yes Then
            Dim Store As New PersistantStore
            Store.WriteStore("ratinglibrary.pfa", True)

            Store.WriteClose()
        End If
    End Sub

    Private Sub llbsetCheckForUpdates_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbsetCheckForUpdates.LinkClicked
        Dim p As New Process
        ' Opens in the default browser, hiding the form first when HideOnLink is set, the same as
        ' the website button.
        p.StartInfo.FileName = "http://www.updates.example/pplayer/"
        If HideOnLink Then
            Me.Hide()
        End If
        p.Start()
    End Sub

    Private Sub pbsetBackColor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbsetBackColor.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Raises the colour event with type 1, which the handler below takes as a request to
            ' open the colour picker.
            RaiseEvent MouseIsDownOnColor(1)
        End If

    End Sub

    ''' <summary>
    ''' Type 1 opens a colour dialog seeded with the stored colour. Any other type skips the dialog.
    ''' In every case the background is rebuilt from the stored colour and the controls are
    ''' recoloured.
    ''' </summary>
    Public Sub Form1_MouseIsDownOnColor(ByVal Type As Integer) Handles Me.MouseIsDownOnColor
        Dim Store As New PersistantStore
        Store.GetMainSettings()

        If Type = 1 Then
            Dim ColorDialog1 As New ColorDialog
            ColorDialog1.Color = Store.BackColor
            If ColorDialog1.ShowDialog() = DialogResult.OK Then
                ' A colour equal to TransparencyKey would show through as transparent, so its red
                ' channel is moved by one. Red 255 becomes 254, and red 10 becomes 11.
                If ColorDialog1.Color = TransparencyKey Then
                    Dim newcolorint As Integer
                    If ColorDialog1.Color.R = 255 Then
                        newcolorint = ColorDialog1.Color.R - 1
                    Else
                        newcolorint = ColorDialog1.Color.R + 1
                    End If
                    Store.BackColor = Color.FromArgb(255, newcolorint, ColorDialog1.Color.G, ColorDialog1.Color.B)
                Else
                    Store.BackColor = ColorDialog1.Color
                End If

                Store.SaveMainSettings()
            End If
        End If
        pbsetBackColor.BackColor = Store.BackColor

        ' Builds the new background from the overlay file in the application folder, the chosen
        ' colour and the pbResNewBack image.
        Dim OverlayToAdd As New BackColorOverlay(My.Application.Info.DirectoryPath & "\olayer.pnts", pbsetBackColor.BackColor, pbResNewBack.Image)

        ' The old background is released before the new one is built.
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
        Me.BackgroundImage = Nothing
        ' The old image was disposed and cleared above, so nothing refers to the freed bitmap when
        ' the new one is assigned.
        Me.BackgroundImage = OverlayToAdd.GetImage
        'Change the back concol of all the buttons
        ChangeAllColors(CType(Me.BackgroundImage, Bitmap).GetPixel((Me.BackgroundImage.Size.Width / 2), Me.BackgroundImage.Size.Height / 2))

    End Sub

    ''' <summary>
    ''' Copies every stored setting into its control. Setting a checkbox or slider to a different
    ''' value raises its handler, which saves the settings again and applies the value live.
    ''' </summary>
    Public Sub StartupSettingsLoad()
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        cbsetShowOnStartup.Checked = Store.ShowOnStart
        cbsetAutoDock.Checked = Store.AutoDock
        cbsetUsAlbumArtAsBackground.Checked = Store.UseAlbumArt
        cbsetOpactity.Checked = Store.UseTransparency
        cbsetAlwaysOnTop.Checked = Store.AlwaysOnTop
        ' The stored level must lie within the slider's Minimum to Maximum range, or setting Value
        ' throws ArgumentOutOfRangeException.
        tbsetOpacity.Value = Store.TransparencyLevel
        tbsetDockDistance.Value = Store.DockDistanceLevel
        cbsetAutoPlay.Checked = Store.AutoPlay
        cbsetHideOnLink.Checked = Store.HideOnLink
        cbSetFading.Checked = Store.UseFading
        pbsetBackColor.BackColor = Store.BackColor
        ' Runs after the controls are filled, so it sees the loaded auto-dock state.
        CheckTopMostPanel()
    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        Dim p As New Process
        ' A mailto address opens the default mail client through the shell.
        p.StartInfo.FileName = "mailto:support@mail.example"
        p.Start()
    End Sub

    Public Enum FormFadeTypes
        FadeShow
        FadeHide
        FadeClose
    End Enum

    ''' <summary>
    ''' Handler signature for MouseIsDownOnColor. Type 1 selects the colour-dialog path in
    ''' Form1_MouseIsDownOnColor.
    ''' </summary>
    Public Delegate Sub MouseIsDownOnColorEventHandler(ByVal Type As Integer)

    Private Sub PlayControl_StatusChange() Handles PlayControl.StatusChanged
        ' Mirrors the player's status text into the state label each time the status changes.
        PlblState.Text = PlayControl.Status()
    End Sub
End Class
