Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Start and Close"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PodCastCollection = New PodCasts
        RatingsCollection = New Ratings
        ' The same order as SetTopMostPanel, CheckTopMostPanel and the dropdown's items 0 to 4.
        PanelArray(1) = pnlNowPlaying
        PanelArray(2) = pnlEpisodes
        PanelArray(3) = pnlPodCasts
        PanelArray(4) = pnlSettings
        PanelArray(5) = pnlAbout
        ' The designer lays the panels side by side; they all stand where the episodes panel is,
        ' under the dropdown bar, and the window is cut down to one panel with even margins.
        For PanelIndex As Integer = 1 To 5
            PanelArray(PanelIndex).Location = pnlEpisodes.Location
        Next
        Me.ClientSize = New Size(pnlEpisodes.Right + pnlEpisodes.Left, Me.ClientSize.Height)

        StartupSettingsLoad()
        FEEDS_GerneralUpdate()
        EPISODES_GerneralUpdate()

        Dim Store As New PersistantStore
        Store.GetLiveSettings()
        Me.Location = New Point(Store.LeftPosition, Store.TopPosition)
        ' The panel that was in front when the window closed comes to the front again.
        SetTopMostPanel(Store.TitleString)
        CheckTopMostPanel()
        Store.GetPlaySettings()
        PlayControl.Volume = Store.Volume
        CHECKVOLUME()
        Form1_MouseIsDownOnColor(0)
        Me.FadeForm(FormFadeTypes.FadeShow)
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Store As New PersistantStore
        Store.LeftPosition = Me.Left
        Store.TopPosition = Me.Top
        Store.TitleString = DD_lblToDo.Text
        Store.SaveLiveSettings()
        Store.Volume = PlayControl.Volume
        Store.SavePlaySettings()
        ' A tray icon still up when the program ends is torn down by a finalizer, which Mono can't finish.
        notficnTray.Visible = False
    End Sub

#End Region

#Region "Movement"

    Private Sub Form1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseIsDown = True
            MousePos = e.Location
        End If
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If MouseIsDown Then
            ' The point that was grabbed stays under the pointer.
            Dim NewPlace As New Point(Me.Left + e.X - MousePos.X, Me.Top + e.Y - MousePos.Y)
            If AutoDock Then
                NewPlace = DockPlace(NewPlace)
            End If
            Me.Location = NewPlace
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        MouseIsDown = False
    End Sub

    ''' <summary>
    ''' Snaps each side of the window that comes within DockDistanceLevel pixels of the screen's
    ''' working area onto that edge. With a distance of 10, a left side at 7 goes to 0 and one at 11
    ''' stays.
    ''' </summary>
    Private Function DockPlace(ByVal Place As Point) As Point
        Dim Area As Rectangle = Screen.FromPoint(Place).WorkingArea
        If Math.Abs(Place.X - Area.Left) <= DockDistanceLevel Then
            Place.X = Area.Left
        ElseIf Math.Abs(Area.Right - (Place.X + Me.Width)) <= DockDistanceLevel Then
            Place.X = Area.Right - Me.Width
        End If
        If Math.Abs(Place.Y - Area.Top) <= DockDistanceLevel Then
            Place.Y = Area.Top
        ElseIf Math.Abs(Area.Bottom - (Place.Y + Me.Height)) <= DockDistanceLevel Then
            Place.Y = Area.Bottom - Me.Height
        End If
        Return Place
    End Function

#End Region

#Region "Fading"

    ''' <summary>
    ''' FadeShow shows the window and fades it in to the stored opacity, FadeHide fades it out and
    ''' hides it, FadeClose fades it out and closes it. With fading off, each happens at once.
    ''' </summary>
    Public Sub FadeForm(ByVal Fade As FormFadeTypes)
        Dim Store As New PersistantStore
        Store.GetMainSettings()
        FadeType = Fade
        If Fade = FormFadeTypes.FadeShow Then
            FadeStart = If(Me.Visible, Me.Opacity, 0)
            FadeEnd = 1
            If Store.UseTransparency Then
                FadeEnd = Store.TransparencyLevel / 100
            End If
            Me.Opacity = FadeStart
            Me.Show()
        Else
            FadeStart = Me.Opacity
            FadeEnd = 0
        End If
        If Store.UseFading Then
            tmrFade.Start()
        Else
            FinishFade()
        End If
    End Sub

    Private Sub tmrFade_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFade.Tick
        ' Twenty steps of 0.05 take the window from clear to solid.
        If Math.Abs(FadeEnd - Me.Opacity) <= 0.05 Then
            FinishFade()
        Else
            Me.Opacity += Math.Sign(FadeEnd - FadeStart) * 0.05
        End If
    End Sub

    Private Sub FinishFade()
        tmrFade.Stop()
        Me.Opacity = FadeEnd
        If FadeType = FormFadeTypes.FadeHide Then
            Me.Hide()
        ElseIf FadeType = FormFadeTypes.FadeClose Then
            Me.Close()
        End If
    End Sub

#End Region

#Region "Drop Down"

    Private Sub DD_lblDropDown_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DD_lblDropDown.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            DD_cmsDown.Show(DD_lblToDo, New Point(0, DD_lblToDo.Height))
        End If
    End Sub

    Private Sub DD_lblDropDown_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DD_lblDropDown.MouseEnter
        DropDownLook(DD_FontOpening, DD_BackOpening)
    End Sub

    Private Sub DD_lblDropDown_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DD_lblDropDown.MouseLeave
        ' While the menu is down the bar keeps its open look.
        If DropisDown = False Then
            DropDownLook(DD_FontClosing, DD_BackClosing)
        End If
    End Sub

    Private Sub DD_cmsDown_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DD_cmsDown.Opening
        DropisDown = True
        DropDownLook(DD_FontOpening, DD_BackOpening)
    End Sub

    Private Sub DD_cmsDown_Closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles DD_cmsDown.Closed
        DropisDown = False
        DropDownLook(DD_FontClosing, DD_BackClosing)
    End Sub

    Private Sub DropDownLook(ByVal FontColor As Color, ByVal BackColor_ As Color)
        DD_lblToDo.ForeColor = FontColor
        DD_lblToDo.BackColor = BackColor_
        DD_lblDropDown.BackColor = BackColor_
        DD_pbIcon.BackColor = BackColor_
    End Sub

    ''' <summary>
    ''' Items 0 to 4 of the dropdown bring their panel to the front; the caption and icon follow.
    ''' </summary>
    Private Sub DD_PanelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PodCastsToolStripMenuItem1.Click, NowPlayingToolStripMenuItem1.Click, YourPodCastsToolStripMenuItem.Click, ToolStripMenuItem4.Click, ToolStripMenuItem3.Click
        Dim Titles() As String = {My.Resources.NOW_PLAY, My.Resources.EPISODES, My.Resources.PODCASTS, My.Resources.SETTINGS, My.Resources.ABOUT}
        SetTopMostPanel(Titles(DD_cmsDown.Items.IndexOf(CType(sender, ToolStripItem))))
        CheckTopMostPanel()
    End Sub

    Private Sub HideToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem2.Click
        Me.FadeForm(FormFadeTypes.FadeHide)
    End Sub

    Private Sub CloseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem1.Click
        Me.FadeForm(FormFadeTypes.FadeClose)
    End Sub

    ''' <summary>
    ''' The tray's Go To items stand in the same order as the dropdown's items, so each clicks its
    ''' twin there and shows the window, as the About item does.
    ''' </summary>
    Private Sub GoToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NowPlayingToolStripMenuItem.Click, EpisodesToolStripMenuItem.Click, PodCastsToolStripMenuItem.Click, SettingsToolStripMenuItem.Click
        DD_cmsDown.Items(ToolStripMenuItem1.DropDownItems.IndexOf(CType(sender, ToolStripItem))).PerformClick()
        Me.FadeForm(FormFadeTypes.FadeShow)
    End Sub

    ''' <summary>
    ''' Gives the dropdown bar the colour taken from the rebuilt background, as its closed look.
    ''' </summary>
    Public Sub ChangeAllColors(ByVal NewColor As Color)
        DD_BackClosing = NewColor
        DropDownLook(DD_FontClosing, DD_BackClosing)
    End Sub

#End Region

#Region "Download Names"

    ''' <summary>
    ''' The file name at the end of a URL: "http://host/show/ep1.mp3" gives "ep1.mp3".
    ''' </summary>
    Public Function StripPath(ByVal URL As String) As String
        Return URL.Substring(URL.LastIndexOf("/") + 1)
    End Function

    ''' <summary>
    ''' The extension of a URL's file name without its dot: "http://host/ep1.mp3" gives "mp3", a
    ''' name without a dot gives "".
    ''' </summary>
    Public Function GetExtension(ByVal URL As String) As String
        Dim FileName As String = StripPath(URL)
        If FileName.Contains(".") = False Then
            Return ""
        End If
        Return FileName.Substring(FileName.LastIndexOf(".") + 1)
    End Function

#End Region

End Class
