''' <summary>
''' Pairs a podcast name with a path and converts the pair to and from one line of text, with "||"
''' between the two parts.
''' </summary>
Public Class PodCast
    Private P_Name As String
    Private P_Path As String
    Public Property Name() As String
        Get
            Return P_Name
        End Get
        Set(ByVal Value As String)
            P_Name = Value
        End Set
    End Property
    Public Property Path() As String
        Get
            Return P_Path
        End Get
        Set(ByVal Value As String)
            P_Path = Value
        End Set
    End Property
    Public Sub New(ByVal Name As String, ByVal Path As String)
        P_Name = Name
        P_Path = Path
    End Sub
    Public Sub New()
        P_Name = ""
        P_Path = ""
    End Sub
    Public Sub Clear()
        P_Name = ""
        P_Path = ""
    End Sub
    Public Function ItemToString() As String
        Return P_Name & "||" & P_Path
    End Function
    Public Sub ItemFromString(ByVal ItemString As String)
        Try
            ' Splitting "Show||feed.xml" on "|" gives "Show", an empty piece and "feed.xml", hence
            ' index 2. A string with no "|" sets the name to the whole string, then fails on index
            ' 2, and the error appears in a message box.
            Dim str() As String = ItemString.Split("|")
            P_Name = str(0)
            P_Path = str(2)
        Catch ex As Exception
            MsgBox("Error:" + Chr(10) + ex.Message)
        End Try
    End Sub
End Class
