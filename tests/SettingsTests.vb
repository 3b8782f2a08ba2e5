''' <summary>The Settings panel: each setting is saved to mainset.dat and takes effect.</summary>
Public Class SettingsTests
    Inherits PlayerTest

    ''' <summary>
    ''' PlayerTest's constructor has already emptied the data folder, so the player starts on the
    ''' default settings alone.
    ''' </summary>
    Public Sub New()
        WriteMainSettings()
        Player = StartPlayer()
    End Sub

    ''' <summary>The saved line of a setting, in SaveMainSettings' order.</summary>
    Private Function Saved(ByVal Line As Integer) As String
        ' Line indexes follow WriteMainSettings: 0 startup, 1 auto dock, 2 album art, 3 opacity
        ' on, 4 opacity level, 5 dock distance, 6 autoplay, 7 hide on link, 8 fading, 9 always on
        ' top, 10 back colour.
        Return ReadData("mainset.dat")(Line)
    End Function

    <Fact>
    Public Sub OpacityAndItsLevelAreSavedAndApplied()
        ' Setting Value does not raise Scroll, so the handler that saves and applies the level is
        ' reached by raising OnScroll by hand.
        Player.tbsetOpacity.Value = 50
        Raise(Player.tbsetOpacity, "OnScroll", EventArgs.Empty)
        Assert.Equal("50", Saved(4))
        ' A level of 50 gives the window 0.50 and the dropdown 0.60, a tenth above it.
        Assert.Equal(0.5, Player.Opacity, 2)
        Assert.Equal(0.6, Player.DD_cmsDown.Opacity, 2)
        ' A checkbox saves as soon as it changes; unchecking restores full opacity while the level
        ' keeps its saved value.
        Player.cbsetOpactity.Checked = False
        Assert.Equal("False", Saved(3))
        Assert.Equal(1.0, Player.Opacity, 2)
    End Sub

    <Fact>
    Public Sub AlwaysOnTopAutoplayFadingAndHideOnLinkAreSavedAndApplied()
        Player.cbsetAlwaysOnTop.Checked = True
        Assert.Equal("True", Saved(9))
        Assert.True(Player.TopMost)
        Player.cbsetAutoPlay.Checked = False
        Assert.Equal("False", Saved(6))
        Assert.False(Player.PlayControl.AutoPlay)
        Player.cbSetFading.Checked = True
        Assert.Equal("True", Saved(8))
        Player.cbsetHideOnLink.Checked = True
        Assert.Equal("True", Saved(7))
    End Sub

    <Fact>
    Public Sub TheDockDistanceIsSavedAndUsedWithAutoDockOn()
        Player.cbsetAutoDock.Checked = True
        Assert.Equal("True", Saved(1))
        ' As with opacity, the new distance only takes effect through a raised Scroll.
        Player.tbsetDockDistance.Value = 30
        Raise(Player.tbsetDockDistance, "OnScroll", EventArgs.Empty)
        Assert.Equal("30", Saved(5))
        Dim Area As Rectangle = Screen.FromControl(Player).WorkingArea
        Player.Location = New Point(Area.Left + 100, Area.Top + 300)
        ' The window starts 100 pixels from the left edge and the drag moves it 75 pixels left,
        ' leaving 25, which is inside the distance of 30, so it snaps to the edge.
        Raise(Player, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 50, 50, 0))
        Raise(Player, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 50 - 75, 50, 0))
        Raise(Player, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 50 - 75, 50, 0))
        Assert.Equal(Area.Left, Player.Left)
    End Sub

    <Fact>
    Public Sub ShowOnStartupIsSavedAndWritesTheRunValue()
        Dim RunKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        ' The Run key may not exist in the fresh registry that FreshData points Mono at, so it is
        ' created first.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RunKey).Close()
        Try
            Player.cbsetShowOnStartup.Checked = True
            Assert.Equal("True", Saved(0))
            Assert.Equal(Application.ExecutablePath, Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RunKey).GetValue("Sample PodCast Player"))
            Player.cbsetShowOnStartup.Checked = False
            Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RunKey).GetValue("Sample PodCast Player"))
        Finally
            ' Deleting with throwOnMissing False clears the value even when an assertion failed
            ' before it was written or after it was removed.
            Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RunKey, True).DeleteValue("Sample PodCast Player", False)
        End Try
    End Sub

    <Fact>
    Public Sub TheBackColourRebuildsTheBackgroundAndTheBarTakesItsColour()
        Dim Picked As Color = Color.FromArgb(255, 40, 120, 200)
        ' The watcher is armed before the click because the colour picker is modal; it finds the
        ' window hosting the ColorDialog by its type name and presses its OK button.
        WhenShown(Of Form)(Sub(Dialog)
                               Dim Picker As ColorDialog = FindDialog(Of ColorDialog)(Dialog)
                               Picker.Color = Picked
                               AllControls(Dialog).OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
                           End Sub, Function(Open) Open.GetType().FullName.Contains("DialogForm"))
        LeftDown(Player.pbsetBackColor)
        ' The colour is saved as its ARGB integer in decimal text.
        Assert.Equal(Picked.ToArgb().ToString(), Saved(10))
        Assert.Equal(Picked, Player.pbsetBackColor.BackColor)
        Dim Back As New Bitmap(Player.BackgroundImage)
        Dim Centre As Color = Back.GetPixel(Back.Width \ 2, Back.Height \ 2)
        ' The two polygons of olayer.pnts tint the white background towards the colour.
        Assert.True(Centre.B > Centre.R)
        ' The dropdown caption and icon take their back colour from the centre pixel of the
        ' rebuilt background.
        Assert.Equal(Centre, Player.DD_lblToDo.BackColor)
        Assert.Equal(Centre, Player.DD_pbIcon.BackColor)
    End Sub

    <Fact>
    Public Sub AnOverlayOfThreePolygonsFillsTheThirdLikeTheSecond()
        Dim Bounds As String = Path.Combine(Environment.CurrentDirectory, "three.pnts")
        ' Points are separated by | and polygons by &: the whole square, its top-left quarter and
        ' its bottom-right quarter.
        File.WriteAllText(Bounds, "0,0|20,0|20,20|0,20|&0,0|10,0|10,10|0,10|&10,10|20,10|20,20|10,20|&")
        Dim Back As Bitmap = CType(New BackColorOverlay(Bounds, Color.Blue, New Bitmap(20, 20)).GetImage(), Bitmap)
        ' (5,5) lies in the second polygon and (15,15) in the third, so they must match; (15,5)
        ' lies only in the first, so it must differ.
        Assert.Equal(Back.GetPixel(5, 5), Back.GetPixel(15, 15))
        Assert.NotEqual(Back.GetPixel(5, 5), Back.GetPixel(15, 5))
    End Sub

    <Fact>
    Public Sub CheckForUpdatesOpensItsAddress()
        Dim Updates As LinkLabel = Player.llbsetCheckForUpdates
        ' The opened address reaches the log that XDG_OPEN_LOG names, and BrowserLog waits for
        ' that file to appear.
        Raise(Updates, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Updates.Links(0)))
        Assert.Equal({"http://www.updates.example/pplayer/"}, BrowserLog())
    End Sub

    ''' <summary>The CommonDialog that a dialog window belongs to.</summary>
    Private Shared Function FindDialog(Of T)(ByVal Window As Form) As T
        ' Fields of either kind qualify, those typed as T and those typed as a base of T such as
        ' CommonDialog, and the value each holds is then checked for T itself.
        For Each Field As Reflection.FieldInfo In Window.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
            If GetType(T).IsAssignableFrom(Field.FieldType) OrElse Field.FieldType.IsAssignableFrom(GetType(T)) Then
                Dim Found As Object = Field.GetValue(Window)
                If TypeOf Found Is T Then Return CType(Found, T)
            End If
        Next
        ' Reached when no field of the window holds a T, including when every candidate field is
        ' Nothing.
        Throw New InvalidOperationException("No " & GetType(T).Name & " behind " & Window.Text)
    End Function
End Class
