''' <summary>The Podcasts panel: adding, editing, deleting and searching for feeds, and viewing one.</summary>
Public Class PodcastsTests
    Inherits PlayerTest

    Public Sub New()
        WriteMainSettings()
        WriteData("pcfeeds.pfa", "Alpha||" & Server.AddFeed("alpha", "Alpha One"), "Beta||" & Server.AddFeed("beta", "Beta One", "Beta Two"))
        Player = StartPlayer()
    End Sub

    <Fact>
    Public Sub AddFeedSavesItWithTheQuoteAndFourKeysBlockedInTheName()
        Dim Blocked As New List(Of Boolean)
        ' Each key press is raised on the name box, and whether the dialog suppressed it is
        ' recorded in order.
        WhenShown(Of FormAddEditFeed)(Sub(Dialog)
                                          ' The quote key, 4 and Shift+4 are expected to be
                                          ' suppressed, and A to pass through.
                                          For Each Key As Keys In {Keys.OemQuotes, Keys.D4, Keys.D4 Or Keys.Shift, Keys.A}
                                              Dim Press As New KeyEventArgs(Key)
                                              Raise(Dialog.txtName, "OnKeyDown", Press)
                                              Blocked.Add(Press.SuppressKeyPress)
                                          Next
                                          Dialog.txtName.Text = "Gamma"
                                          Dialog.txtURL.Text = "http://127.0.0.1:1/gamma.xml"
                                          Dialog.btnClose.PerformClick()
                                      End Sub)
        Raise(Player.lblbtnAddFeed, "OnClick", EventArgs.Empty)
        Assert.Equal({True, True, True, False}, Blocked)
        ' The new feed is added as the last line, in the form name||URL, and as a third row. The
        ' URL on port 1 is only saved, never fetched.
        Assert.Equal("Gamma||http://127.0.0.1:1/gamma.xml", ReadData("pcfeeds.pfa").Last())
        Assert.Equal("Gamma", Player.lstPodCasts.Item(2).ItemText)
    End Sub

    <Fact>
    Public Sub EditChangesTheSelectedFeedsNameAndURL()
        ' A single press selects Beta. The edit dialog must then open with Beta's saved name and
        ' URL.
        LeftDown(Player.lstPodCasts.Item(1))
        Dim Shown As String = ""
        WhenShown(Of FormAddEditFeed)(Sub(Dialog)
                                          Shown = Dialog.txtName.Text & " " & Dialog.txtURL.Text
                                          Dialog.txtName.Text = "Beta Two Ways"
                                          Dialog.txtURL.Text = "http://127.0.0.1:1/b.xml"
                                          Dialog.btnClose.PerformClick()
                                      End Sub)
        Raise(Player.lblbtnEdit, "OnClick", EventArgs.Empty)
        Assert.Equal("Beta " & Server.BaseURL & "beta.xml", Shown)
        Assert.Equal("Beta Two Ways||http://127.0.0.1:1/b.xml", ReadData("pcfeeds.pfa")(1))
        Assert.Equal("Beta Two Ways", Player.lstPodCasts.Item(1).ItemText)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedFeedOnlyAfterYes()
        LeftDown(Player.lstPodCasts.Item(0))
        ' The answer is set before each click that shows the confirmation. No leaves both lines,
        ' and Yes removes only the selected Alpha line.
        AnswerMessageBox("No")
        Raise(Player.lblbtnDeleteFeed, "OnClick", EventArgs.Empty)
        Assert.Equal(2, ReadData("pcfeeds.pfa").Length)

        AnswerMessageBox("Yes")
        Raise(Player.lblbtnDeleteFeed, "OnClick", EventArgs.Empty)
        Assert.Equal({"Beta||" & Server.BaseURL & "beta.xml"}, ReadData("pcfeeds.pfa"))
        Assert.Equal(1, Player.lstPodCasts.ItemCount)
    End Sub

    <Fact>
    Public Sub ViewEpisodesButtonShowsTheSelectedFeedsEpisodes()
        LeftDown(Player.lstPodCasts.Item(1))
        ' The combo gets the same index as the selected row, so the feed combo and the podcast
        ' list must keep the same order.
        Raise(Player.lblbtnViewEpisodes, "OnClick", EventArgs.Empty)
        Assert.True(InFront(Player.pnlEpisodes))
        Assert.Equal(1, Player.cboFeedList.SelectedIndex)
        Assert.Equal({"Beta One", "Beta Two"}, Enumerable.Range(0, Player.lstEpisodes.ItemCount).Select(Function(I) Player.lstEpisodes.Item(I).ItemText))
    End Sub

    <Fact>
    Public Sub AClickOnTheSelectedRowOpensItsEpisodesAndTheFirstClickOnlySelects()
        Dim Row As ListViewItemControl = Player.lstPodCasts.Item(1)
        Player.DD_cmsDown.Items(2).PerformClick()
        LeftDown(Row)
        ' A first press on a row only selects it and enables Edit, and the Podcasts panel stays in
        ' front.
        Assert.True(Row.IsSelected)
        Assert.True(Player.lblbtnEdit.Enabled)
        Assert.True(InFront(Player.pnlPodCasts))
        LeftDown(Row)
        Assert.True(InFront(Player.pnlEpisodes))
        Assert.Equal("Beta Two", Player.lstEpisodes.Item(1).ItemText)
    End Sub

    <Fact>
    Public Sub SearchAddsTheChosenFeedAndSelectsItsRow()
        ' Alpha is selected first, so the test also checks that the selection moves to the added
        ' row and leaves row 0.
        LeftDown(Player.lstPodCasts.Item(0))
        ' The page comes through the browser engine stand-in from the search service stand-in,
        ' whose catalogue ranks "Weekly Garden Questions" first for "garden", then "The Back Garden".
        WhenShown(Of SearchForAFeed)(Sub(Search)
                                         Search.txtSearch.Text = "garden"
                                         Search.Button1.PerformClick()
                                         WaitFor(Function() Search.lstView.Items.Count > 0)
                                         ' The same search again gives the same page, read again.
                                         Search.Button1.PerformClick()
                                         WaitFor(Function() Search.lstView.Items.Count > 0)
                                         ' Index 1 is the second-ranked result, which the saved
                                         ' line then names.
                                         Search.lstView.Items(1).Selected = True
                                         Search.btnAdd.PerformClick()
                                     End Sub)
        Raise(Player.lblbtnSearchAddFeed, "OnClick", EventArgs.Empty)
        ' The saved name is the title without the note that follows it on the results page.
        Assert.Equal("The Back Garden||http://feeds.example/back-garden.xml", ReadData("pcfeeds.pfa").Last())
        Dim Added As ListViewItemControl = Player.lstPodCasts.Item(2)
        ' The list's SelectedItem and the row's own IsSelected flag are checked separately,
        ' because the two must agree.
        Assert.Same(Added, Player.lstPodCasts.SelectedItem)
        Assert.True(Added.IsSelected)
        Assert.False(Player.lstPodCasts.Item(0).IsSelected)
    End Sub

    <Fact>
    Public Sub SearchReadsAResultsPageIntoTheListWithItsPaging()
        Using Search As New SearchForAFeed
            Search.Show()
            ' Setting the text of rtbToText is enough to parse a page; the search service is not
            ' involved here.
            Search.rtbToText.Text = ResultsPage(12)
            ' Titles lose their last 16 characters: "First Show [rated 5 stars]" minus " [rated 5
            ' stars]" leaves "First Show".
            Assert.Equal({"First Show", "Second Show"}, Search.lstView.Items.Cast(Of ListViewItem).Select(Function(I) I.Text))
            ' The label uses the page's count rather than the rows shown. From start 0 with 12
            ' results it reads 1 - 10 of 12, Next is on because more results follow, and Last is
            ' off on the first page.
            Assert.Equal("Results 1 - 10 of 12", Search.Label2.Text)
            Assert.True(Search.btnNext.Enabled)
            Assert.False(Search.btnLast.Enabled)
            Search.lstView.Items(0).Selected = True
            Assert.Equal("First Show", Search.ReturnPodCastName())
            ' The trailing slash on the first feed line is dropped from the returned URL.
            Assert.Equal("http://feeds.example/first.xml", Search.ReturnPodCastURL())

            Search.btnNext.PerformClick()
            ' Next moves StartSearch on by 10 and clears the list until a new page arrives.
            Assert.Equal(10, Search.StartSearch)
            Assert.Equal(0, Search.lstView.Items.Count)
            ' The appended line feed makes the text differ, so the page is read again. At start 10
            ' the label reads 11 - 12 of 12, with Last on and Next off.
            Search.rtbToText.Text = ResultsPage(12) & vbLf
            Assert.Equal("Results 11 - 12 of 12", Search.Label2.Text)
            Assert.True(Search.btnLast.Enabled)
            Assert.False(Search.btnNext.Enabled)

            ' StartSearch is reset by hand. Seven results fit on one page, so both buttons are
            ' off.
            Search.StartSearch = 0
            Search.rtbToText.Text = ResultsPage(7)
            Assert.Equal("Results 1 - 7 of 7", Search.Label2.Text)
            Assert.False(Search.btnNext.Enabled)
            Assert.False(Search.btnLast.Enabled)

            ' A page without the count, such as an error page, has no results.
            Search.rtbToText.Text = "Service unavailable"
            Assert.Equal("Results 0 - 0 of 0", Search.Label2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ARowPutInPlaceOfAnotherIsShownAndSelectedAndANarrowRowStillDraws()
        Dim First As ListViewItemControl = Player.lstPodCasts.Item(0)
        Dim Gamma As New ListViewItemControl("Gamma")
        ' Setting a row through the indexer replaces Beta's row. The list's child controls become
        ' First, then Gamma, in that order.
        Player.lstPodCasts.Item(1) = Gamma
        Assert.Equal(New Control() {First, Gamma}, Player.lstPodCasts.Controls.Cast(Of Control)())
        LeftDown(Gamma)
        Assert.Same(Gamma, Player.lstPodCasts.SelectedItem)

        ' A redraw releases the row's last image, even at a width that leaves no room for text.
        Dim Drawn As Image = Gamma.BackgroundImage
        ' Narrowing the row to 5 pixels forces a redraw, which must dispose the previous
        ' background image.
        Gamma.Width = 5
        Assert.Throws(Of ArgumentException)(Function() Drawn.Width)
    End Sub

    ''' <summary>A results page as the search service's page reads as text: a count, then per
    ''' result a title line ending in a 16 character note, two lines, and the feed line.</summary>
    Private Shared Function ResultsPage(ByVal Count As Integer) As String
        ' The lines are joined with LF. "about COUNT" carries the total the form reads, the first
        ' feed line ends in a slash, and "end" follows the last result.
        Return String.Join(vbLf, {"Search results", "Results 1 - 2 of about " & Count & " results", "",
                                  "First Show [rated 5 stars]", "A show", "More", "Podcast feed = http://feeds.example/first.xml/",
                                  "Second Show [rated 4 stars]", "Another", "More", "Podcast feed = http://feeds.example/second.xml", "end"})
    End Function
End Class
