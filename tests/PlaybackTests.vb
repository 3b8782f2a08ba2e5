''' <summary>Play, pause and stop, the progress bar and seeking, and the volume.</summary>
Public Class PlaybackTests
    Inherits PlayerTest

    Public Sub New()
        WriteMainSettings()
        ' One feed with a single episode, alpha1, served as 160000 bytes.
        WriteData("pcfeeds.pfa", "Alpha||" & Server.AddFeed("alpha", "alpha1"))
        Player = StartPlayer()
    End Sub

    ''' <summary>
    ''' The first three entries are the panel's play, pause and stop, and the last three are the
    ''' tray menu's, so each expected array reads panel first, then tray.
    ''' </summary>
    Private Function Buttons() As Boolean()
        Return {Player.PlayControl.PlayEnabled, Player.PlayControl.PauseEnabled, Player.PlayControl.StopEnabled,
                Player.PlayToolStripMenuItem.Enabled, Player.PauseToolStripMenuItem.Enabled, Player.StopToolStripMenuItem.Enabled}
    End Function

    <Fact>
    Public Sub PlayPauseAndStopFollowTheStateRulesFromThePanelAndTheTray()
        Player.LoadEpisode(0)
        ' Index 0 of the play control is the play button and index 1 the pause button; the presses
        ' below rely on this.
        Assert.Equal(3, Player.PlayControl.Controls.Count)
        Assert.Equal("Playing", Player.PlblState.Text)
        ' While playing, play is disabled and pause and stop are enabled, in the panel and the
        ' tray alike.
        Assert.Equal({False, True, True, False, True, True}, Buttons())

        ' Kept so that the test can check the redraw on pause disposes it.
        Dim PlayingIcon As Image = CType(Player.PlayControl.Controls(0), PictureBox).Image
        LeftDown(Player.PlayControl.Controls(1))
        Assert.Equal("Paused", Player.PlblState.Text)
        Assert.Equal({True, False, True, True, False, True}, Buttons())
        ' The redraw releases the old icons; the tray's items show the new ones.
        Assert.Throws(Of ArgumentException)(Function() PlayingIcon.Width)
        Assert.Same(CType(Player.PlayControl.Controls(0), PictureBox).Image, Player.PlayToolStripMenuItem.Image)

        ' Stop from the tray leaves only play enabled.
        Player.StopToolStripMenuItem.PerformClick()
        Assert.Equal("Stopped", Player.PlblState.Text)
        Assert.Equal({True, False, False, True, False, False}, Buttons())

        ' Play after a stop must reach the player's playing state, and the tray's pause must work
        ' from there.
        LeftDown(Player.PlayControl.Controls(0))
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, Player.PlayControl.GetCurrentPlayState())
        Player.PauseToolStripMenuItem.PerformClick()
        Assert.Equal("Paused", Player.PlblState.Text)
    End Sub

    <Fact>
    Public Sub DraggingTheBarSeeksAndTheTimesFollowThePosition()
        Player.LoadEpisode(0)
        Dim Bar As Panel = Player.pnlProgressBack
        ' 160000 bytes at 128 kbit/s last 10 seconds, so half the bar is 5 seconds.
        Raise(Bar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 2, 0))
        ' The bar is pressed at x 3 and released at its middle, so the seek lands near 5 of the 10
        ' seconds, between 4.5 and 5.6.
        Raise(Bar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, Bar.Width \ 2, 2, 0))
        Raise(Bar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, Bar.Width \ 2, 2, 0))
        Assert.InRange(Player.PlayControl.GetCurrentPosition(), 4.5, 5.6)
        ' The elapsed label may change only after the seek, so it is waited for rather than read
        ' at once.
        WaitFor(Function() Player.lblCurProgress.Text = "0:05")
        Assert.Equal("0:10", Player.lblDuration.Text)
        ' The filled bar must end within 6 pixels of the bar's middle.
        Assert.InRange(Player.pbProgress1.Width, Bar.Width \ 2 - 6, Bar.Width \ 2 + 6)
    End Sub

    <Fact>
    Public Sub VolumeUpAndDownStopAtTheEndsAndZeroShowsTheMuteIcon()
        ' Starting at 95, one step up must stop at 100. Below, starting at 5, one step down must
        ' stop at 0, and 0 shows the mute icon.
        Player.PlayControl.Volume = 95
        Player.UpToolStripMenuItem.PerformClick()
        Assert.Equal(100, Player.PlayControl.Volume)
        Assert.True(SameImage(Player.imagesControls.Images("Volume.png"), Player.pbVolume.Image))
        Player.PlayControl.Volume = 5
        Player.DownToolStripMenuItem.PerformClick()
        Assert.Equal(0, Player.PlayControl.Volume)
        Assert.True(SameImage(Player.imagesControls.Images("Mute.png"), Player.pbVolume.Image))
    End Sub

    <Fact>
    Public Sub MuteTogglesThePlayersMuteAndTheSpeakerIcon()
        ' At a nonzero volume, the icon can follow only the Mute flag.
        Player.PlayControl.Volume = 50
        Player.MuteToolStripMenuItem.PerformClick()
        Assert.True(Player.PlayControl.Mute)
        Assert.True(SameImage(Player.imagesControls.Images("Mute.png"), Player.pbVolume.Image))
        Player.MuteToolStripMenuItem.PerformClick()
        Assert.False(Player.PlayControl.Mute)
        Assert.True(SameImage(Player.imagesControls.Images("Volume.png"), Player.pbVolume.Image))
    End Sub

    <Fact>
    Public Sub TheSpeakerPopupSliderSetsTheVolumeFromItsHeight()
        LeftDown(Player.pbVolume)
        Assert.True(Player.pnlVolume.Visible)
        Dim Slider As Panel = Player.pnlVolume
        ' A press at half the slider's height should give about half volume, between 40 and 55.
        Raise(Slider, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 4, Slider.Height \ 2, 0))
        Assert.InRange(Player.PlayControl.Volume, 40, 55)
        Raise(Slider, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 4, Slider.Height \ 2, 0))
        Assert.False(Player.pnlVolume.Visible)
    End Sub

    ''' <summary>
    ''' Images are compared by one pixel at (8, 8), not by reference. This relies on the mute and
    ''' speaker icons differing at that pixel.
    ''' </summary>
    Private Shared Function SameImage(ByVal Expected As Image, ByVal Actual As Image) As Boolean
        Return CType(Expected, Bitmap).GetPixel(8, 8) = CType(Actual, Bitmap).GetPixel(8, 8)
    End Function
End Class
