''' <summary>Rating episodes with the stars, and resetting the ratings.</summary>
Public Class RatingTests
    Inherits PlayerTest

    ''' <summary>
    ''' The feed line is written before StartPlayer so the player finds it when it starts; AddFeed
    ''' gives the feed two mp3 episodes, indexes 0 and 1.
    ''' </summary>
    Public Sub New()
        WriteMainSettings(AutoPlay:=False)
        WriteData("pcfeeds.pfa", "Alpha||" & Server.AddFeed("alpha", "alpha1", "alpha2"))
        Player = StartPlayer()
    End Sub

    ''' <summary>How many of the five stars are drawn filled.</summary>
    Private Function StarsShown() As Integer
        Dim Stars As PorCastPlayerControls.Rating = Player.Rating1
        Using Drawn As New Bitmap(Stars.Width, Stars.Height)
            Stars.DrawToBitmap(Drawn, New Rectangle(Point.Empty, Stars.Size))
            ' Each star is sampled at the centre of its fifth of the width, at half height: a
            ' width of 100 samples x = 10, 30, 50, 70 and 90, and only an exact Gold pixel counts
            ' as filled.
            Return Enumerable.Range(0, 5).Count(Function(Star) Drawn.GetPixel(CInt(Stars.ClientSize.Width / 5 * (Star + 0.5)), Stars.ClientSize.Height \ 2).ToArgb() = Color.Gold.ToArgb())
        End Using
    End Function

    <Fact>
    Public Sub AClickOnTheThirdStarSavesThreeAndTheEpisodeShowsItAgain()
        Player.LoadEpisode(0)
        Assert.Equal(0, StarsShown())
        ' Half the width falls in the third fifth (50 of 100 lies in 40 to 60), so the saved
        ' rating is 3.
        LeftDown(Player.Rating1, Player.Rating1.ClientSize.Width \ 2, 10)
        Assert.Equal({Server.BaseURL & "alpha1.mp3||3"}, ReadData("ratinglibrary.pfa"))
        Assert.Equal(3, StarsShown())

        Player.LoadEpisode(1)
        Assert.Equal(0, StarsShown())
        ' Two pixels short of the right edge lies in the fifth star, so this episode gets 5.
        LeftDown(Player.Rating1, Player.Rating1.ClientSize.Width - 2, 10)
        ' Going back to episode 0 shows 3 again, so each episode keeps its own rating.
        Player.LoadEpisode(0)
        Assert.Equal(3, StarsShown())
        Player.LoadEpisode(1)
        Assert.Equal(5, StarsShown())
    End Sub

    <Fact>
    Public Sub ResetRatingsEmptiesTheLibraryOnlyAfterYes()
        Player.LoadEpisode(0)
        ' x = 2 is in the first star, which puts one line in the library.
        LeftDown(Player.Rating1, 2, 10)
        Dim Reset As LinkLabel = Player.llbsetResetSettings
        ' The answer is armed before the click because the message box is modal: Raise returns
        ' only after it closes, and the watcher answers from the box's own message loop.
        AnswerMessageBox("No")
        Raise(Reset, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Reset.Links(0)))
        Assert.Single(ReadData("ratinglibrary.pfa"))
        AnswerMessageBox("Yes")
        Raise(Reset, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Reset.Links(0)))
        Assert.Empty(ReadData("ratinglibrary.pfa"))
        Player.LoadEpisode(0)
        Assert.Equal(0, StarsShown())
    End Sub
End Class
