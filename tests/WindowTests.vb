''' <summary>Start, the dropdown bar, moving, docking, fading, the tray's Go To items and closing.</summary>
Public Class WindowTests
    Inherits PlayerTest

    <Fact>
    Public Sub StartListsTheSavedFeedsAndTheFirstOnesEpisodesAtTheSavedPlace()
        WriteMainSettings()
        ' Each feed also has a video-only item, which the episode list is expected to leave out.
        WriteData("pcfeeds.pfa", "Alpha||" & Server.AddFeed("alpha", "Alpha One", "Alpha Two"), "Beta||" & Server.AddFeed("beta", "Beta One"))
        ' liveset.dat holds the window's x and y and the caption of the panel to show first.
        WriteData("liveset.dat", "120", "140", Res.PODCASTS)
        Player = StartPlayer()

        Assert.Equal(FormBorderStyle.None, Player.FormBorderStyle)
        Assert.Equal(New Point(120, 140), Player.Location)
        Assert.Equal({"Alpha", "Beta"}, Enumerable.Range(0, Player.lstPodCasts.ItemCount).Select(Function(I) Player.lstPodCasts.Item(I).ItemText))
        Assert.Equal({"Alpha One", "Alpha Two"}, Enumerable.Range(0, Player.lstEpisodes.ItemCount).Select(Function(I) Player.lstEpisodes.Item(I).ItemText))
        ' InFront holds when the panel has child index 0, the front of its parent's z-order.
        Assert.True(InFront(Player.pnlPodCasts))
        Assert.Equal(Res.PODCASTS, Player.DD_lblToDo.Text)
        Assert.True(Player.notficnTray.Visible)
        Assert.Same(Player.cmnusTray, Player.notficnTray.ContextMenuStrip)
    End Sub

    <Fact>
    Public Sub DropdownItemsBringTheirPanelToTheFrontWithItsCaptionAndIcon()
        WriteMainSettings()
        Player = StartPlayer()
        ' Panels and Titles are in the dropdown's item order, so index n of each belongs to item
        ' n.
        Dim Panels() As Panel = {Player.pnlNowPlaying, Player.pnlEpisodes, Player.pnlPodCasts, Player.pnlSettings, Player.pnlAbout}
        Dim Titles() As String = {Res.NOW_PLAY, Res.EPISODES, Res.PODCASTS, Res.SETTINGS, Res.ABOUT}
        For Item As Integer = 0 To 4
            Player.DD_cmsDown.Items(Item).PerformClick()
            Assert.True(InFront(Panels(Item)))
            Assert.Equal(Titles(Item), Player.DD_lblToDo.Text)
            Assert.Same(Player.DD_cmsDown.Items(Item).Image, Player.DD_pbIcon.Image)
        Next
        ' All five stand at one place, in a window one panel wide.
        Assert.Single(Panels.Select(Function(P) P.Location).Distinct())
        Assert.True(Player.ClientSize.Width < Panels(0).Width * 2)
    End Sub

    <Fact>
    Public Sub HideFromTheDropdownAndShowFromTheTray()
        WriteMainSettings()
        Player = StartPlayer()
        Player.HideToolStripMenuItem2.PerformClick()
        Assert.False(Player.Visible)
        Player.ShowToolStripMenuItem.PerformClick()
        Assert.True(Player.Visible)
        Player.SettingsToolStripMenuItem.PerformClick()
        Assert.True(InFront(Player.pnlSettings))
        Assert.Equal(Res.SETTINGS, Player.DD_lblToDo.Text)
    End Sub

    <Fact>
    Public Sub FadingOutStepsTheOpacityDownThenHides()
        WriteMainSettings(Fading:=True)
        Player = StartPlayer()
        ' With fading on, WaitFor keeps pumping messages so the fade-in can climb to the saved
        ' level of 80.
        WaitFor(Function() Math.Abs(Player.Opacity - 0.8) < 0.01)
        Player.HideToolStripMenuItem2.PerformClick()
        ' An opacity below 0.8 while the window is still visible shows that the fade steps down
        ' rather than hiding at once.
        WaitFor(Function() Player.Opacity < 0.8 AndAlso Player.Visible)
        WaitFor(Function() Not Player.Visible)
    End Sub

    <Fact>
    Public Sub DraggingMovesTheWindow()
        WriteMainSettings()
        Player = StartPlayer()
        Player.Location = New Point(300, 300)
        ' The pointer moves by (50, 25), so the window at (300, 300) ends at (350, 325).
        Drag(10, 10, 60, 35)
        Assert.Equal(New Point(350, 325), Player.Location)
    End Sub

    <Fact>
    Public Sub AutoDockSnapsToAnEdgeOnlyWithinTheDockDistance()
        WriteMainSettings(AutoDock:=True)
        Player = StartPlayer()
        Dim Area As Rectangle = Screen.FromControl(Player).WorkingArea
        Player.Location = New Point(Area.Left + 100, Area.Top + 300)
        ' With the default distance of 10, a 93-pixel move leaves 7 pixels to the edge, so the
        ' window snaps; an 89-pixel move leaves 11 and does not.
        Drag(50, 50, 57 - 100, 50)
        Assert.Equal(Area.Left, Player.Left)
        Player.Location = New Point(Area.Left + 100, Area.Top + 300)
        Drag(50, 50, 61 - 100, 50)
        Assert.Equal(Area.Left + 11, Player.Left)
    End Sub

    <Fact>
    Public Sub CloseKeepsThePlaceAndVolumeForTheNextStart()
        WriteMainSettings()
        Player = StartPlayer()
        Player.Location = New Point(222, 111)
        Player.PlayControl.Volume = 37
        ' Item 3 is Settings, so the next start should open on that panel.
        Player.DD_cmsDown.Items(3).PerformClick()
        Player.CloseToolStripMenuItem1.PerformClick()
        Assert.True(Player.IsDisposed)

        ' The second player reads the place, volume and panel that closing the first one saved.
        Player = StartPlayer()
        Assert.Equal(New Point(222, 111), Player.Location)
        Assert.Equal(37, Player.PlayControl.Volume)
        Assert.True(InFront(Player.pnlSettings))
    End Sub

    <Fact>
    Public Sub TheTraysCommunityLinksOpenTheirSitesAndHideOnLink()
        WriteMainSettings(HideOnLink:=True)
        Player = StartPlayer()
        ' With hide on link set, each click opens its site, and the window is expected to be
        ' hidden afterwards.
        For Each Item As ToolStripMenuItem In {Player.NewsToolStripMenuItem, Player.ForumsToolStripMenuItem, Player.GalleriesToolStripMenuItem, Player.TopToolStripMenuItem, Player.RPGToolStripMenuItem, Player.MugglesInteractToolStripMenuItem, Player.ChatToolStripMenuItem}
            Item.PerformClick()
        Next
        ' The log keeps one line per click, in the order the items were clicked.
        Assert.Equal({"http://fansite.example/index.php?pf=site/news", "http://board.example/", "http://www.fansite.example/galleries/", "http://www.toplist.example/topsites", "http://www.roleplay.example/", "http://sub.toplist.example/", "http://www.fansite.example/chat/"}, BrowserLog())
        Assert.False(Player.Visible)
    End Sub

    <Fact>
    Public Sub TheAboutMailLinkOpensTheSupportAddress()
        WriteMainSettings()
        Player = StartPlayer()
        ' The label reacts to a click, so its protected OnClick is raised.
        Raise(Player.Label13, "OnClick", EventArgs.Empty)
        Assert.Equal({"mailto:support@mail.example"}, BrowserLog())
    End Sub

    ''' <summary>
    ''' The coordinates are client positions relative to the window; each Raise pumps the message
    ''' loop before the next step.
    ''' </summary>
    Private Sub Drag(ByVal FromX As Integer, ByVal FromY As Integer, ByVal ToX As Integer, ByVal ToY As Integer)
        Raise(Player, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, FromX, FromY, 0))
        Raise(Player, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, ToX, ToY, 0))
        Raise(Player, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, ToX, ToY, 0))
    End Sub
End Class
