' Stand-in for Windows Media Player (WMPLib), which can't run here. It is not a player: it decodes
' and sounds nothing. It keeps the player's state for real: play, pause and stop change playState
' and status and raise PlayStateChange and StatusChange; setting URL with autoStart on starts
' playing; the position advances with time while playing and can be set; the duration is worked
' out from the media's length in bytes (the file's size, or an http URL's Content-Length) at
' 128 kbit/s.
Imports System.IO
Imports System.Net

Namespace WMPLib

    ''' <summary>The states PlayControls and Form1 use, numbered as the player numbers them.</summary>
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsBuffering = 6
        wmppsReady = 10
        wmppsReconnecting = 11
    End Enum

    Public Class WindowsMediaPlayer
        Public Event PlayStateChange(ByVal NewState As Integer)
        Public Event PositionChange(ByVal oldPosition As Double, ByVal newPosition As Double)
        Public Event StatusChange()
        Public Event CurrentItemChange(ByVal pdispMedia As Object)
        Public Event MediaChange(ByVal Item As Object)
        Public Event MediaError(ByVal pMediaObject As Object)

        Public ReadOnly settings As New PlayerSettings
        Public ReadOnly controls As PlayerControls
        Public ReadOnly network As PlayerNetwork
        Private pvMedia As New PlayerMedia("")
        Private pvURL As String = ""
        Private pvState As WMPPlayState = WMPPlayState.wmppsUndefined
        Private pvStatus As String = ""
        ' Seconds played before the clock last started; the clock runs only while playing.
        Private pvPosition As Double
        Private ReadOnly pvClock As New Stopwatch

        Public Sub New()
            controls = New PlayerControls(Me)
            network = New PlayerNetwork(Me)
        End Sub

        Public Property URL As String
            Get
                Return pvURL
            End Get
            Set(ByVal value As String)
                pvURL = value
                pvPosition = 0
                pvClock.Reset()
                pvMedia = New PlayerMedia(value)
                RaiseEvent CurrentItemChange(pvMedia)
                RaiseEvent MediaChange(pvMedia)
                ' An empty URL stops the clock and zeroes the position, but it leaves playState
                ' and status as they were, unlike Windows Media Player, which stops and closes the
                ' current media when its URL is cleared.
                If value = "" Then Return
                If pvMedia.LengthInBytes < 0 Then
                    RaiseEvent MediaError(pvMedia)
                ElseIf settings.autoStart Then
                    Play()
                Else
                    ChangeState(WMPPlayState.wmppsReady, "Ready")
                End If
            End Set
        End Property

        Public ReadOnly Property currentMedia As PlayerMedia
            Get
                Return pvMedia
            End Get
        End Property

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return pvState
            End Get
        End Property

        Public ReadOnly Property status As String
            Get
                Return pvStatus
            End Get
        End Property

        Friend Sub Play()
            If pvURL = "" Then Return
            pvClock.Start()
            ChangeState(WMPPlayState.wmppsPlaying, "Playing")
        End Sub

        Friend Sub Pause()
            If pvState <> WMPPlayState.wmppsPlaying Then Return
            pvPosition = Position
            pvClock.Reset()
            ChangeState(WMPPlayState.wmppsPaused, "Paused")
        End Sub

        Friend Sub [Stop]()
            If pvURL = "" Then Return
            pvPosition = 0
            pvClock.Reset()
            ChangeState(WMPPlayState.wmppsStopped, "Stopped")
        End Sub

        Friend Property Position As Double
            Get
                Dim Played As Double = pvPosition + pvClock.Elapsed.TotalSeconds
                ' Position stops at the duration, but the state stays Playing and no event is
                ' raised, unlike Windows Media Player, which moves to MediaEnded (8) and then to
                ' Stopped when the media ends.
                If pvMedia.duration > 0 AndAlso Played > pvMedia.duration Then Return pvMedia.duration
                Return Played
            End Get
            Set(ByVal value As Double)
                Dim OldPosition As Double = Position
                pvPosition = value
                If pvClock.IsRunning Then pvClock.Restart()
                RaiseEvent PositionChange(OldPosition, value)
            End Set
        End Property

        Private Sub ChangeState(ByVal NewState As WMPPlayState, ByVal NewStatus As String)
            pvState = NewState
            pvStatus = NewStatus
            RaiseEvent PlayStateChange(NewState)
            RaiseEvent StatusChange()
        End Sub

        ''' <summary>Minutes and seconds as m:ss, so 75.4 seconds reads "1:15".</summary>
        Friend Shared Function TimeString(ByVal Seconds As Double) As String
            Dim Whole As Integer = CInt(Math.Floor(Seconds))
            Return (Whole \ 60).ToString & ":" & (Whole Mod 60).ToString("00")
        End Function
    End Class

    Public Class PlayerSettings
        Public autoStart As Boolean = True
        Public volume As Integer = 50
        Public mute As Boolean
    End Class

    Public Class PlayerControls
        Private ReadOnly pvPlayer As WindowsMediaPlayer

        Friend Sub New(ByVal Player As WindowsMediaPlayer)
            pvPlayer = Player
        End Sub

        Public Sub play()
            pvPlayer.Play()
        End Sub

        Public Sub pause()
            pvPlayer.Pause()
        End Sub

        Public Sub [stop]()
            pvPlayer.Stop()
        End Sub

        Public Property currentPosition As Double
            Get
                Return pvPlayer.Position
            End Get
            Set(ByVal value As Double)
                pvPlayer.Position = value
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String
            Get
                Return WindowsMediaPlayer.TimeString(pvPlayer.Position)
            End Get
        End Property
    End Class

    Public Class PlayerNetwork
        Private ReadOnly pvPlayer As WindowsMediaPlayer

        Friend Sub New(ByVal Player As WindowsMediaPlayer)
            pvPlayer = Player
        End Sub

        ''' <summary>Nothing is streamed: media whose length could be read counts as all there.</summary>
        Public ReadOnly Property downloadProgress As Integer
            Get
                Return If(pvPlayer.currentMedia.LengthInBytes > 0, 100, 0)
            End Get
        End Property
    End Class

    Public Class PlayerMedia
        ''' <summary>-1 when the media could not be read.</summary>
        Friend ReadOnly LengthInBytes As Long
        Public ReadOnly name As String = ""

        Friend Sub New(ByVal URL As String)
            If URL = "" Then Return
            Try
                If URL.StartsWith("http://") OrElse URL.StartsWith("https://") Then
                    name = Path.GetFileNameWithoutExtension(New Uri(URL).AbsolutePath)
                    Dim Request As WebRequest = WebRequest.Create(URL)
                    Request.Method = "HEAD"
                    Request.Timeout = 10000
                    Using Response As WebResponse = Request.GetResponse()
                        LengthInBytes = Response.ContentLength
                    End Using
                Else
                    name = Path.GetFileNameWithoutExtension(URL)
                    LengthInBytes = New FileInfo(URL).Length
                End If
            Catch ex As Exception
                LengthInBytes = -1
            End Try
        End Sub

        ''' <summary>Seconds at 128 kbit/s, 16000 bytes a second.</summary>
        Public ReadOnly Property duration As Double
            Get
                Return Math.Max(LengthInBytes, 0) / 16000.0
            End Get
        End Property

        Public ReadOnly Property durationString As String
            Get
                Return WindowsMediaPlayer.TimeString(duration)
            End Get
        End Property
    End Class

End Namespace
