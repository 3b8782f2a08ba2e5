' Stand-in for the podcast search service, which is outside this machine. Started as
' "mono SearchService.exe PORT CATALOGUE", it listens on 127.0.0.1 at PORT as the program's HTTP
' proxy (http_proxy), so the request for the service's fixed address comes to it. It answers
' index.php's searches from the catalogue, a podcast a line with its fields separated by "||":
' title, feed URL, description, subscribers, rating, votes, hits, date (yyyy-MM-dd). Any other
' host or path gets 404; it reaches nothing else.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module SearchService

    Private Const Host As String = "www.podcastsearchservice.com"
    Private Catalogue As String()()

    Sub Main(ByVal Args() As String)
        Catalogue = File.ReadAllLines(Args(1)).Where(Function(Line) Line <> "").Select(Function(Line) Line.Split({"||"}, StringSplitOptions.None)).ToArray()
        Dim Listener As New TcpListener(IPAddress.Loopback, Integer.Parse(Args(0)))
        Listener.Start()
        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub(State) Answer(Client))
        Loop
    End Sub

    ''' <summary>Reads a request, "GET http://HOST/index.php?QUERY HTTP/1.1" and its headers, and answers it.</summary>
    Private Sub Answer(ByVal Client As TcpClient)
        Try
            Using Connection As TcpClient = Client, Stream As NetworkStream = Connection.GetStream(), Reader As New StreamReader(Stream, Encoding.ASCII)
                Dim Request() As String = (If(Reader.ReadLine(), "")).Split(" "c)
                Do Until String.IsNullOrEmpty(Reader.ReadLine())
                Loop
                Dim Target As Uri = Nothing
                Dim Status As String = "404 Not Found"
                Dim Body As String = "Not found"
                If Request.Length = 3 AndAlso Uri.TryCreate(Request(1), UriKind.Absolute, Target) AndAlso Target.Host = Host AndAlso Target.AbsolutePath = "/index.php" Then
                    Status = "200 OK"
                    Body = ResultsPage(Target.Query)
                End If
                Dim Content() As Byte = Encoding.UTF8.GetBytes(Body)
                Dim Head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Length: " & Content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                Stream.Write(Head, 0, Head.Length)
                Stream.Write(Content, 0, Content.Length)
            End Using
        Catch ex As IOException
            ' The client hung up.
        End Try
    End Sub

    ''' <summary>
    ''' The page for "?keywords=K&amp;sort=S&amp;start=N": up to 10 of the podcasts whose title or
    ''' description holds every keyword, ignoring case, from N in the order S. Its text reads: the
    ''' service's name, "Results A - B of about COUNT results for K", then four lines a podcast:
    ''' the title with a 16 character note, the description, its numbers and "Podcast feed = URL".
    ''' </summary>
    Public Function ResultsPage(ByVal Query As String) As String
        Dim Values As New Dictionary(Of String, String)
        For Each Pair As String In Query.TrimStart("?"c).Split("&"c)
            Dim Parts() As String = Pair.Split({"="c}, 2)
            If Parts.Length = 2 Then Values(Parts(0)) = Uri.UnescapeDataString(Parts(1).Replace("+", " "))
        Next
        Dim Keywords As String = If(Values.ContainsKey("keywords"), Values("keywords"), "")
        Dim Words() As String = Keywords.ToLowerInvariant().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim Start As Integer = 0
        If Values.ContainsKey("start") Then Integer.TryParse(Values("start"), Start)
        Dim Matches As IEnumerable(Of String()) = Catalogue.Where(Function(Podcast) Words.Length > 0 AndAlso Words.All(Function(Word) Searched(Podcast).Contains(Word)))
        Select Case If(Values.ContainsKey("sort"), Values("sort"), "")
            Case "rel"
                Matches = Matches.OrderByDescending(Function(Podcast) Words.Sum(Function(Word) Occurrences(Searched(Podcast), Word)))
            Case "subs", "rating", "votes", "hits"
                Dim Field As Integer = Array.IndexOf({"subs", "rating", "votes", "hits"}, Values("sort")) + 3
                Matches = Matches.OrderByDescending(Function(Podcast) Double.Parse(Podcast(Field), Globalization.CultureInfo.InvariantCulture))
            Case "alpha"
                Matches = Matches.OrderBy(Function(Podcast) Podcast(0), StringComparer.OrdinalIgnoreCase)
            Case "new"
                Matches = Matches.OrderByDescending(Function(Podcast) Podcast(7), StringComparer.Ordinal)
        End Select
        Dim Found As List(Of String()) = Matches.ToList()
        Dim Shown As List(Of String()) = Found.Skip(Start).Take(10).ToList()
        Dim Page As New StringBuilder("<html><head><title>Podcast Search Service</title></head><body><h1>Podcast Search Service</h1>")
        Page.AppendFormat("<p>Results {0} - {1} of about {2} results for <b>{3}</b></p>", If(Shown.Count = 0, 0, Start + 1), Start + Shown.Count, Found.Count, WebUtility.HtmlEncode(Keywords))
        For Each Podcast As String() In Shown
            Page.AppendFormat("<div><p><b>{0}</b> (subscribe now)</p><p>{1}</p><p>Subscribers: {2} Rating: {3} Votes: {4} Hits: {5} Added: {6}</p><p>Podcast feed = <a href=""{7}"">{7}</a></p></div>",
                              WebUtility.HtmlEncode(Podcast(0)), WebUtility.HtmlEncode(Podcast(2)), Podcast(3), Podcast(4), Podcast(5), Podcast(6), Podcast(7), WebUtility.HtmlEncode(Podcast(1)))
        Next
        Return Page.Append("<p>Podcast Search Service</p></body></html>").ToString()
    End Function

    ''' <summary>A podcast's title and description, in lower case.</summary>
    Private Function Searched(ByVal Podcast As String()) As String
        Return (Podcast(0) & " " & Podcast(2)).ToLowerInvariant()
    End Function

    Private Function Occurrences(ByVal Text As String, ByVal Word As String) As Integer
        Return (Text.Length - Text.Replace(Word, "").Length) \ Word.Length
    End Function
End Module
