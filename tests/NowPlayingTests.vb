''' <summary>The Now Playing panel: a loaded episode, its album art, links, details and download.</summary>
Public Class NowPlayingTests
    Inherits PlayerTest

    ''' <summary>
    ''' Starts the player on one feed with two episodes and loads episode 0, then calls Pump before
    ''' any assertion. AlbumArt chooses whether the cover is also put behind the panel.
    ''' </summary>
    Private Sub StartOnAlpha(Optional ByVal AlbumArt As Boolean = False)
        WriteMainSettings(AutoPlay:=False, AlbumArt:=AlbumArt)
        WriteData("pcfeeds.pfa", "Alpha||" & Server.AddFeed("alpha", "alpha1", "alpha2"))
        Player = StartPlayer()
        Player.LoadEpisode(0)
        Pump()
    End Sub

    <Fact>
    Public Sub LoadingAnEpisodeShowsItsDetailsArtAndButtons()
        StartOnAlpha()
        Assert.True(InFront(Player.pnlNowPlaying))
        Assert.Equal("alpha Show", Player.PtxtTitle.Text)
        Assert.Equal("alpha1", Player.PtxtEpisode.Text)
        Assert.Equal("(c) alpha", Player.PtxtCopyright.Text)
        ' The cover is checked by one pixel: red at (20, 20) is expected from alpha.png as the
        ' server gives it.
        Assert.Equal(Color.Red.ToArgb(), CType(Player.PpbImage.Image, Bitmap).GetPixel(20, 20).ToArgb())
        Assert.True(Player.pbWebsite.Visible)
        Assert.True(Player.pbDownload.Visible)
        Assert.True(Player.Rating1.Visible)
        Assert.Equal(Res.NOW_PLAY, Player.DD_lblToDo.Text)
    End Sub

    <Fact>
    Public Sub ANewEpisodeReleasesTheLastCoverAndAsksAFailingHostOnce()
        StartOnAlpha()
        ' Kept so that the test can later check that loading another episode disposes it.
        Dim FirstCover As Image = Player.PpbImage.Image
        ' With alpha.png gone, the cover request for the next episode fails.
        Server.Files.Remove("alpha.png")
        Player.LoadEpisode(1)
        ' A disposed System.Drawing image throws ArgumentException when Width is read, and that is
        ' how the release is detected.
        Assert.Throws(Of ArgumentException)(Function() FirstCover.Width)
        ' Two requests in all: one for episode 0 and one for episode 1. The failing request for
        ' episode 1 must not be repeated.
        Assert.Equal(2, Server.Asked.Where(Function(Name) Name = "alpha.png").Count())
    End Sub

    <Fact>
    Public Sub AClickOnTheAlbumArtTogglesItBetweenSmallAndLarge()
        StartOnAlpha()
        Dim Sizes As New List(Of Size)
        ' Three clicks give three sizes. The first and third must match, and both 152 by 140 and
        ' 63 by 68 must appear, so the test holds whichever size the art starts at.
        For Click As Integer = 1 To 3
            Raise(Player.PpbImage, "OnClick", EventArgs.Empty)
            Sizes.Add(Player.PpbImage.Size)
        Next
        Assert.Contains(New Size(152, 140), Sizes)
        Assert.Contains(New Size(63, 68), Sizes)
        Assert.Equal(Sizes(0), Sizes(2))
    End Sub

    <Fact>
    Public Sub AlbumArtAsBackgroundPutsTheArtBehindThePanel()
        StartOnAlpha(AlbumArt:=True)
        ' The very same image object serves as the panel background, and the picture box is
        ' hidden.
        Assert.Same(Player.PpbImage.Image, Player.pnlNowPlaying.BackgroundImage)
        Assert.False(Player.PpbImage.Visible)
        ' Unchecking clears the background at once and writes "False" as the third line of
        ' mainset.dat.
        Player.cbsetUsAlbumArtAsBackground.Checked = False
        Assert.Null(Player.pnlNowPlaying.BackgroundImage)
        Assert.Equal("False", ReadData("mainset.dat")(2))
    End Sub

    <Fact>
    Public Sub BackToEpisodesShowsTheEpisodesPanel()
        StartOnAlpha()
        LeftDown(Player.pbEpisodes)
        Assert.True(InFront(Player.pnlEpisodes))
        Assert.Equal(Res.EPISODES, Player.DD_lblToDo.Text)
    End Sub

    <Fact>
    Public Sub TheDetailsWindowShowsTheEpisode()
        StartOnAlpha()
        ' The second episode is loaded before the details open, so the window must show the
        ' current episode, not the first.
        Player.LoadEpisode(1)
        LeftDown(Player.pbDetails)
        ' Single fails if no details window is open, or more than one. Finally closes it even when
        ' an assertion fails, so it stays out of later tests.
        Dim Details As EpisodeDetails = Application.OpenForms.OfType(Of EpisodeDetails)().Single()
        Try
            Assert.Equal("alpha Show", Details.txtPodCast.Text)
            Assert.Equal("alpha2", Details.txtEpisode.Text)
            Assert.Equal("10:00", Details.txtDuration.Text)
            Assert.Equal("Mon, 14 Dec 2026", Details.txtReleaseDate.Text)
            Assert.Equal("About alpha2 http://site.example/alpha2", Details.txtDescription.Text)
        Finally
            Details.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheWebsiteButtonOpensThePodcastsSiteAsAWebAddressAndHidesOnLink()
        StartOnAlpha()
        ' With hide on link set, opening a link must also hide the main window.
        Player.cbsetHideOnLink.Checked = True
        LeftDown(Player.pbWebsite)
        Assert.Equal({"http://site.example/alpha"}, BrowserLog())
        Assert.False(Player.Visible)
    End Sub

    <Fact>
    Public Sub LinksInTheDetailsDescriptionOpenOnlyForWebAndMailAddresses()
        StartOnAlpha()
        LeftDown(Player.pbDetails)
        Dim Details As EpisodeDetails = Application.OpenForms.OfType(Of EpisodeDetails)().Single()
        Try
            ' Of the three links, the file URL must not reach the browser. The http and mailto
            ' links must reach it, in that order.
            For Each Link As String In {"file:///etc/passwd", "http://site.example/alpha1", "mailto:host@site.example"}
                Raise(Details.txtDescription, "OnLinkClicked", New LinkClickedEventArgs(Link))
            Next
            Assert.Equal({"http://site.example/alpha1", "mailto:host@site.example"}, BrowserLog())
        Finally
            Details.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DownloadSuggestsTheFileNameAndTypeThenSavesTheEpisodeWithANotice()
        StartOnAlpha()
        Dim Target As String = Path.Combine(Environment.CurrentDirectory, "saved.mp3")
        Dim Suggested As String = ""
        AnswerSaveDialog(Target, Sub(Name) Suggested = Name)
        LeftDown(Player.pbDownload)
        ' The download runs in the background, and the tray balloon text is the sign that it
        ' finished.
        WaitFor(Function() Player.notficnTray.BalloonTipText = "Download Complete")
        Assert.Equal("alpha1.mp3", Suggested)
        ' 160000 bytes is the whole episode file, so a shorter file means the save stopped early.
        Assert.Equal(160000, New FileInfo(Target).Length)
        Assert.Same(Player.pbRes_Download1.Image, Player.pbDownload.Image)
    End Sub

    <Fact>
    Public Sub ASecondClickCancelsTheDownloadAndDeletesThePartialFile()
        StartOnAlpha()
        ' New Byte(400000) {} holds 400001 bytes. Marked slow, the file keeps the download running
        ' long enough for the second click to cancel it.
        Server.Files("alpha1.mp3") = New Byte(400000) {}
        Server.SlowFiles.Add("alpha1.mp3")
        Dim Target As String = Path.Combine(Environment.CurrentDirectory, "partial.mp3")
        AnswerSaveDialog(Target, Sub(Name)
                                 End Sub)
        LeftDown(Player.pbDownload)
        ' Waiting until the file exists makes sure writing has begun before the cancel click.
        WaitFor(Function() File.Exists(Target))
        Assert.Same(Player.pbRes_Download2.Image, Player.pbDownload.Image)
        LeftDown(Player.pbDownload)
        ' The button going back to the first image marks the end of the cancel. Only then is the
        ' partial file checked to be gone.
        WaitFor(Function() Player.pbDownload.Image Is Player.pbRes_Download1.Image)
        Assert.False(File.Exists(Target))
    End Sub

    ''' <summary>Types the file name into the save dialog and presses its Save button.</summary>
    Private Sub AnswerSaveDialog(ByVal Target As String, ByVal SeeSuggestion As Action(Of String))
        ' The handler is registered before the click that opens the dialog, and it applies only to
        ' the form titled "Save As".
        WhenShown(Of Form)(Sub(Dialog)
                               ' The name box is the combo whose text ends in ".mp3", which is the
                               ' suggestion. The Save button is matched with its mnemonic
                               ' ampersand removed.
                               Dim NameBox As Control = AllControls(Dialog).First(Function(C) TypeOf C Is ComboBox AndAlso C.Text.EndsWith(".mp3"))
                               SeeSuggestion(NameBox.Text)
                               NameBox.Text = Target
                               AllControls(Dialog).OfType(Of Button)().First(Function(B) B.Text.Replace("&", "") = "Save").PerformClick()
                           End Sub, Function(Open) Open.Text = "Save As")
    End Sub
End Class
