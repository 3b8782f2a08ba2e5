''' <summary>The Episodes panel: a feed chosen in the combo, the error view, and a click on an episode.</summary>
Public Class EpisodesTests
    Inherits PlayerTest

    ''' <summary>
    ''' Each test starts with auto play off and three saved feeds in combo order: Alpha with one
    ''' episode, Beta with two, and Gone. Gone's URL is not added through AddFeed, so reading it
    ''' fails until a test supplies gone.xml.
    ''' </summary>
    Public Sub New()
        WriteMainSettings(AutoPlay:=False)
        WriteData("pcfeeds.pfa", "Alpha||" & Server.AddFeed("alpha", "Alpha One"), "Beta||" & Server.AddFeed("beta", "Beta One", "Beta Two"), "Gone||" & Server.BaseURL & "gone.xml")
        Player = StartPlayer()
    End Sub

    <Fact>
    Public Sub ChoosingAFeedListsItsEpisodesWithAnMp3Only()
        ' Index 1 is Beta. The assertions follow straight after the selection with no wait, so the
        ' episode list must be filled as the index changes.
        Player.cboFeedList.SelectedIndex = 1
        Assert.Equal({"Beta One", "Beta Two"}, Enumerable.Range(0, Player.lstEpisodes.ItemCount).Select(Function(I) Player.lstEpisodes.Item(I).ItemText))
        ' SubText(1) of the second row is expected to be the base URL, then the episode title,
        ' then ".mp3".
        Assert.Equal(Server.BaseURL & "Beta Two.mp3", Player.lstEpisodes.Item(1).SubText(1))
        Assert.False(Player.ErrorViewControl1.Visible)
    End Sub

    <Fact>
    Public Sub RSSReaderReadsTheChannelAndKeepsItemsWithoutAnMp3OnlyWhenAsked()
        ' The reader is used alone, without the player. With False as the second argument, the
        ' video-only item is kept at index 2, after Beta's two episodes.
        Dim Reader As New RSSReader
        Reader.LoadFeed(Server.BaseURL & "beta.xml", False)
        Assert.Equal("beta Show", Reader.FeedTitle)
        Assert.Equal("site.example/beta", Reader.FeedWebsite)
        Assert.Equal("(c) beta", Reader.FeedCopyright)
        Assert.Equal(Server.BaseURL & "beta.png", Reader.FeedImage)
        ' ItemsTotal is compared as the string "2", while items 0 to 2 are read below.
        Assert.Equal("2", Reader.ItemsTotal)
        Assert.Equal("Video only", Reader.Item_Title(2))
        ' Concatenating "" turns Nothing into "", so this holds whether the missing mp3 is empty
        ' or Nothing.
        Assert.Equal("", Reader.Item_Mp3(2) & "")
        Assert.Equal("10:00", Reader.Item_Duration(0))
        Assert.Equal("Mon, 14 Dec 2026", Reader.Item_Date(1))

        ' An enclosure with a closing tag gives its own mp3, not the next one's.
        Server.Add("closed.xml", "<rss><channel><title>Closed</title><item><title>One</title><enclosure url=""" & Server.BaseURL & "one.mp3"" type=""audio/mpeg""></enclosure></item><item><title>Two</title><enclosure url=""" & Server.BaseURL & "two.mp3"" type=""audio/mpeg""/></item></channel></rss>")
        Dim Closed As New RSSReader
        ' This uses the default second argument, and both items have an mp3, so neither is
        ' dropped. The first enclosure's closing tag must not make it take the second item's URL.
        Closed.LoadFeed(Server.BaseURL & "closed.xml")
        Assert.Equal({Server.BaseURL & "one.mp3", Server.BaseURL & "two.mp3"}, {Closed.Item_Mp3(0), Closed.Item_Mp3(1)})
    End Sub

    <Fact>
    Public Sub AFeedThatCantBeReadShowsTheErrorViewAndRetryReloadsIt()
        Player.cboFeedList.SelectedIndex = 2
        Assert.True(Player.ErrorViewControl1.Visible)
        Assert.True(Player.ErrorViewControl1.ErrorShowing)
        Assert.Equal(0, Player.lstEpisodes.ItemCount)

        ' Giving gone.xml Alpha's content makes the failed URL readable. Retry must therefore
        ' fetch it again for the list to show Alpha One.
        Server.Files("gone.xml") = Server.Files("alpha.xml")
        Raise(Player.ErrorViewControl1.lblErrorRetry, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Player.ErrorViewControl1.lblErrorRetry.Links(0)))
        Assert.False(Player.ErrorViewControl1.Visible)
        Assert.Equal("Alpha One", Player.lstEpisodes.Item(0).ItemText)
    End Sub

    <Fact>
    Public Sub EditFeedsInTheErrorViewOpensThePodcastsPanel()
        Player.cboFeedList.SelectedIndex = 2
        Raise(Player.ErrorViewControl1.lblErrorEditFeeds, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Player.ErrorViewControl1.lblErrorEditFeeds.Links(0)))
        Assert.True(InFront(Player.pnlPodCasts))
        Assert.Equal(Res.PODCASTS, Player.DD_lblToDo.Text)
    End Sub

    <Fact>
    Public Sub AClickOnTheSelectedEpisodeLoadsItIntoNowPlaying()
        Player.cboFeedList.SelectedIndex = 1
        Dim Row As ListViewItemControl = Player.lstEpisodes.Item(1)
        ' The first press only selects the row, as the assertion between the two presses checks.
        ' The second press, on the now selected row, opens Now Playing.
        LeftDown(Row)
        Assert.False(InFront(Player.pnlNowPlaying))
        LeftDown(Row)
        Assert.True(InFront(Player.pnlNowPlaying))
        Assert.Equal("Beta Two", Player.PtxtEpisode.Text)
        Assert.Equal(Server.BaseURL & "Beta Two.mp3", Player.PlayControl.URL)
    End Sub
End Class
