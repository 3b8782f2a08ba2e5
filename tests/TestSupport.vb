Imports System.Net
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the player as the program does, on a data folder and a working folder of its own, and
''' drives its controls as a user does: the control's own protected event raisers stand for the
''' mouse, and dialogs are answered from the message loop while they are up.
''' </summary>
Public Module TestSupport

    ''' <summary>The folder PersistantStore keeps its files in, emptied for each test.</summary>
    Public Function DataFolder() As String
        Dim Folder As String = New PersistantStore().WorkingDirectory.Replace("\", "/")
        If Not Folder.StartsWith(Path.GetTempPath()) Then
            Throw New InvalidOperationException("Run the tests with HOME set to a temporary folder, as the README's test command does.")
        End If
        Return Folder
    End Function

    ''' <summary>Empties the data folder, moves to a fresh working folder and clears the browser log.</summary>
    Public Sub FreshData()
        For Each FileName As String In Directory.GetFiles(DataFolder())
            File.Delete(FileName)
        Next
        Dim Work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Work)
        Environment.CurrentDirectory = Work
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Path.Combine(Work, "browser.log"))
        ' Mono keeps the machine registry here instead of under /etc, read once at its first use.
        If Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") Is Nothing Then
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Work, "registry"))
        End If
    End Sub

    Public Sub WriteData(ByVal FileName As String, ByVal ParamArray Lines() As String)
        File.WriteAllText(DataFolder() & FileName, String.Join(vbCrLf, Lines))
    End Sub

    Public Function ReadData(ByVal FileName As String) As String()
        Return File.ReadAllLines(DataFolder() & FileName)
    End Function

    ''' <summary>Main settings in SaveMainSettings' order, with fading off so a test needn't wait.</summary>
    Public Sub WriteMainSettings(Optional ByVal AutoDock As Boolean = False, Optional ByVal Fading As Boolean = False, Optional ByVal AutoPlay As Boolean = True, Optional ByVal HideOnLink As Boolean = False, Optional ByVal AlbumArt As Boolean = False)
        WriteData("mainset.dat", "False", AutoDock.ToString, AlbumArt.ToString, "True", "80", "10", AutoPlay.ToString, HideOnLink.ToString, Fading.ToString, "False", "-1")
    End Sub

    Public Function StartPlayer() As Form1
        Dim Player As New Form1
        Player.Show()
        Pump()
        Return Player
    End Function

    Public Sub Pump()
        For Round As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Pumps the message loop until the condition holds, failing after the time given.</summary>
    Public Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 10)
        Dim Deadline As DateTime = DateTime.Now.AddSeconds(Seconds)
        Do Until Condition()
            If DateTime.Now > Deadline Then Throw New TimeoutException("The condition did not come true in time.")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Calls a control's protected event raiser, such as OnMouseDown, as its window would.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Raiser As String, ByVal Args As EventArgs)
        Dim Method As MethodInfo = Nothing
        Dim Kind As Type = Target.GetType()
        Do While Method Is Nothing
            Method = Kind.GetMethod(Raiser, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly, Nothing, New Type() {Args.GetType()}, Nothing)
            Kind = Kind.BaseType
        Loop
        Method.Invoke(Target, New Object() {Args})
        Pump()
    End Sub

    Public Sub LeftDown(ByVal Target As Control, Optional ByVal X As Integer = 1, Optional ByVal Y As Integer = 1)
        Raise(Target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0))
    End Sub

    ''' <summary>
    ''' Runs the answer on the first open form of type T (or, for a message box, any other new form)
    ''' once it is up, from the message loop the modal dialog runs; the returned handle stops it.
    ''' </summary>
    Public Function WhenShown(Of T As Form)(ByVal Answer As Action(Of T)) As System.Windows.Forms.Timer
        Return WhenShown(Answer, Function(Open) True)
    End Function

    ''' <summary>Answers the next message box with the button that has the text given.</summary>
    Public Sub AnswerMessageBox(ByVal ButtonText As String)
        WhenShown(Of Form)(Sub(Box)
                               Dim Buttons As List(Of Button) = AllControls(Box).OfType(Of Button)().ToList()
                               Buttons.First(Function(B) B.Text.Replace("&", "") = ButtonText).PerformClick()
                           End Sub, AddressOf IsMessageBox)
    End Sub

    Private Function IsMessageBox(ByVal Open As Form) As Boolean
        Return Open.GetType().Name.Contains("MessageBox")
    End Function

    Public Function WhenShown(Of T As Form)(ByVal Answer As Action(Of T), ByVal Fits As Func(Of Form, Boolean)) As System.Windows.Forms.Timer
        Dim Watch As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Watch.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms
                                       If TypeOf Open Is T AndAlso Open.Visible AndAlso Fits(Open) Then
                                           Watch.Stop()
                                           Answer(CType(Open, T))
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Watch.Start()
        Return Watch
    End Function

    Public Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Dim Found As New List(Of Control)
        For Each Child As Control In Parent.Controls
            Found.Add(Child)
            Found.AddRange(AllControls(Child))
        Next
        Return Found
    End Function

    ''' <summary>The addresses the browser stand-in was handed, one a line.</summary>
    Public Function BrowserLog() As String()
        WaitFor(Function() File.Exists(Environment.GetEnvironmentVariable("XDG_OPEN_LOG")))
        Return File.ReadAllLines(Environment.GetEnvironmentVariable("XDG_OPEN_LOG"))
    End Function

    ''' <summary>True when the control is the frontmost child of its parent.</summary>
    Public Function InFront(ByVal Panel As Control) As Boolean
        Return Panel.Parent.Controls.GetChildIndex(Panel) = 0
    End Function

End Module

''' <summary>
''' A test on fresh data with a local server, whose player window is taken down afterwards.
''' </summary>
Public MustInherit Class PlayerTest
    Implements IDisposable

    Protected ReadOnly Server As New LocalServer
    Protected Player As Form1

    Protected Sub New()
        FreshData()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Player IsNot Nothing AndAlso Not Player.IsDisposed Then
            ' Mono's tray icon closes a download notice still up through a wake-up socket that is
            ' gone by the time the finalizer runs, so the icon is taken down while the window lives.
            Player.notficnTray.Visible = False
            Player.Dispose()
        End If
        Server.Dispose()
    End Sub
End Class

''' <summary>
''' An HTTP server on 127.0.0.1 that serves the files a test puts in it, answering HEAD and GET.
''' </summary>
Public Class LocalServer
    Implements IDisposable

    Public ReadOnly Files As New Dictionary(Of String, Byte())
    ''' <summary>Files sent a kilobyte at a time, slowly enough to be cancelled.</summary>
    Public ReadOnly SlowFiles As New HashSet(Of String)
    ''' <summary>The names asked for, one a request.</summary>
    Public ReadOnly Asked As New List(Of String)
    Public ReadOnly BaseURL As String
    Private ReadOnly Listener As New HttpListener

    Public Sub New()
        Dim Probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        BaseURL = "http://127.0.0.1:" & Port & "/"
        Listener.Prefixes.Add(BaseURL)
        Listener.Start()
        Dim Serving As New Thread(AddressOf Serve) With {.IsBackground = True}
        Serving.Start()
    End Sub

    Public Sub Add(ByVal Name As String, ByVal Text As String)
        Files(Name) = Text.Select(Function(C) CByte(AscW(C) And 255)).ToArray()
    End Sub

    Private Sub Serve()
        Do While Listener.IsListening
            Dim Context As HttpListenerContext
            Try
                Context = Listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim Name As String = Context.Request.Url.AbsolutePath.TrimStart("/"c)
            Dim Body As Byte() = Nothing
            SyncLock Files
                Files.TryGetValue(Name, Body)
                Asked.Add(Name)
            End SyncLock
            Try
                If Body Is Nothing Then
                    Context.Response.StatusCode = 404
                Else
                    Context.Response.ContentLength64 = Body.Length
                    If Context.Request.HttpMethod = "HEAD" Then
                    ElseIf SlowFiles.Contains(Name) Then
                        For Start As Integer = 0 To Body.Length - 1 Step 1024
                            Context.Response.OutputStream.Write(Body, Start, Math.Min(1024, Body.Length - Start))
                            Thread.Sleep(20)
                        Next
                    Else
                        Context.Response.OutputStream.Write(Body, 0, Body.Length)
                    End If
                End If
                Context.Response.Close()
            Catch ex As Exception
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub

    ''' <summary>An RSS feed with an image, one item with an mp3 enclosure per title and one without.</summary>
    Public Function AddFeed(ByVal Name As String, ByVal ParamArray Titles() As String) As String
        Dim Items As String = ""
        For Each Title As String In Titles
            Add(Title & ".mp3", New String("x"c, 160000))
            Items &= "<item><title>" & Title & "</title><itunes:summary>About " & Title & " http://site.example/" & Title & "</itunes:summary><itunes:duration>10:00</itunes:duration><pubDate>Mon, 14 Dec 2026</pubDate><enclosure url=""" & BaseURL & Title & ".mp3"" length=""160000"" type=""audio/mpeg""/></item>"
        Next
        Items &= "<item><title>Video only</title><enclosure url=""" & BaseURL & "video.mp4"" type=""video/mp4""/></item>"
        Add(Name & ".png", "")
        Files(Name & ".png") = PngBytes()
        Add(Name & ".xml", "<?xml version=""1.0""?><rss version=""2.0""><channel><title>" & Name & " Show</title><link>site.example/" & Name & "</link><description>All about " & Name & "</description><copyright>(c) " & Name & "</copyright><image><url>" & BaseURL & Name & ".png</url></image>" & Items & "</channel></rss>")
        Return BaseURL & Name & ".xml"
    End Function

    Private Shared Function PngBytes() As Byte()
        Using Art As New Bitmap(40, 40), Stream As New MemoryStream
            Graphics.FromImage(Art).Clear(Color.Red)
            Art.Save(Stream, Imaging.ImageFormat.Png)
            Return Stream.ToArray()
        End Using
    End Function
End Class
