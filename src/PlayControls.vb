' Provides a panel that hosts play, pause and stop buttons drawn as vector icons, and drives an
' embedded Windows Media Player object. Each player play-state change sets three enable flags.
' DRAWALL turns those flags into newly drawn bitmaps for the picture boxes and, when automatic
' sync is on, for up to three linked menu items. Cursors follow the same flags. Button presses and
' menu-item clicks call the player's play, pause or stop and then re-raise as this control's own
' events, while other player events are forwarded unchanged. Layout is recomputed from the panel
' size, IconSize and IconSpacing whenever any of them changes.
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Math
Imports Microsoft
Namespace Global.PorCastPlayerControls

Public Class PlayControls
    Inherits System.Windows.Forms.Panel

  ''' <summary>
  ''' Declared WithEvents so the Handles clauses below can forward its play-state, position, status,
  ''' item, media and error events.
  ''' </summary>
  Dim WithEvents WMPPlayer As New WMPLib.WindowsMediaPlayer

  Dim WithEvents PBoxPlay As PictureBox
  Dim WithEvents PBoxPause As PictureBox
  Dim WithEvents PBoxStop As PictureBox

  ''' <summary>
  ''' Optional menu items that mirror the buttons; because they are WithEvents, assigning a new item
  ''' moves the Click handler to it.
  ''' </summary>
  Dim WithEvents pbSyncPlayItem As ToolStripMenuItem
  Dim WithEvents pbSyncPauseItem As ToolStripMenuItem
  Dim WithEvents pbSyncStopItem As ToolStripMenuItem

  Dim pvIconBackColor As System.Drawing.Color
  Dim pvIconBackShadeColor As System.Drawing.Color
  Dim pvIconDisabledBackColor As System.Drawing.Color
  ''' <summary>
  ''' Current icon bitmaps, rebuilt on every DRAWALL and shared by the picture boxes and any synced
  ''' menu items.
  ''' </summary>
  Dim dPlayBit, dPauseBit, dStopBit As System.Drawing.Bitmap

  Dim pvIconSize As System.Drawing.Size
  ''' <summary>
  ''' Alpha applied to the disabled color, and the gap in pixels between icons; both start at 0
  ''' until their properties are set.
  ''' </summary>
  Dim pvDisabledOpacityAsAlpha As Integer, pvItemSpacing As Integer

  Dim pvEnabledCursor, pvDisabledCursor As System.Windows.Forms.Cursor

  ''' <summary>
  ''' Drawing surfaces on the three bitmaps, usable only between DrawSetup and DrawFinish.
  ''' </summary>
  Dim dgphPlay As System.Drawing.Graphics, dgphPause As System.Drawing.Graphics, dgphStop As System.Drawing.Graphics

  ''' <summary>
  ''' Enable flags that decide icon colors, cursors and menu-item state; they are set by player
  ''' state changes or by the Enabled properties.
  ''' </summary>
  Dim pvPlayIsEnabled As Boolean
  Dim pvPauseIsEnabled As Boolean
  Dim pvStopIsEnabled As Boolean
  Dim pvAutoSyncWithMenuItems As Boolean
  Dim pvAutoSyncUsingIcons As Boolean

  Public Sub New()
    PBoxPlay = New PictureBox
    PBoxPause = New PictureBox
    PBoxStop = New PictureBox
    ' The icons are drawn into bitmaps of IconSize, which can't be empty, before the designer
    ' sets their size.
    pvIconSize = New System.Drawing.Size(10, 10)
    DoOnLoad()
  End Sub

  ''' <summary>
  ''' Runs once from the constructor: it attaches the three picture boxes, positions them, applies
  ''' cursors and draws the icons from the current flags.
  ''' </summary>
  Private Sub DoOnLoad()

    '**NOTE** To avoid a flashing URL/URI/Addressbox, invoke 
    'windows media player's URL property first, and then set it as "".
    Me.WMPPlayer.URL = ""

    'Add our play/pause/stop pictureboxes to the main panel
    Me.Controls.Add(PBoxPlay)
    Me.Controls.Add(PBoxPause)
    Me.Controls.Add(PBoxStop)

    'Set initial locations
    SetButtonLocations()

    'Setup the cursors
    SetCursors()

    'Show them
    PBoxPlay.Show()
    PBoxPause.Show()
    PBoxStop.Show()

    DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)

  End Sub

  ''' <summary>
  ''' Sizes the boxes to IconSize and centres the row of three icons in the panel, both vertically
  ''' and horizontally.
  ''' </summary>
  Private Sub SetButtonLocations()

    PBoxPlay.Size = IconSize
    PBoxPause.Size = IconSize
    PBoxStop.Size = IconSize

    'Set locations
    PBoxPlay.Top = (Me.Height / 2) - (IconSize.Height / 2)
    ' Play starts three half-icon-plus-half-spacing steps left of centre, plus 2. With a 200x30
    ' panel, 10x10 icons and spacing 4: Top = 15 - 5 = 10, Play = 100 - 7 * 3 + 2 = 81, Pause =
    ' 95, Stop = 109. The / operator yields Double and is rounded on assignment, so a width of 201
    ' gives 81.5, stored as 82.
    PBoxPlay.Left = ((Me.Width / 2) - (((IconSize.Width / 2) + (Me.pvItemSpacing / 2)) * 3)) + 2

    PBoxPause.Top = (Me.Height / 2) - (IconSize.Height / 2)
    PBoxPause.Left = PBoxPlay.Left + (IconSize.Width) + pvItemSpacing

    PBoxStop.Top = (Me.Height / 2) - (IconSize.Height / 2)
    PBoxStop.Left = PBoxPause.Left + (IconSize.Width) + pvItemSpacing

    ' Redraws because the bitmaps are sized from IconSize, which may have just changed.
    DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)

  End Sub

  ''' <summary>
  ''' Copies the enable flags, and optionally the current bitmaps, to whichever menu items are
  ''' assigned; it does nothing unless AutomaticallySyncWithMenuItems is on, and it skips each
  ''' unassigned item on its own.
  ''' </summary>
  Private Sub SyncMenuItems()

    If AutomaticallySyncWithMenuItems Then

      If Not pbSyncPlayItem Is Nothing Then
        pbSyncPlayItem.Enabled = PlayEnabled
        ' With icons turned off, the item image is cleared rather than left showing an older
        ' bitmap.
        If SyncMenuItemsIcons Then
          pbSyncPlayItem.Image = dPlayBit
        Else
          pbSyncPlayItem.Image = Nothing
        End If
      End If

      If Not pbSyncPauseItem Is Nothing Then
        pbSyncPauseItem.Enabled = PauseEnabled
        If SyncMenuItemsIcons Then
          pbSyncPauseItem.Image = dPauseBit
        Else
          pbSyncPauseItem.Image = Nothing
        End If
      End If

      If Not pbSyncStopItem Is Nothing Then
        pbSyncStopItem.Enabled = StopEnabled
        If SyncMenuItemsIcons Then
          pbSyncStopItem.Image = dStopBit
        Else
          pbSyncStopItem.Image = Nothing
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Gives each box the enabled or disabled cursor according to its flag; this runs only at load
  ''' and after a player state change, so new cursor properties or Enabled values show up at the
  ''' next of those.
  ''' </summary>
  Private Sub SetCursors()

    If pvPlayIsEnabled Then
      PBoxPlay.Cursor = pvEnabledCursor
    Else
      PBoxPlay.Cursor = pvDisabledCursor
    End If

    If pvPauseIsEnabled Then
      PBoxPause.Cursor = pvEnabledCursor
    Else
      PBoxPause.Cursor = pvDisabledCursor
    End If

    If pvStopIsEnabled Then
      PBoxStop.Cursor = pvEnabledCursor
    Else
      PBoxStop.Cursor = pvDisabledCursor
    End If
  End Sub

  Public Event PlayStateChanged(ByVal PlayState As WMPLib.WMPPlayState)

  Public Event PositionChanged(ByVal p As Double, ByVal pString As String)

  Public Event StatusChanged()

  Public Event CurrentItemChanged(ByVal pdispMedia As Object)
  Public Event MediaChanged(ByVal Item As Object)
  Public Event MediaError(ByVal pMediaObject As Object)

  ''' <summary>
  ''' Maps the player's state to which buttons are usable; Buffering enables all three, and any
  ''' unlisted state enables only Pause.
  ''' </summary>
  Private Sub IPlayStateChanged(ByVal NewState As Integer) Handles WMPPlayer.PlayStateChange

    Select Case CType(NewState, WMPLib.WMPPlayState)

      Case WMPLib.WMPPlayState.wmppsStopped ' /// Stopped Playback
        pvPlayIsEnabled = True : pvPauseIsEnabled = False : pvStopIsEnabled = False

      Case WMPLib.WMPPlayState.wmppsPaused ' /// Paused Playback
        pvPlayIsEnabled = True : pvPauseIsEnabled = False : pvStopIsEnabled = True

      Case WMPLib.WMPPlayState.wmppsPlaying ' /// Playing Media
        pvPlayIsEnabled = False : pvPauseIsEnabled = True : pvStopIsEnabled = True

      Case WMPLib.WMPPlayState.wmppsBuffering ' /// Buffering
        pvPlayIsEnabled = True : pvPauseIsEnabled = True : pvStopIsEnabled = True

      Case WMPLib.WMPPlayState.wmppsReady ' /// Ready
        pvPlayIsEnabled = True : pvPauseIsEnabled = False : pvStopIsEnabled = True

      Case WMPLib.WMPPlayState.wmppsReconnecting ' /// Reconnecting
        pvPlayIsEnabled = True : pvPauseIsEnabled = False : pvStopIsEnabled = True

      Case Else
        pvPlayIsEnabled = False : pvPauseIsEnabled = True : pvStopIsEnabled = False

    End Select

    ' The redraw also resyncs menu items before the event is raised; cursors are updated last, so
    ' a PlayStateChanged handler still sees the old cursors.
    DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)

    RaiseEvent PlayStateChanged(CType(NewState, WMPLib.WMPPlayState))
    SetCursors()
  End Sub

  Private Sub IPositionChanged(ByVal oldPosition As Double, ByVal newPosition As Double) _
                                  Handles WMPPlayer.PositionChange
    ' Ignores the positions passed in and reads the current position and its string form from the
    ' player instead.
    RaiseEvent PositionChanged(GetCurrentPosition(), GetCurrentPositionString())
  End Sub

  Private Sub IStatusChanged() Handles WMPPlayer.StatusChange
    RaiseEvent StatusChanged()
  End Sub

  Private Sub ICurrentItemChanged(ByVal pdispMedia As Object) Handles WMPPlayer.CurrentItemChange
    RaiseEvent CurrentItemChanged(pdispMedia)
  End Sub

  Private Sub IMediaChanged(ByVal Item As Object) Handles WMPPlayer.MediaChange
    RaiseEvent MediaChanged(Item)
  End Sub

  Private Sub IMediaError(ByVal pMediaObject As Object) Handles WMPPlayer.MediaError
    RaiseEvent MediaError(pMediaObject)
  End Sub

  ''' <summary>
  ''' Handles both resizing and layout passes so the icons stay centred.
  ''' </summary>
  Private Sub SizeHasChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged, Me.Layout
    SetButtonLocations()
  End Sub

  Public Event PlayPressed(ByVal sender As System.Object, ByVal e As MouseEventArgs)
  Public Event PausePressed(ByVal sender As System.Object, ByVal e As MouseEventArgs)
  Public Event StopPressed(ByVal sender As System.Object, ByVal e As MouseEventArgs)

  ''' <summary>
  ''' Only the left button acts, and the player command is issued before the event is raised; other
  ''' buttons do nothing.
  ''' </summary>
  Private Sub HandlePlayPress(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles PBoxPlay.MouseDown
    If e.Button = MouseButtons.Left Then
      Me.WMPPlayer.controls.play()
      RaiseEvent PlayPressed(sender, e)
    End If
  End Sub

  Private Sub HandlePausePress(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles PBoxPause.MouseDown
    If e.Button = MouseButtons.Left Then
      Me.WMPPlayer.controls.pause()
      RaiseEvent PausePressed(sender, e)
    End If
  End Sub

  Private Sub HandleStopPress(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles PBoxStop.MouseDown
    If e.Button = MouseButtons.Left Then
      Me.WMPPlayer.controls.stop()
      RaiseEvent StopPressed(sender, e)
    End If
  End Sub

  Public Event SyncPlayPressed(ByVal sender As Object, ByVal e As EventArgs)
  Public Event SyncPausePressed(ByVal sender As Object, ByVal e As EventArgs)
  Public Event SyncStopPressed(ByVal sender As Object, ByVal e As EventArgs)

  ''' <summary>
  ''' Menu clicks have no button filter, and because these handlers are Public they can also be
  ''' called directly.
  ''' </summary>
  Public Sub HandleSyncPlayPressed(ByVal sender As Object, ByVal e As EventArgs) Handles pbSyncPlayItem.Click
    Me.WMPPlayer.controls.play()
    RaiseEvent SyncPlayPressed(sender, e)
  End Sub

  Public Sub HandleSyncPausePressed(ByVal sender As Object, ByVal e As EventArgs) Handles pbSyncPauseItem.Click
    Me.WMPPlayer.controls.pause()
    RaiseEvent SyncPausePressed(sender, e)
  End Sub

  Public Sub HandleSyncStopPressed(ByVal sender As Object, ByVal e As EventArgs) Handles pbSyncStopItem.Click
    Me.WMPPlayer.controls.stop()
    RaiseEvent SyncStopPressed(sender, e)
  End Sub

  Public Property URL() As String
    Get
      Return WMPPlayer.URL
    End Get
    Set(ByVal value As String)
      WMPPlayer.URL = value
    End Set
  End Property

  Public Property AutoPlay() As Boolean
    Get
      Return WMPPlayer.settings.autoStart
    End Get
    Set(ByVal value As Boolean)
      WMPPlayer.settings.autoStart = value
    End Set
  End Property

  Public Property Volume() As Integer
    Get
      Return WMPPlayer.settings.volume
    End Get
    Set(ByVal value As Integer)
      WMPPlayer.settings.volume = value
    End Set
  End Property

  Public Property IconSize() As System.Drawing.Size
    Get
      Return pvIconSize
    End Get
    Set(ByVal value As System.Drawing.Size)
      ' Both sides must exceed 2 pixels, and And evaluates both tests; a valid size triggers
      ' relayout and redraw through SetButtonLocations.
      If value.Width > 2 And value.Height > 2 Then
        pvIconSize = value
        SetButtonLocations()
      Else
        Throw New System.Exception("IconSize to small")
      End If
    End Set
  End Property

  Public Property IconColor() As Color
    Get
      Return pvIconBackColor
    End Get
    Set(ByVal value As Color)
      pvIconBackColor = value
      DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
    End Set
  End Property

  Public Property IconShadowColor() As Color
    Get
      Return pvIconBackShadeColor
    End Get
    Set(ByVal value As Color)
      pvIconBackShadeColor = value
      DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
    End Set
  End Property

  Public Property DisabledIconColor() As Color
    Get
      Return pvIconDisabledBackColor
    End Get
    Set(ByVal value As Color)
      ' The given color's alpha is replaced by DisabledIconTransparencyAsAlpha, so only its RGB is
      ' kept, and the getter returns the combined color.
      pvIconDisabledBackColor = System.Drawing.Color.FromArgb(pvDisabledOpacityAsAlpha, value.R, value.G, value.B)
      DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
    End Set
  End Property

  Public Property PlayEnabled() As Boolean
    Get
      Return pvPlayIsEnabled
    End Get
    Set(ByVal value As Boolean)
      ' Setting a flag redraws and resyncs menu items, but the player's next state change
      ' overwrites it.
      pvPlayIsEnabled = value
      DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
    End Set
  End Property

  Public Property PauseEnabled() As Boolean
    Get
      Return pvPauseIsEnabled
    End Get
    Set(ByVal value As Boolean)
      pvPauseIsEnabled = value
      DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
    End Set
  End Property

    Public Property StopEnabled() As Boolean
      Get
        Return pvStopIsEnabled
      End Get
      Set(ByVal value As Boolean)
        pvStopIsEnabled = value
        DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
      End Set
    End Property

    Public Property Sync_Play() As ToolStripMenuItem
      Get
        Return pbSyncPlayItem
      End Get
      Set(ByVal value As ToolStripMenuItem)
        ' Nothing is ignored, so an item once linked cannot be unlinked through this property; the
        ' same holds for Sync_Pause and Sync_Stop.
        If Not value Is Nothing Then
          pbSyncPlayItem = value
          SyncMenuItems()
        End If
      End Set
    End Property

    Public Property Sync_Pause() As ToolStripMenuItem
      Get
        Return pbSyncPauseItem
      End Get
      Set(ByVal value As ToolStripMenuItem)
        If Not value Is Nothing Then
          pbSyncPauseItem = value
          SyncMenuItems()
        End If
      End Set
    End Property

    Public Property Sync_Stop() As ToolStripMenuItem
      Get
        Return pbSyncStopItem
      End Get
      Set(ByVal value As ToolStripMenuItem)
        If Not value Is Nothing Then
          pbSyncStopItem = value
          SyncMenuItems()
        End If
      End Set
    End Property

    Public Property AutomaticallySyncWithMenuItems() As Boolean
      Get
        Return pvAutoSyncWithMenuItems
      End Get
      Set(ByVal value As Boolean)
        ' Turning sync off leaves linked items in their last synced state.
        pvAutoSyncWithMenuItems = value
        SyncMenuItems()
      End Set
    End Property

    Public Property SyncMenuItemsIcons() As Boolean
      Get
        Return pvAutoSyncUsingIcons
      End Get
      Set(ByVal value As Boolean)
        ' Only stored; it takes effect at the next redraw or sync.
        pvAutoSyncUsingIcons = value
      End Set
    End Property

    Public Property DisabledIconTransparencyAsAlpha() As Integer
      Get
        Return pvDisabledOpacityAsAlpha
      End Get
      Set(ByVal value As Integer)
        If value >= 1 And value <= 255 Then
          pvDisabledOpacityAsAlpha = value
          ' Re-applies the new alpha to the current disabled color, so setting this before or
          ' after DisabledIconColor gives the same result.
          pvIconDisabledBackColor = System.Drawing.Color.FromArgb(pvDisabledOpacityAsAlpha, pvIconDisabledBackColor.R, pvIconDisabledBackColor.G, pvIconDisabledBackColor.B)
          DRAWALL(pvPlayIsEnabled, pvPauseIsEnabled, pvStopIsEnabled)
        Else
          Throw New System.Exception("Must be between 1 and 255")
        End If
      End Set
    End Property

    Public Property IconSpacing() As Integer
      Get
        Return pvItemSpacing
      End Get
      Set(ByVal value As Integer)
        ' Zero or negative spacing is rejected; a valid value triggers relayout.
        If value > 0 Then
          pvItemSpacing = value
          SetButtonLocations()
        Else
          Throw New System.Exception("Must be greater than 0")
        End If
      End Set
    End Property

    Public Property EnabledItemCursor() As System.Windows.Forms.Cursor
      Get
        Return pvEnabledCursor
      End Get
      Set(ByVal value As System.Windows.Forms.Cursor)
        ' Only stored; the boxes pick it up the next time SetCursors runs, and the same holds for
        ' DisabledItemCursor.
        pvEnabledCursor = value
      End Set
    End Property

    Public Property DisabledItemCursor() As System.Windows.Forms.Cursor
      Get
        Return pvDisabledCursor
      End Get
      Set(ByVal value As System.Windows.Forms.Cursor)
        pvDisabledCursor = value
      End Set
    End Property

    Public Property Mute() As Boolean
      Get
        Return WMPPlayer.settings.mute
      End Get
      Set(ByVal value As Boolean)
        WMPPlayer.settings.mute = value
      End Set
    End Property

    'Media Properties
    Public Function GetMediaDuration() As Double
      ' These functions read straight from the player's current media, controls, network and
      ' status objects.
      Return WMPPlayer.currentMedia.duration
    End Function

    Public Function GetMediaDurationString() As String
      Return WMPPlayer.currentMedia.durationString
    End Function

    Public Function GetCurrentPosition() As Double
      Return WMPPlayer.controls.currentPosition
    End Function

    Public Function GetCurrentPositionString() As String
      Return WMPPlayer.controls.currentPositionString
    End Function

    Public Function GetMediaName() As String
      Return WMPPlayer.currentMedia.name
    End Function

    Public Function GetCurrentPlayState() As WMPLib.WMPPlayState
      Return WMPPlayer.playState
    End Function

    Public Function GetMediaDownloadProgress() As Integer
      Return WMPPlayer.network.downloadProgress
    End Function

    Public Function Status() As String
      Return WMPPlayer.status
    End Function

    Public Sub SetCurrentPosition(ByVal NewPosition As Double)
      WMPPlayer.controls.currentPosition = NewPosition
    End Sub

    ''' <summary>
    ''' These call the player directly without raising PlayPressed or the sync events; any resulting
    ''' play-state change still updates the icons through IPlayStateChanged.
    ''' </summary>
    Public Sub pPLAY()
      WMPPlayer.controls.play()
    End Sub

    Public Sub pPAUSE()
      WMPPlayer.controls.pause()
    End Sub

    Public Sub pSTOP()
      WMPPlayer.controls.stop()
    End Sub

  ''' <summary>
  ''' Rebuilds all three bitmaps in a fixed order: DrawSetup creates the bitmaps and graphics, the
  ''' Draw methods paint them, and DrawFinish hands them to the boxes and disposes the graphics. The
  ''' parameters, not the fields, choose the colors.
  ''' </summary>
  Private Sub DRAWALL(ByVal PlayEnabled As Boolean, ByVal PauseEnabled As Boolean, ByVal StopEnabled As Boolean)

    ' Captured before DrawSetup replaces the fields, so the previous bitmaps can still be released
    ' afterwards.
    Dim OldBits() As System.Drawing.Bitmap = {dPlayBit, dPauseBit, dStopBit}
    DrawSetup()
    DrawPlay(PlayEnabled)
    DrawPause(PauseEnabled)
    DrawStop(StopEnabled)
    DrawFinish()

    ' Runs after DrawFinish so the menu items receive the new bitmaps.
    SyncMenuItems()

    ' The old icons are released once nothing shows them. Without automatic sync, the menu items
    ' may still show them.
    If AutomaticallySyncWithMenuItems Then
      For Each OldBit As System.Drawing.Bitmap In OldBits
        If OldBit IsNot Nothing Then OldBit.Dispose()
      Next
    End If

  End Sub

  ''' <summary>
  ''' Each call allocates new bitmaps sized to IconSize; they start fully transparent, so only the
  ''' drawn shapes show.
  ''' </summary>
  Private Sub DrawSetup()

    '----PLAY----
    dPlayBit = New System.Drawing.Bitmap(IconSize.Width, IconSize.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
    dPlayBit.MakeTransparent()
    dgphPlay = System.Drawing.Graphics.FromImage(dPlayBit)

    '----PAUSE----
    dPauseBit = New System.Drawing.Bitmap(IconSize.Width, IconSize.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
    dPauseBit.MakeTransparent()
    dgphPause = System.Drawing.Graphics.FromImage(dPauseBit)

    '----STOP---
    dStopBit = New System.Drawing.Bitmap(IconSize.Width, IconSize.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
    dStopBit.MakeTransparent()
    dgphStop = System.Drawing.Graphics.FromImage(dStopBit)

  End Sub

  ''' <summary>
  ''' Fills a right-pointing triangle across the bitmap, outlined in the shadow color only when
  ''' enabled; a 10x10 icon gives the points (0,0), (9,4) and (0,9).
  ''' </summary>
  Private Sub DrawPlay(ByVal Enabled As Boolean)

    Dim ppoints(2) As System.Drawing.Point, pOuterBrush As System.Drawing.SolidBrush

    ppoints(0) = New System.Drawing.Point(0, 0)
    ' For odd heights the midpoint is rounded half to even, so a height of 11 gives 5.5 - 1 = 4.5,
    ' stored as 4.
    ppoints(1) = New System.Drawing.Point(IconSize.Width - 1, (IconSize.Height / 2) - 1)
    ppoints(2) = New System.Drawing.Point(0, IconSize.Height - 1)
    If Enabled Then 'Play was enabled
      pOuterBrush = New System.Drawing.SolidBrush(pvIconBackColor)
    Else 'Play was disabled
      pOuterBrush = New System.Drawing.SolidBrush(pvIconDisabledBackColor)
    End If
    dgphPlay.FillPolygon(pOuterBrush, ppoints)
    pOuterBrush.Dispose()
    If Enabled Then
      Using ShadePen As New System.Drawing.Pen(pvIconBackShadeColor)
        dgphPlay.DrawPolygon(ShadePen, ppoints)
      End Using
    End If
  End Sub

  ''' <summary>
  ''' Draws two bars split at the middle, with fractional offsets rounded to whole pixels; for width
  ''' 10 the left bar spans x 0 to 3.5 (stored as 4) and the right bar spans 5.1 to 9.1 (stored as 5
  ''' to 9).
  ''' </summary>
  Private Sub DrawPause(ByVal Enabled As Boolean)

    Dim ppoints1(3) As System.Drawing.Point
    Dim ppoints2(3) As System.Drawing.Point, pOuterBrush As System.Drawing.SolidBrush

    ppoints1(0) = New System.Drawing.Point(0, 0)
    ppoints1(1) = New System.Drawing.Point((IconSize.Width / 2) - 0.5 - 1, 0)
    ppoints1(2) = New System.Drawing.Point((IconSize.Width / 2) - 0.5 - 1, IconSize.Height - 1)
    ppoints1(3) = New System.Drawing.Point(0, IconSize.Height - 1)

    ppoints2(0) = New System.Drawing.Point((IconSize.Width / 2) + 1.1 - 1, 0)
    ppoints2(1) = New System.Drawing.Point((IconSize.Width / 2) + 1.1 + (IconSize.Width / 2) - 2, 0)
    ppoints2(2) = New System.Drawing.Point((IconSize.Width / 2) + 1.1 + (IconSize.Width / 2) - 2, IconSize.Height - 1)
    ppoints2(3) = New System.Drawing.Point((IconSize.Width / 2) + 1.1 - 1, IconSize.Height - 1)
    If Enabled Then 'Pause was enabled
      pOuterBrush = New System.Drawing.SolidBrush(pvIconBackColor)
    Else 'Pause was disabled
      pOuterBrush = New System.Drawing.SolidBrush(pvIconDisabledBackColor)
    End If
    dgphPause.FillPolygon(pOuterBrush, ppoints1)
    dgphPause.FillPolygon(pOuterBrush, ppoints2)
    pOuterBrush.Dispose()

    If Enabled Then
      Using ShadePen As New System.Drawing.Pen(pvIconBackShadeColor)
        dgphPause.DrawPolygon(ShadePen, ppoints1)
        dgphPause.DrawPolygon(ShadePen, ppoints2)
      End Using
    End If
  End Sub

  ''' <summary>
  ''' Fills the bitmap as a square, inset by one pixel on the right and bottom so the outline stays
  ''' inside the bitmap.
  ''' </summary>
  Private Sub DrawStop(ByVal Enabled As Boolean)

    Dim ppoints(3) As System.Drawing.Point, pOuterBrush As System.Drawing.SolidBrush

    ppoints(0) = New System.Drawing.Point(0, 0)
    ppoints(1) = New System.Drawing.Point(IconSize.Width - 1, 0)
    ppoints(2) = New System.Drawing.Point(IconSize.Width - 1, IconSize.Height - 1)
    ppoints(3) = New System.Drawing.Point(0, IconSize.Height - 1)

    If Enabled Then 'Stop was enabled
      pOuterBrush = New System.Drawing.SolidBrush(pvIconBackColor)
    Else 'Stop was disabled
      pOuterBrush = New System.Drawing.SolidBrush(pvIconDisabledBackColor)
    End If
    dgphStop.FillPolygon(pOuterBrush, ppoints)
    pOuterBrush.Dispose()

    If Enabled Then
      Using ShadePen As New System.Drawing.Pen(pvIconBackShadeColor)
        dgphStop.DrawPolygon(ShadePen, ppoints)
      End Using
    End If
  End Sub

  ''' <summary>
  ''' Must run after the three Draw methods; it disposes the graphics, while the bitmaps stay in use
  ''' by the boxes.
  ''' </summary>
  Private Sub DrawFinish()
    PBoxPlay.Image = dPlayBit
    PBoxPause.Image = dPauseBit
    PBoxStop.Image = dStopBit
    dgphPlay.Dispose()
    dgphPause.Dispose()
    dgphStop.Dispose()
  End Sub

End Class
End Namespace
