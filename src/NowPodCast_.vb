Public Class NowPodCast_
    Private pvPodCast_Title As String
    Private pvPodCast_ImageURL As String
    Private pvPodCast_Copyright As String
    Private pvPodCast_Author As String
    Private pvPodCast_Website As String
    Private pvPlaying_Date As String
    Private pvPlaying_URL As String

    Public Property PodCast_Title() As String
        Get
            Return pvPodCast_Title
        End Get
        Set(ByVal Value As String)
            pvPodCast_Title = Value
        End Set
    End Property

    Public Property PodCast_ImageURL() As String
        Get
            Return pvPodCast_ImageURL
        End Get
        Set(ByVal Value As String)
            pvPodCast_ImageURL = Value
        End Set
    End Property

    Public Property PodCast_Copyright() As String
        Get
            Return pvPodCast_Copyright
        End Get
        Set(ByVal Value As String)
            pvPodCast_Copyright = Value
        End Set
    End Property

    Public Property PodCast_Author() As String
        Get
            Return pvPodCast_Author
        End Get
        Set(ByVal Value As String)
            pvPodCast_Author = Value
        End Set
    End Property

    Public Property PodCast_Website() As String
        Get
            Return pvPodCast_Website
        End Get
        Set(ByVal Value As String)
            pvPodCast_Website = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so no date format is enforced or parsed here.
    ''' </summary>
    Public Property Playing_Date() As String
        Get
            Return pvPlaying_Date
        End Get
        Set(ByVal Value As String)
            pvPlaying_Date = Value
        End Set
    End Property

    Public Property Playing_URL() As String
        Get
            Return pvPlaying_URL
        End Get
        Set(ByVal Value As String)
            pvPlaying_URL = Value
        End Set
    End Property

End Class
