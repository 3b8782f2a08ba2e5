''' <summary>
''' Pairs an MP3 link with an integer rating and converts the pair to and from one "url||rating"
''' line, using the same layout as PodCast.
''' </summary>
Public Class Rating
    Private P_Mp3URL As String
    Private P_Rating As Integer
    Public Property Mp3URL() As String
        Get
            Return P_Mp3URL
        End Get
        Set(ByVal Value As String)
            P_Mp3URL = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposed as a string but stored as an integer, so setting non-numeric text throws an invalid
    ''' cast.
    ''' </summary>
    Public Property Rating() As String
        Get
            Return P_Rating
        End Get
        Set(ByVal Value As String)
            P_Rating = Value
        End Set
    End Property
    Public Sub New(ByVal Mp3Location As String, ByVal RatingVal As Integer)
        P_Mp3URL = Mp3Location
        P_Rating = RatingVal
    End Sub
    Public Sub New()
        P_Mp3URL = ""
        P_Rating = 0
    End Sub
    Public Sub Clear()
        P_Mp3URL = ""
        P_Rating = 0
    End Sub
    Public Function ItemToString() As String
        Return P_Mp3URL & "||" & P_Rating.ToString
    End Function
    Public Sub ItemFromString(ByVal ItemString As String)
        Try
            Dim str() As String = ItemString.Split("|")
            P_Mp3URL = str(0)
            ' Val reads the leading number of the third piece and gives 0 when there is none, so a
            ' bad rating becomes 0 rather than an error.
            P_Rating = Val(str(2))
        Catch ex As Exception
            MsgBox("Error:" + Chr(10) + ex.Message)
        End Try
    End Sub
End Class
