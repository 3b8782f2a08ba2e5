''' <summary>
''' Typed list of Rating items built on CollectionBase, filled either from a stored "url||rating"
''' line or from a link and a rating given as text.
''' </summary>
Public Class Ratings
    Inherits System.Collections.CollectionBase
    Public Sub Add(ByVal RatingData As String)
        Dim Rating As New Rating
        Rating.ItemFromString(RatingData)
        List.Add(Rating)
    End Sub
    Public Sub Add(ByVal Mp3URL As String, ByVal Rating As String)
        Dim RatingObj As New Rating
        With RatingObj
            .Mp3URL = Mp3URL
            ' The text rating goes through Rating's string property, so a non-numeric value throws
            ' here before anything is added.
            .Rating = Rating
        End With
        List.Add(RatingObj)
    End Sub
    Default Public Property Item(ByVal Index As Integer) As Rating
        Get
            Return CType(List(Index), Rating)
        End Get
        Set(ByVal Value As Rating)
            If Index <= Count - 1 Then
                List(Index) = Value
            Else : Throw New IndexOutOfRangeException()
            End If
        End Set
    End Property
End Class
