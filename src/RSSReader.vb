' Downloads a podcast RSS feed to a local file and pulls channel and episode fields out of its raw
' text by plain substring search, not by an XML parser. LoadFeed fetches the feed and reads it
' into FeedContent. FindAll then fills the channel strings and the parallel arrays of a
' PodCastItems holder, which the read-only properties expose by item index. The rss module
' declares RSS shapes whose attributes map fields to XML elements for XmlSerializer. The file also
' holds a tooltip text builder and a button subclass that changes its text color when enabled or
' disabled.
Imports System.Net
Imports WMPLib
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports PorCastPlayerControls
Module rss
    Public Class rssFeed
        <XmlElement("channel")> Public channel As New rssChannel
        <XmlAttribute("version")> Public version As String = "2.0"
    End Class
    Public Class rssChannel
        Public title As String
        Public link As String
        Public description As String
        Public language As String = "en-us"
        ''' <summary>
        ''' Because the collection field carries XmlElement, XmlSerializer writes each entry as a
        ''' repeated item element directly under channel, with no wrapper element.
        ''' </summary>
        <XmlElement("item")> Public item As New rssChannelItems
    End Class
    ''' <summary>
    ''' Typed wrapper over CollectionBase so that rssChannelItem entries can be added and indexed;
    ''' Add and the indexer both go through the untyped inner List.
    ''' </summary>
    Public Class rssChannelItems
        Inherits CollectionBase

        Public Sub Add(ByVal Item As rssChannelItem)
            List.Add(Item)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As rssChannelItem
            Get
                Return CType(List.Item(Index), rssChannelItem)
            End Get
        End Property
    End Class
    Public Class rssChannelItem
        Public title As String
        Public description As String
        Public link As String
        Public pubDate As String
    End Class

End Module
Public Class RSSReader
    Private strFeedTitle As String
    Private strFeedDescription As String
    Private strFeedWebsite As String
    Private strFeedCopyright As String
    Private strFeedEmail As String
    Private strFeedImage As String
    Private strFeedAuthor As String
    ''' <summary>
    ''' Holds up to 201 episodes by index. FindAll writes into it and the Item_ properties read from
    ''' it, and its contents persist between loads until Clear is called.
    ''' </summary>
    Private AItem As New PodCastItems
    Public FeedContent As String
    Private WebUp As New WebClient
    ''' <summary>
    ''' Saves the download as "rsstemp.txt" relative to the current working directory, overwriting
    ''' any earlier copy, with no progress UI, a 10,000 ms timeout and empty credentials. There is
    ''' no error handling here, so download or read failures reach the caller.
    ''' </summary>
    Public Sub LoadFeed(ByVal URL As String, Optional ByVal IgnoreItemsWithoutMp3 As Boolean = True)
        My.Computer.Network.DownloadFile(URL, "rsstemp.txt", "", "", False, 10000, True)
        FeedContent = File.ReadAllText("rsstemp.txt")

        FindAll(IgnoreItemsWithoutMp3)
    End Sub
    ''' <summary>
    ''' Only the item arrays are emptied; the channel strings and FeedNumber keep their values.
    ''' </summary>
    Public Sub Clear()
        AItem.Clear()
    End Sub
    ''' <summary>
    ''' Scans FeedContent once for channel fields and then walks every item in order, writing kept
    ''' items into consecutive AItem slots from 0 and finally recording the last used index in
    ''' FeedNumber.
    ''' </summary>
    Private Sub FindAll(ByVal IgnoreWithoutMp3 As Boolean)
        Dim iChannelStart As Integer
        Dim iChannelEnd As Integer
        iChannelStart = FeedContent.IndexOf("<channel>", 0)
        iChannelEnd = FeedContent.IndexOf("</channel>", 0)
        Dim iItemStart As Integer = FeedContent.IndexOf("<item>", 0)

        ' The body runs only when "<channel>" is present; otherwise nothing in this instance
        ' changes.
        If iChannelStart > -1 And iChannelStart > -1 Then
            ' Each channel tag is taken from its first occurrence at or after "<channel>", and the
            ' constant added to the start is the opening tag's length. For example,
            ' "<title>Show</title>" at 100 gives iEnd 111 and Substring(107, 4) = "Show". The
            ' offsets 13, 16, 6, 11, 14 and 15 below are likewise the lengths of their opening
            ' tags.
            Dim iStart As Integer = FeedContent.IndexOf("<title>", iChannelStart)
            Dim iEnd As Integer = FeedContent.IndexOf("</title>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then strFeedTitle = FeedContent.Substring(iStart + 7, iEnd - iStart - 7)

            iStart = FeedContent.IndexOf("<description>", iChannelStart)
            iEnd = FeedContent.IndexOf("</description>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then strFeedDescription = FeedContent.Substring(iStart + 13, iEnd - iStart - 13)

            ' VB's = treats Nothing as equal to "", so the itunes:summary fallback also runs when
            ' no description tag was found.
            If strFeedDescription = "" Then
                iStart = FeedContent.IndexOf("<itunes:summary>", iChannelStart)
                iEnd = FeedContent.IndexOf("</itunes:summary>", iChannelStart)
                If iStart > -1 And iEnd > -1 Then strFeedDescription = FeedContent.Substring(iStart + 16, iEnd - iStart - 16)
            End If

            iStart = FeedContent.IndexOf("<link>", iChannelStart)
            iEnd = FeedContent.IndexOf("</link>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then strFeedWebsite = FeedContent.Substring(iStart + 6, iEnd - iStart - 6)

            iStart = FeedContent.IndexOf("<copyright>", iChannelStart)
            iEnd = FeedContent.IndexOf("</copyright>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then strFeedCopyright = FeedContent.Substring(iStart + 11, iEnd - iStart - 11)

            iStart = FeedContent.IndexOf("<itunes:email>", iChannelStart)
            iEnd = FeedContent.IndexOf("</itunes:email>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then strFeedEmail = FeedContent.Substring(iStart + 14, iEnd - iStart - 14)

            ' The url is searched only inside the image block, by giving IndexOf a count of iEnd -
            ' iStart, so a "<url>" elsewhere in the channel is not picked up.
            iStart = FeedContent.IndexOf("<image>", iChannelStart)
            iEnd = FeedContent.IndexOf("</image>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then
                Dim iiStart As Integer = FeedContent.IndexOf("<url>", iStart, iEnd - iStart)
                Dim iiEnd As Integer = FeedContent.IndexOf("</url>", iStart, iEnd - iStart)
                If iiStart > -1 And iiEnd > -1 Then strFeedImage = FeedContent.Substring(iiStart + 5, iiEnd - iiStart - 5)
            End If

            iStart = FeedContent.IndexOf("<itunes:author>", iChannelStart)
            iEnd = FeedContent.IndexOf("</itunes:author>", iChannelStart)
            If iStart > -1 And iEnd > -1 Then strFeedAuthor = FeedContent.Substring(iStart + 15, iEnd - iStart - 15)


            ' FinPos is the slot the current item is written to and, after each pass, the index of
            ' the last kept item, with -1 meaning none. The loop ends when no further item pair is
            ' found, or once FinPos passes 199, which means slot 200, the last of 201, has been
            ' filled.
            Dim fin As Boolean = False
            Dim FinPos As Integer = -1
            Dim n As Integer = 0
            Dim iWorking As Integer = 0
            Dim newStart As Integer
            Dim newEnd As Integer
            Dim iiiStart As Integer
            Dim iiiEnd As Integer
            Dim sLink As String
            Dim iTagEnd As Integer
            While Not (fin Or n <= -1 Or FinPos > 199)
                newStart = FeedContent.IndexOf("<item>", iWorking)
                ' When no "<item>" is found, newEnd keeps its previous value, but the test below
                ' still fails on newStart and ends the loop.
                If newStart > -1 Then newEnd = FeedContent.IndexOf("</item>", newStart)
                If newStart > -1 And newEnd > -1 Then
                    FinPos += 1

                    ' Each item field is searched only between "<item>" and its "</item>" by
                    ' passing a count. A field missing from the item leaves whatever its slot
                    ' already held.
                    iiiStart = FeedContent.IndexOf("<title>", newStart, newEnd - newStart)
                    iiiEnd = FeedContent.IndexOf("</title>", newStart, newEnd - newStart)
                    If iiiStart > -1 And iiiEnd > -1 Then AItem.Title(FinPos) = FeedContent.Substring(iiiStart + 7, iiiEnd - iiiStart - 7)

                    iiiStart = FeedContent.IndexOf("<itunes:summary>", newStart, newEnd - newStart)
                    iiiEnd = FeedContent.IndexOf("</itunes:summary>", newStart, newEnd - newStart)
                    If iiiStart > -1 And iiiEnd > -1 Then AItem.Summary(FinPos) = FeedContent.Substring(iiiStart + 16, iiiEnd - iiiStart - 16)

                    iiiStart = FeedContent.IndexOf("<itunes:duration>", newStart, newEnd - newStart)
                    iiiEnd = FeedContent.IndexOf("</itunes:duration>", newStart, newEnd - newStart)
                    If iiiStart > -1 And iiiEnd > -1 Then AItem.Duration(FinPos) = FeedContent.Substring(iiiStart + 17, iiiEnd - iiiStart - 17)
                    iiiStart = FeedContent.IndexOf("<pubDate>", newStart, newEnd - newStart)
                    iiiEnd = FeedContent.IndexOf("</pubDate>", newStart, newEnd - newStart)
                    If iiiStart > -1 And iiiEnd > -1 Then AItem.ItemDate(FinPos) = FeedContent.Substring(iiiStart + 9, iiiEnd - iiiStart - 9)

                    ' Only an enclosure whose tag text begins exactly with "<enclosure url=" is
                    ' recognised. Its text is cut out up to the first ">" and parsed separately.
                    iiiStart = FeedContent.IndexOf("<enclosure url=", newStart, newEnd - newStart)
                    If iiiStart > -1 Then
                        iTagEnd = FeedContent.IndexOf(">", iiiStart)
                        ' The slice runs from "<enclosure url=" up to and including the ">" that
                        ' ends the tag, with or without a closing tag after it, hence the +1.
                        sLink = FeedContent.Substring(iiiStart, iTagEnd - iiiStart + 1)
                        ' With a type attribute, ".mp3" is searched backward from it, so only the
                        ' part of the tag before "type=" counts; otherwise the last ".mp3" in the
                        ' tag is used. Both searches are case-sensitive.
                        Dim iTypeStart As Integer = sLink.LastIndexOf("type=")
                        If iTypeStart = -1 Then
                            iiiEnd = sLink.LastIndexOf(".mp3")
                        Else
                            iiiEnd = sLink.LastIndexOf(".mp3", iTypeStart)
                        End If

                        If iiiEnd > -1 Then AItem.mp3Link(FinPos) = sLink.Substring(16, iiiEnd - 12)


                    End If
                    ' With the flag set, an item is dropped if it has no enclosure, no extracted
                    ' link, or a link not ending in ".mp3". Its slot is blanked and FinPos stepped
                    ' back, so the next item overwrites that slot and kept items stay contiguous
                    ' from 0. Without the flag, every item pair is kept.
                    If IgnoreWithoutMp3 Then
                        If iiiStart = -1 Then
                            AItem.Duration(FinPos) = ""
                            AItem.ItemDate(FinPos) = ""
                            AItem.mp3Link(FinPos) = ""
                            AItem.Summary(FinPos) = ""
                            AItem.Title(FinPos) = ""
                            FinPos = FinPos - 1
                        Else
                            ' Nothing = "" is True in VB, so a slot whose link was never assigned
                            ' also counts as empty here.
                            If AItem.mp3Link(FinPos) = "" Then
                                AItem.Duration(FinPos) = ""
                                AItem.ItemDate(FinPos) = ""
                                AItem.mp3Link(FinPos) = ""
                                AItem.Summary(FinPos) = ""
                                AItem.Title(FinPos) = ""
                                FinPos = FinPos - 1
                            Else
                                If Not AItem.mp3Link(FinPos).EndsWith(".mp3") Then
                                    AItem.Duration(FinPos) = ""
                                    AItem.ItemDate(FinPos) = ""
                                    AItem.mp3Link(FinPos) = ""
                                    AItem.Summary(FinPos) = ""
                                    AItem.Title(FinPos) = ""
                                    FinPos = FinPos - 1
                                End If
                            End If
                        End If
                    End If


                Else
                    n = -1
                    fin = True
                End If
                ' "</item>" is 7 characters; the next search starts right after it, so an item
                ' that follows with no space between is still found. When no item is found, fin
                ' ends the loop before this value matters.
                iWorking = newEnd + 7
            End While
            ' FeedNumber is the last kept index, not a count: three kept items give 2, and none
            ' gives -1.
            AItem.FeedNumber = FinPos
        End If

    End Sub
    Public ReadOnly Property FeedTitle() As String
        Get
            Return strFeedTitle
        End Get
    End Property
    Public ReadOnly Property FeedDescription() As String
        Get
            Return strFeedDescription
        End Get
    End Property
    Public ReadOnly Property FeedWebsite() As String
        Get
            Return strFeedWebsite
        End Get
    End Property
    Public ReadOnly Property FeedCopyright() As String
        Get
            Return strFeedCopyright
        End Get
    End Property
    Public ReadOnly Property FeedEmail() As String
        Get
            Return strFeedEmail
        End Get
    End Property
    Public ReadOnly Property FeedImage() As String
        Get
            Return strFeedImage
        End Get
    End Property
    Public ReadOnly Property FeedAuthor() As String
        Get
            Return strFeedAuthor
        End Get
    End Property
    ''' <summary>
    ''' Returns FeedNumber converted to String, so for three items it is "2", and callers should
    ''' loop from 0 up to and including this value.
    ''' </summary>
    Public ReadOnly Property ItemsTotal() As String
        Get
            Return AItem.FeedNumber
        End Get
    End Property
    ''' <summary>
    ''' As the default property, reader(i) returns the title of item i. Any index outside 0 to 200
    ''' raises an IndexOutOfRangeException from the array.
    ''' </summary>
    Default Public ReadOnly Property Item_Title(ByVal Item As Integer) As String
        Get
            Return AItem.Title(Item)
        End Get
    End Property
    Public ReadOnly Property Item_Summary(ByVal Item As Integer) As String
        Get
            Return AItem.Summary(Item)
        End Get
    End Property
    Public ReadOnly Property Item_Duration(ByVal Item As Integer) As String
        Get
            Return AItem.Duration(Item)
        End Get
    End Property
    Public ReadOnly Property Item_Date(ByVal Item As Integer) As String
        Get
            Return AItem.ItemDate(Item)
        End Get
    End Property
    Public ReadOnly Property Item_Mp3(ByVal Item As Integer) As String
        Get
            Return AItem.mp3Link(Item)
        End Get
    End Property
End Class
''' <summary>
''' Parallel arrays in which entry i of each describes the same episode; a bound of (200) declares
''' 201 slots, 0 to 200.
''' </summary>
Public Class PodCastItems
    Public Title(200) As String
    Public Summary(200) As String
    Public Duration(200) As String
    Public ItemDate(200) As String
    Public mp3Link(200) As String
    Public FeedNumber As Integer

    ''' <summary>
    ''' Resets all 201 slots of each array to Nothing; FeedNumber is left unchanged.
    ''' </summary>
    Public Sub Clear()
        Array.Clear(Title, 0, 201)
        Array.Clear(Summary, 0, 201)
        Array.Clear(Duration, 0, 201)
        Array.Clear(ItemDate, 0, 201)
        Array.Clear(mp3Link, 0, 201)
    End Sub

End Class
Public Class SetToolTip
    Private strPlaying As Boolean
    Private strEpisodeName As String
    Private strPodCastName As String
    Public Property Playing() As Boolean
        Get
            Return strPlaying
        End Get
        Set(ByVal value As Boolean)
            strPlaying = value
        End Set
    End Property
    Public Property EpisodeName() As String
        Get
            Return strEpisodeName
        End Get
        Set(ByVal value As String)
            strEpisodeName = value
        End Set
    End Property
    Public Property PodCastName() As String
        Get
            Return strPodCastName
        End Get
        Set(ByVal value As String)
            strPodCastName = value
        End Set
    End Property
    ''' <summary>
    ''' The parameter, which shadows the field of the same name, chooses the text rather than the
    ''' Playing property. The playing form adds a blank line, "Playing:", the podcast name and the
    ''' episode name, each on its own line. Both forms end with a blank line and "Click to
    ''' close...", and all lines are joined with vbLf only.
    ''' </summary>
    Public Function ToolTip(ByVal strPlaying As Boolean) As String
        Dim str As String = ""
        If strPlaying Then
            str = "TormeRen PodCast Player" & vbLf & vbLf & _
        "Playing: " & vbLf & strPodCastName & vbLf & strEpisodeName
        Else
            str = "TormeRen PodCast Player"
        End If
        str = str & vbLf & vbLf & "Click to close..."

        Return str
    End Function
End Class

''' <summary>
''' GlassButton subclass whose ForeColor follows its Enabled state, using the two configurable
''' colors below.
''' </summary>
Public Class InheritGlassButton
    Inherits Glass.GlassButton
    Private _NormalForeColor As Color = Color.Black
    Private _DisabledForeColor As Color = Color.Gray
    Private Sub HandleEnabled(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        ' sender is typed Object, so Enabled is resolved by late binding at run time; here it is
        ' the button itself.
        If sender.Enabled Then
            '...this code will be executed when the button is enabled...
            ForeColor = NormalForeColor
        Else
            '...this code will be executed when the button is disabled...
            ForeColor = DisabledForeColor
        End If
    End Sub
    ''' <summary>
    ''' The handler runs only on EnabledChanged, so changing either color takes effect at the next
    ''' enable or disable, not immediately.
    ''' </summary>
    Public Property NormalForeColor() As Color
        Get
            Return _NormalForeColor
        End Get
        Set(ByVal value As Color)
            _NormalForeColor = value
        End Set
    End Property
    Public Property DisabledForeColor() As Color
        Get
            Return _DisabledForeColor
        End Get
        Set(ByVal value As Color)
            _DisabledForeColor = value
        End Set
    End Property
End Class
