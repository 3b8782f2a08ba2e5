' Drives the main form's menus, panel switching, podcast feed list, episode loading, ratings, seek
' bar and pop-up volume slider. Feeds live in PodCastCollection and are persisted through
' PersistantStore; every add, edit or delete saves the collection, reloads it from the store and
' rebuilds the list, so list rows and collection indices stay in step. Choosing a feed fills
' lstEpisodes from a fresh RSSReader and copies the feed's details into NowPodCast_. Activating an
' episode then reads those details, points PlayControl at the episode link, fetches cover art and
' restores the stored rating. Ratings are keyed by episode URL in RatingsCollection, and two
' timers keep the progress bars and the volume panel's auto-hide up to date.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Media
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "MENUS"

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Performs the click of ToolStripMenuItem3 first, then fades the form in so it is shown
        ' even when it was hidden.
        ToolStripMenuItem3.PerformClick()
        Me.FadeForm(FormFadeTypes.FadeShow)
    End Sub

    ''' <summary>
    ''' Delegates to HideToolStripMenuItem2, so the hide behaviour is defined in that one handler
    ''' for both menus.
    ''' </summary>
    Private Sub HideToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem1.Click
        Me.HideToolStripMenuItem2.PerformClick()
    End Sub
    ''' <summary>
    ''' Flips the mute flag, then calls CHECKVOLUME, as every volume change in this file does.
    ''' </summary>
    Private Sub MuteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MuteToolStripMenuItem.Click
        If PlayControl.Mute = True Then
            PlayControl.Mute = False
        Else
            PlayControl.Mute = True
        End If
        CHECKVOLUME()
    End Sub

    Private Sub UpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpToolStripMenuItem.Click
        ' Steps up by 10 and clamps at 100, e.g. 95 becomes 105 and then 100.
        Dim NewVolume_ As Integer = PlayControl.Volume + 10
        If NewVolume_ > 100 Then
            NewVolume_ = 100
        End If
        PlayControl.Volume = NewVolume_
        CHECKVOLUME()
    End Sub

    Private Sub DownToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownToolStripMenuItem.Click

        ' Steps down by 10 and clamps at 0, e.g. 5 becomes -5 and then 0.
        Dim NewVolume_ As Integer = PlayControl.Volume - 10
        If NewVolume_ < 0 Then
            NewVolume_ = 0
        End If
        PlayControl.Volume = NewVolume_
        CHECKVOLUME()
    End Sub

    Private Sub ShowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        ' Fades the form in and also raises it above other windows.
        Me.FadeForm(FormFadeTypes.FadeShow)
        Me.BringToFront()
    End Sub

    Private Sub HideToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem.Click
        Me.HideToolStripMenuItem2.PerformClick()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub NewsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewsToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkNews)
    End Sub

    Private Sub ForumsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForumsToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkForums)
    End Sub

    Private Sub GalleriesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GalleriesToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkGalleries)
    End Sub

    Private Sub TopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkTopsites)
    End Sub

    Private Sub RPGToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPGToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkRPG)
    End Sub

    Private Sub MugglesInteractToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MugglesInteractToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkMugglesInteract)
    End Sub

    Private Sub ChatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChatToolStripMenuItem.Click
        LoadWebSiteLink(WebsiteLinkTypes.LinkChat)
    End Sub

    ''' <summary>
    ''' Open a community website link
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <remarks></remarks>
    Public Sub LoadWebSiteLink(ByVal Name As WebsiteLinkTypes)
        ' Maps the link type to its URL and hands the URL to Process.Start as the file name, so
        ' the shell opens it with the default handler.
        Dim LinkURL As String
        Select Case Name
            Case WebsiteLinkTypes.LinkNews
                LinkURL = "http://fansite.example/index.php?pf=site/news"
            Case WebsiteLinkTypes.LinkForums
                LinkURL = "http://board.example/"
            Case WebsiteLinkTypes.LinkGalleries
                LinkURL = "http://www.fansite.example/galleries/"
            Case WebsiteLinkTypes.LinkTopsites
                LinkURL = "http://www.toplist.example/topsites"
            Case WebsiteLinkTypes.LinkRPG
                LinkURL = "http://www.roleplay.example/"
            Case WebsiteLinkTypes.LinkMugglesInteract
                LinkURL = "http://sub.toplist.example/"
            Case WebsiteLinkTypes.LinkChat
                LinkURL = "http://www.fansite.example/chat/"
        End Select
        Dim LinkProcess As New System.Diagnostics.Process
        LinkProcess.StartInfo.FileName = LinkURL
        ' When HideOnLink is set, the form fades out before the link opens.
        If HideOnLink Then
            Me.FadeForm(FormFadeTypes.FadeHide)
        End If
        LinkProcess.Start()
    End Sub

#End Region

#Region "Panels"

    ''' <summary>
    ''' Bring the panel with the given title to the front
    ''' </summary>
    ''' <param name="PanelTitle"></param>
    ''' <remarks></remarks>
    Public Function SetTopMostPanel(ByVal PanelTitle As String) As String
        ' The Case values are resource strings, so the title must match them exactly. The mapping
        ' is 1 Now Playing, 2 Episodes, 4 Settings and 5 About; any other title, the podcasts
        ' title included, brings index 3 forward. The title is returned unchanged.
        Select Case PanelTitle
            Case My.Resources.ABOUT
                PanelArray(5).BringToFront()
            Case My.Resources.EPISODES
                PanelArray(2).BringToFront()
            Case My.Resources.NOW_PLAY
                PanelArray(1).BringToFront()
            Case My.Resources.SETTINGS
                PanelArray(4).BringToFront()
            Case Else
                PanelArray(3).BringToFront()
        End Select
        Return PanelTitle
    End Function

    ''' <summary>
    ''' Update the caption and icon for the panel in front
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CheckTopMostPanel()
        ' BringToFront moves a control to child index 0, so the panel found at index 0 of its
        ' parent is the visible one. The first match wins. If no panel is at index 0, the caption
        ' and icon keep their old values.
        For PanelIndex As Integer = 1 To 5
            If PanelArray(PanelIndex).Parent.Controls.GetChildIndex(PanelArray(PanelIndex)) = 0 Then
                ' PanelIndex - 1 gives 0 Now Playing, 1 Episodes, 2 (the Else) podcasts, 3
                ' Settings and 4 About, the same mapping SetTopMostPanel uses.
                Select Case PanelIndex - 1
                    Case 4
                        DD_lblToDo.Text = My.Resources.ABOUT
                    Case 0
                        DD_lblToDo.Text = My.Resources.NOW_PLAY
                    Case 3
                        DD_lblToDo.Text = My.Resources.SETTINGS
                    Case 1
                        DD_lblToDo.Text = My.Resources.EPISODES
                    Case Else
                        DD_lblToDo.Text = My.Resources.PODCASTS
                End Select
                ' The icon is taken from the drop-down item at PanelIndex - 1, so DD_cmsDown items
                ' must stay in the same order as panels 1 to 5.
                DD_pbIcon.Image = DD_cmsDown.Items(PanelIndex - 1).Image
                Exit For
            End If
        Next
    End Sub

#End Region

#Region "Feeds"


    ''' <summary>
    ''' Add New Podcast
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblbtnAddFeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblbtnAddFeed.Click
        Dim FeedForm As New FormAddEditFeed
        ' Copying TopMost keeps the modal dialog from opening behind a top-most main form.
        FeedForm.TopMost = Me.TopMost

        FeedForm.Text = "New PodCast Feed"
        Dim r As DialogResult = FeedForm.ShowDialog
        ' Only OK changes anything. The name and URL are stored as typed, then saved, reloaded and
        ' redisplayed so the list shows what the store now holds.
        If r = Windows.Forms.DialogResult.OK Then
            PodCastCollection.Add(FeedForm.txtName.Text, FeedForm.txtURL.Text)
            SavePodCastFeeds()
            LoadPodCastFeeds()
            DisplayPodCastFeeds()
        End If
    End Sub

    Private Sub lblbtnSearchAddFeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblbtnSearchAddFeed.Click
        Dim SearchForm As New SearchForAFeed
        SearchForm.TopMost = Me.TopMost


        Dim r As DialogResult = SearchForm.ShowDialog
        If r = DialogResult.OK Then
            ' Leading spaces are stripped from the URL returned by the search dialog; trailing
            ' ones are kept.
            Dim str As String = SearchForm.ReturnPodCastURL.TrimStart(New Char() {" "c})

            PodCastCollection.Add(SearchForm.ReturnPodCastName, str)
            SavePodCastFeeds()
            LoadPodCastFeeds()
            DisplayPodCastFeeds()

            ' Selects the last row of the rebuilt list, which holds the collection's last entry
            ' because the list is rebuilt in collection order.
            Me.lstPodCasts.SelectedItem = Me.lstPodCasts.Item(lstPodCasts.ItemCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Delete Podcast
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblbtnDeleteFeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblbtnDeleteFeed.Click
        ' The list row index is used directly as the collection index. This relies on
        ' DisplayPodCastFeeds adding rows in collection order.
        If lstPodCasts.SelectedItem Is Nothing = False Then


            Dim r As DialogResult = MsgBox("Are you sure you would like to delete this feed permanently?", MsgBoxStyle.YesNo)
            If r = Windows.Forms.DialogResult.Yes Then
                PodCastCollection.RemoveAt(lstPodCasts.ItemIndex(lstPodCasts.SelectedItem))
                SavePodCastFeeds()
                LoadPodCastFeeds()
                DisplayPodCastFeeds()
            End If
            ' After the rebuild, the three buttons stay enabled only while ItemIndex of the
            ' previously selected item is not -1.
            lblbtnDeleteFeed.Enabled = lstPodCasts.ItemIndex(lstPodCasts.SelectedItem) <> -1
            lblbtnViewEpisodes.Enabled = lblbtnDeleteFeed.Enabled
            lblbtnEdit.Enabled = lblbtnDeleteFeed.Enabled
        End If
    End Sub

    ''' <summary>
    ''' Edit Feed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblbtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblbtnEdit.Click
        ' The dialog is pre-filled from the entry at the selected row, and on OK that same entry
        ' is overwritten before the save, reload and redisplay cycle.
        If lstPodCasts.SelectedItem Is Nothing = False Then
            lblbtnDeleteFeed.Enabled = True
            Dim FeedForm As New FormAddEditFeed
            FeedForm.TopMost = Me.TopMost

            FeedForm.Text = "Edit PodCast Feed"
            FeedForm.txtName.Text = PodCastCollection(lstPodCasts.ItemIndex(lstPodCasts.SelectedItem)).Name
            FeedForm.txtURL.Text = PodCastCollection(lstPodCasts.ItemIndex(lstPodCasts.SelectedItem)).Path

            Dim r As DialogResult = FeedForm.ShowDialog
            If r = Windows.Forms.DialogResult.OK Then
                With PodCastCollection(lstPodCasts.ItemIndex(lstPodCasts.SelectedItem))
                    .Name = FeedForm.txtName.Text
                    .Path = FeedForm.txtURL.Text
                End With
                SavePodCastFeeds()
                LoadPodCastFeeds()
                DisplayPodCastFeeds()
            End If
        Else
            lblbtnDeleteFeed.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the episode panel's feed combo, shows the episodes panel (index 2) and selects the
    ''' matching combo entry. When that changes the index, cboFeedList_SelectedIndexChanged loads
    ''' the chosen feed's episodes.
    ''' </summary>
    Private Sub lstPodCasts_ItemActivate(ByVal Item As PorCastPlayerControls.ListViewItemControl) Handles lstPodCasts.ItemActivate
        If lstPodCasts.SelectedItem Is Nothing = False Then
            Me.EPISODES_GerneralUpdate()
            PanelArray(2).BringToFront()
            cboFeedList.SelectedIndex = lstPodCasts.ItemIndex(lstPodCasts.SelectedItem)
        End If
        CheckTopMostPanel()
    End Sub

    Private Sub lstPodCasts_SelectedIndexChanged(ByVal Item As PorCastPlayerControls.ListViewItemControl) Handles lstPodCasts.ItemPress
        ' The three feed buttons are always enabled or disabled together, driven by whether any
        ' row is selected.
        lblbtnDeleteFeed.Enabled = lstPodCasts.SelectedItem Is Nothing = False
        lblbtnViewEpisodes.Enabled = lblbtnDeleteFeed.Enabled
        lblbtnEdit.Enabled = lblbtnDeleteFeed.Enabled
    End Sub

    ''' <summary>
    ''' Update information on feeds
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FEEDS_GerneralUpdate()
        ' Reloads from the store and rebuilds the list, then sets the buttons from the rebuilt
        ' list's selection.
        LoadPodCastFeeds()
        DisplayPodCastFeeds()

        lblbtnDeleteFeed.Enabled = lstPodCasts.SelectedItem Is Nothing = False
        lblbtnViewEpisodes.Enabled = lblbtnDeleteFeed.Enabled
        lblbtnEdit.Enabled = lblbtnDeleteFeed.Enabled
        CheckTopMostPanel()
    End Sub

    ''' <summary>
    ''' Save podcast feeds
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SavePodCastFeeds()
        ' The node counter runs from 1 to Count, so the second WriteRecord argument is True for
        ' every record but the last. For example, three feeds give True, True, False. An empty
        ' collection only opens and closes the store.
        Dim listitem As PodCast
        Dim node As Int32 = 1
        Dim Data As New PersistantStore
        Data.WriteStore("pcfeeds.pfa", True)
        For Each listitem In PodCastCollection
            Data.WriteRecord(listitem.ItemToString, node < PodCastCollection.Count)
            node += 1
        Next
        Data.WriteClose()
    End Sub

    ''' <summary>
    ''' Load podcast feeds
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadPodCastFeeds()
        Dim Data As New PersistantStore
        ' Clearing first means a missing or unreadable store leaves the collection empty rather
        ' than holding stale feeds.
        PodCastCollection.Clear()
        Data.ReadStore("pcfeeds.pfa")
        Try
            ' Each record string goes to the one-argument Add. Any exception ends reading silently
            ' and keeps the records read so far. Errors from closing the store are swallowed too.
            Do Until Data.EndOfFile
                PodCastCollection.Add(Data.ReadRecord)
            Loop
        Catch E As Exception
        End Try
        Try
            Data.ReadClose()
        Catch E As Exception
        End Try
        CheckTopMostPanel()
    End Sub

    ''' <summary>
    ''' Rebuilds current podcast listing
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DisplayPodCastFeeds()
        Dim listitem As PodCast
        ' Row i always shows PodCastCollection(i).Name, the row-to-index rule the feed handlers
        ' depend on.
        lstPodCasts.ClearItems()
        For Each listitem In PodCastCollection

            lstPodCasts.AddItem(listitem.Name)
        Next
        CheckTopMostPanel()
    End Sub

#End Region

#Region "Episodes"

    Private Sub lblbtnViewEpisodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblbtnViewEpisodes.Click
        ' Unlike item activation, the episode refresh runs even with no feed selected; the panel
        ' switch and combo selection need a selection.
        EPISODES_GerneralUpdate()
        If lstPodCasts.SelectedItem Is Nothing = False Then
            PanelArray(2).BringToFront()
            cboFeedList.SelectedIndex = lstPodCasts.ItemIndex(lstPodCasts.SelectedItem)
        End If
        CheckTopMostPanel()
    End Sub

    ''' <summary>
    ''' Load Current Podcast's Episodes
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EPISODES_GerneralUpdate()
        PodCastCollection.Clear()
        ' The combo index is captured before the combo is cleared, so the same feed can be
        ' reselected after the reload.
        Dim current_int As Integer = Me.cboFeedList.SelectedIndex
        LoadPodCastFeeds()
        cboFeedList.Items.Clear()

        If PodCastCollection.Count > 0 Then
            Dim listitem As PodCast
            For Each listitem In PodCastCollection
                cboFeedList.Items.Add(listitem.Name)
            Next


            Try
                ' A previous index of -1 falls back to the first feed. An index past the new feed
                ' count throws, and the exception is swallowed with no episodes loaded, e.g. index
                ' 4 when only 3 feeds remain.
                cboFeedList.SelectedIndex = current_int
                If current_int < 0 Then
                    cboFeedList.SelectedIndex = 0
                End If
                If cboFeedList.SelectedIndex > -1 Then
                    ' The combo was filled in collection order, so its index selects the matching
                    ' PodCastCollection entry.
                    LoadFeedEpisodes(PodCastCollection(cboFeedList.SelectedIndex).Path)
                End If
            Catch ex As Exception

            End Try
        End If

        CheckTopMostPanel()
    End Sub

    ''' <summary>
    ''' Load an individual episode
    ''' Prepares it for playing
    ''' </summary>
    ''' <param name="FeedNumber"></param>
    ''' <remarks></remarks>
    Public Sub LoadEpisode(ByVal FeedNumber As Integer)
        Dim Data As New PersistantStore
        ' The last cover is released, which also frees the file it was read from.
        If PpbImage.Image IsNot Nothing Then PpbImage.Image.Dispose()
        PpbImage.Image = Nothing
        Dim counter As Integer = 0
        PtxtTitle.Text = NowPodCast_.PodCast_Title
        PtxtEpisode.Text = lstEpisodes.Item(FeedNumber).ItemText
        PtxtCopyright.Text = NowPodCast_.PodCast_Copyright
        PlayArrayNum = FeedNumber
        ' The website and download icons are cleared until the new episode's details are known.
        WebsitePath = ""

        pbWebsite.Visible = False

        pbDownload.Visible = False

        Me.PanelArray(1).BringToFront()

        ' SubText(1) is read as the episode's media link, the value LoadFeedEpisodes appends to
        ' each row. The link is also kept in NowPodCast_.Playing_URL, the key ratings are saved
        ' under.
        PlayControl.URL = lstEpisodes.Item(FeedNumber).SubText(1)
        NowPodCast_.Playing_URL = lstEpisodes.Item(FeedNumber).SubText(1)
        PpbImage.SizeMode = PictureBoxSizeMode.CenterImage
        ' The plain layout and the default image at index 0 are shown first and stay in place if
        ' no cover can be loaded.
        Me.NowPlayingTransparency(False)
        Me.ToolTip1.SetToolTip(PtxtTitle, PtxtTitle.Text)
        Me.ToolTip1.SetToolTip(PtxtCopyright, PtxtCopyright.Text)
        Me.ToolTip1.SetToolTip(PtxtEpisode, PtxtEpisode.Text)

        Me.PpbImage.Image = Me.imagesMisc.Images.Item(0)
        If Me.NowPodCast_.PodCast_ImageURL <> "" Then
            ' Tries the cover download at most seven times (counter 1 to 7), each with a 60000 ms
            ' timeout and overwrite on, before falling back to the default image. A host that fails
            ' or does not answer ends the tries at once; any other failed attempt is swallowed and
            ' the loop retries.
            Do
                Try

                    counter += 1

                    If counter < 8 Then
                        ' Each attempt writes to a new numbered file, podcastimage.temp1 to temp7.
                        ' Image.FromFile keeps its file locked until the image is disposed, so a
                        ' name still held elsewhere makes that attempt fail, and the
                        ' next number is tried.
                        My.Computer.Network.DownloadFile(NowPodCast_.PodCast_ImageURL, Data.WorkingDirectory & "podcastimage.temp" & counter, "", "", False, 60000, True)
                        PpbImage.Visible = True
                        PpbImage.Image = Image.FromFile(Data.WorkingDirectory & "podcastimage.temp" & counter)
                        PpbImage.SizeMode = PictureBoxSizeMode.StretchImage
                        ' Once a cover has loaded, the main settings decide whether it becomes the
                        ' panel background (UseAlbumArt) or stays in the picture box.
                        Dim stores As New PersistantStore
                        stores.GetMainSettings()
                        If stores.UseAlbumArt = True Then
                            Me.NowPlayingTransparency(True)
                        Else
                            Me.NowPlayingTransparency(False)
                        End If

                        stores.ReadClose()
                        Exit Do
                    Else
                        ' The eighth pass stops the loop and leaves the default image.
                        Me.PpbImage.Image = imagesMisc.Images.Item(0)
                        Exit Do
                    End If
                Catch ex As System.Net.WebException When ex.Status <> System.Net.WebExceptionStatus.UnknownError
                    Exit Do
                Catch ex As Exception
                End Try
            Loop
        End If
        ' The download icon shows whenever the image URL is not an existing local file, so any web
        ' URL shows it.
        pbDownload.Visible = System.IO.File.Exists(NowPodCast_.PodCast_ImageURL) = False

        pbEpisodes.Visible = True
        pbDetails.Visible = True
        Rating1.Visible = True
        ' Ratings are reloaded from the store on every episode load. GetRating returns 0 for an
        ' unknown URL, so the Else branch is reached only when a stored rating is negative.
        Me.LoadRatings()
        If Me.GetRating(PlayControl.URL) > -1 Then
            Rating1.ChangeRating(GetRating(PlayControl.URL))
        Else
            Rating1.ChangeRating(0)
        End If

        WebsitePath = NowPodCast_.PodCast_Website
        ' The website icon shows only when the feed supplied a website.
        pbWebsite.Visible = WebsitePath <> ""
        abtbTitle.Text = "Title:"
        abtbEpisode.Text = "Episode:"

        CheckTopMostPanel()

    End Sub


    ''' <summary>
    ''' Set transparent Now Playing panel in NowPlayingPanel if selected and there is an image.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NowPlayingTransparency(ByVal IsEnabled As Boolean)
        If IsEnabled = True Then
            ' Album-art mode draws the cover as the panel background and widens the text to the
            ' panel width less 3 px on each side, e.g. a 300 px panel gives 294 px.
            ' pnlPlayingExtra is centred, e.g. at 150 - 50 = 100 for a 100 px wide box. The /
            ' results are Doubles that VB rounds into the integer properties.
            Me.pnlNowPlaying.BackgroundImage = PpbImage.Image
            PpbImage.Visible = False
            abtbTitle.Left = 3
            PtxtTitle.Left = 3
            PtxtTitle.Width = Me.pnlNowPlaying.Width - (PtxtTitle.Left * 2)
            PtxtCopyright.Left = 3
            PtxtCopyright.Width = Me.pnlNowPlaying.Width - (PtxtCopyright.Left * 2)
            abtbTitle.Left = 67
            pnlPlayingExtra.Left = (Me.pnlNowPlaying.Width / 2) - (pnlPlayingExtra.Width / 2)


            APTB_BACK.Visible = True
            abtbTitle.Visible = False
            Me.Rating1.BorderStyle = BorderStyle.FixedSingle
            Me.pnlPlayingExtra.BorderStyle = BorderStyle.FixedSingle
            Me.PlayControl.BorderStyle = BorderStyle.FixedSingle
        Else
            ' The normal layout puts the fixed values back: text at left 67 and width 80, the
            ' extra panel at 64, and no borders.
            Me.pnlNowPlaying.BackgroundImage = Nothing
            PpbImage.Visible = True
            abtbTitle.Left = 67
            PtxtTitle.Width = 80
            PtxtTitle.Left = 67
            PtxtCopyright.Width = 80
            PtxtCopyright.Left = 67
            abtbTitle.Left = 67
            pnlPlayingExtra.Left = 64

            APTB_BACK.Visible = False
            abtbTitle.Visible = True
            Me.Rating1.BorderStyle = BorderStyle.None
            Me.pnlPlayingExtra.BorderStyle = BorderStyle.None
            Me.PlayControl.BorderStyle = BorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' Primary Load Feed Function
    ''' </summary>
    ''' <param name="FeedURL"></param>
    ''' <remarks></remarks>
    Public Sub LoadFeedEpisodes(ByVal FeedURL As String)
        ' Focus is moved to txtToFocus, as it also is when the combo's drop-down closes.
        txtToFocus.Focus()

        Try
            Me.lstEpisodes.BackgroundImage = Nothing
            Me.ErrorViewControl1.ErrorShowing = False
            Me.ErrorViewControl1.Visible = False
            Me.lstEpisodes.ClearItems()
            ' A new RSSReader is made for each load, so nothing from the previous feed carries
            ' over.
            Me.RSS1 = New RSSReader
            Me.RSS1.Clear()
            RSS1.LoadFeed(FeedURL, True)

            'Get the podcasts properties.
            Me.NowPodCast_.PodCast_ImageURL = RSS1.FeedImage
            Me.NowPodCast_.PodCast_Author = RSS1.FeedAuthor
            Me.NowPodCast_.PodCast_Title = RSS1.FeedTitle
            Me.NowPodCast_.PodCast_Website = RSS1.FeedWebsite
            Me.NowPodCast_.PodCast_Copyright = RSS1.FeedCopyright
            ' The loop runs from 0 to ItemsTotal inclusive. Items with an empty title, or a title
            ' starting with three spaces, are skipped. Each kept item gets its Mp3 link appended
            ' to the row just added, at ItemCount - 1.
            For i As Short = 0 To CShort(Me.RSS1.ItemsTotal)
                If RSS1.Item_Title(i) <> "" And RSS1.Item_Title(i).StartsWith("   ") = False Then
                    Me.lstEpisodes.AddItem(RSS1.Item_Title(i))
                    Me.lstEpisodes.Item(Me.lstEpisodes.ItemCount - 1).SubText.Add(Me.RSS1.Item_Mp3(i))
                End If
            Next
        Catch ex As Exception
            ' Any failure shows the error view in front. Rows added before the failure stay in the
            ' list.
            Me.ErrorViewControl1.ErrorShowing = True
            Me.ErrorViewControl1.Visible = True
            Me.ErrorViewControl1.BringToFront()
        End Try
        CheckTopMostPanel()
    End Sub

    Private Sub ErrorViewControl1_OptionPress_EditFeeds() Handles ErrorViewControl1.OptionPress_EditFeeds
        ' Item 2 is the drop-down entry CheckTopMostPanel pairs with PanelArray(3), the feed list
        ' panel.
        Me.DD_cmsDown.Items.Item(2).PerformClick()
    End Sub

    Private Sub ErrorViewControl1_OptionPress_Retry() Handles ErrorViewControl1.OptionPress_Retry
        ' Retries the feed currently selected in the combo.
        LoadFeedEpisodes(PodCastCollection(cboFeedList.SelectedIndex).Path)
    End Sub

    Private Sub lstEpisodes_ItemActivate(ByVal Item As PorCastPlayerControls.ListViewItemControl) Handles lstEpisodes.ItemActivate
        ' The activated row's index is passed on, and LoadEpisode reads the episode's text and
        ' link back from that same row.
        LoadEpisode(lstEpisodes.ItemIndex(Item))
        CheckTopMostPanel()
    End Sub


    Private Sub cboFeedList_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFeedList.DropDownClosed
        txtToFocus.Focus()
    End Sub

    Private Sub cboFeedList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFeedList.SelectedIndexChanged
        ' Any new combo index loads that feed's episodes, relying on the combo being filled in
        ' collection order.
        LoadFeedEpisodes(PodCastCollection(cboFeedList.SelectedIndex).Path)
    End Sub

#End Region

#Region "RATINGS"

    Public Sub LoadRatings()
        ' Uses the same pattern as LoadPodCastFeeds: clear, read records until EndOfFile, swallow
        ' read and close errors, and keep what was read.
        Dim Data As New PersistantStore
        RatingsCollection.Clear()
        Data.ReadStore("ratinglibrary.pfa")
        Try
            Do Until Data.EndOfFile
                RatingsCollection.Add(Data.ReadRecord)
            Loop
        Catch E As Exception
        End Try
        Try
            Data.ReadClose()
        Catch E As Exception
        End Try
    End Sub

    Public Sub SaveRatings()
        ' Every record but the last is written with True as the second argument, matching
        ' SavePodCastFeeds.
        Dim listitem As Rating
        Dim node As Int32 = 1
        Dim Data As New PersistantStore
        Data.WriteStore("ratinglibrary.pfa", True)
        For Each listitem In RatingsCollection
            Data.WriteRecord(listitem.ItemToString, node < RatingsCollection.Count)
            node += 1
        Next
        Data.WriteClose()
    End Sub

    ''' <summary>
    ''' Updates the rating text of an existing entry for the URL, otherwise appends a new
    ''' entry. The caller must save for the change to persist.
    ''' </summary>
    Public Sub SetReplaceRating(ByVal Mp3URL As String, ByVal RatingInt As Integer)
        Dim RatingPresent As Boolean = False
        Dim RatingLocation As Integer = -1
        ' The loop does not stop at the first match, so if a URL appears more than once, the last
        ' matching entry is updated. Ratings are stored as text, e.g. 4 becomes "4". The change
        ' lives only in memory until SaveRatings.
        For ratingIndex As Integer = 0 To RatingsCollection.Count - 1
            If RatingsCollection(ratingIndex).Mp3URL = Mp3URL Then
                RatingPresent = True
                RatingLocation = ratingIndex
            End If
        Next
        If RatingPresent = True Then
            RatingsCollection(RatingLocation).Rating = RatingInt.ToString
        Else
            RatingsCollection.Add(Mp3URL, RatingInt.ToString)
        End If
    End Sub

    Public Function GetRating(ByVal Mp3URL As String) As Integer
        Dim ratingValue As Integer
        Dim RatingPresent As Boolean = False
        ' The first matching entry wins. Its text goes through CInt, so a stored value that is not
        ' numeric throws to the caller. A URL with no entry gives 0.
        For ratingIndex As Integer = 0 To RatingsCollection.Count - 1
            If RatingsCollection(ratingIndex).Mp3URL = Mp3URL Then
                RatingPresent = True
                ratingValue = CInt(RatingsCollection(ratingIndex).Rating)
                Exit For
            End If
        Next
        If RatingPresent = False Then
            ratingValue = 0
        End If
        Return ratingValue
    End Function

    Private Sub Rating1_RatingChanged(ByVal Rating As System.Int32) Handles Rating1.RatingChanged
        ' Only ratings above 0 are stored; 0 leaves any saved value as it was. Saving and then
        ' reloading keeps RatingsCollection identical to the store.
        If Rating > 0 Then
            SetReplaceRating(NowPodCast_.Playing_URL, Rating)
            SaveRatings()
            LoadRatings()
        End If
    End Sub
#End Region

#Region "progress"

    Private Sub tmrRefreshPlaying_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefreshPlaying.Tick
        ' Besides repainting the progress strip, this hides the volume panel after four ticks of
        ' this timer while a countdown runs and the mouse is not over the panel.
        Me.pnlProgressBack.Refresh()
        If Me.MouseOverVolume = False Then
            If Me.VolumeHideCounting = True Then
                VolumeHideTicks += 1
                If VolumeHideTicks >= 4 Then
                    VolumeHideTicks = 0
                    VolumeHideCounting = False
                    Me.pnlVolume.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Various Functions for cursor dragging and setting position for audio
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub pnlProgressBack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlProgressBack.MouseDown
        ' A press starts a drag, and the played bar jumps to the cursor X.
        Me.MouseDragDown = True
        Me.pbProgress1.Width = e.X
    End Sub

    Private Sub pnlProgressBack_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlProgressBack.MouseMove
        If Me.MouseDragDown = True Then
            ' The bar width is clamped to 0 through the strip width while dragging.
            If e.X < 0 Then
                pbProgress1.Width = 0
            ElseIf e.X > pnlProgressBack.Width Then
                pbProgress1.Width = pnlProgressBack.Width
            Else
                pbProgress1.Width = e.X
            End If
        End If
    End Sub

    Private Sub pnlProgressBack_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlProgressBack.MouseUp
        Try
            ' The seek position is barWidth * duration / stripWidth, e.g. 150 of 300 px with a 600
            ' duration seeks to 300. Any failure, such as having no media, resets the bar to 0.
            PlayControl.SetCurrentPosition(Me.pbProgress1.Width / (Me.pnlProgressBack.Width / PlayControl.GetMediaDuration()))
        Catch ex As Exception
            pbProgress1.Width = 0
        End Try
        Me.MouseDragDown = False
    End Sub

    Private Sub tmrPosition_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPosition.Tick
        ' With On Error Resume Next, any failing statement is skipped and the tick carries on.
        On Error Resume Next
        ' The load marker sits at the download percentage of the strip width, e.g. 40 on a 300 px
        ' strip gives 120.
        Me.pbLoadProgress.Left = Me.pnlProgressBack.Width / 100 * Me.PlayControl.GetMediaDownloadProgress


        If PlayControl.GetCurrentPlayState() = WMPLib.WMPPlayState.wmppsPlaying Then
            If Me.MouseDragDown = False Then
                ' The bar is updated only while playing and not dragging, so a drag in progress is
                ' not overwritten. Its width is stripWidth / duration * position.
                pbProgress1.Width = Me.pnlProgressBack.Width / Me.PlayControl.GetMediaDuration * PlayControl.GetCurrentPosition
                lblCurProgress.Text = PlayControl.GetCurrentPositionString
                lblDuration.Text = PlayControl.GetMediaDurationString
            End If
        End If
    End Sub

#End Region

#Region "Volume Controls on Control Bar"

    Private Sub pbVolume_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbVolume.MouseDown
        ' Clicking toggles the panel and starts the auto-hide countdown from zero.
        Me.pnlVolume.Visible = Me.pnlVolume.Visible = False

        Me.VolumeHideTicks = 0
        Me.VolumeHideCounting = True
        Me.MouseOverVolume = False
    End Sub

    Private Sub pnlVolume_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlVolume.MouseEnter
        ' The timer tick checks MouseOverVolume, so the countdown pauses while the mouse is over
        ' the panel.
        Me.MouseOverVolume = True
    End Sub

    Private Sub pnlVolume_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlVolume.MouseLeave
        ' Leaving the panel restarts the countdown from zero.
        Me.VolumeHideTicks = 0
        Me.VolumeHideCounting = True
        Me.MouseOverVolume = False
    End Sub

    Private Sub pnlVolume_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlVolume.LostFocus
        ' Losing focus hides the panel at once, without waiting for the countdown.
        Me.pnlVolume.Visible = False
    End Sub

    Private Sub pnlVolume_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlVolume.MouseDown
        VolumeDragDown = True

        ' The level is measured up from the bottom. A click above the panel gives the full height
        ' less 4, a click below the usable area gives 0, and otherwise the height is panelHeight -
        ' e.Y - 2, e.g. 104 - 52 - 2 = 50.
        If e.Y < 0 Then
            pbVolumeLevel.Height = pnlVolume.Height - 4
        ElseIf (e.Y - 4) > pnlVolume.Height - 4 Then
            pbVolumeLevel.Height = 0

        Else
            pbVolumeLevel.Height = pnlVolume.Height - e.Y - 2
        End If

        Try
            ' Volume is height * 100 / panelHeight, e.g. 50 / 1.04 is about 48.
            PlayControl.Volume = pbVolumeLevel.Height / (pnlVolume.Height / 100)
        Catch ex As Exception
            pbProgress1.Height = 0
        End Try
        CHECKVOLUME()
    End Sub
#End Region

End Class
