''' <summary>
''' Typed list of PodCast items built on CollectionBase; entries come either from a stored
''' "name||path" line parsed by ItemFromString, or from a separate name and path.
''' </summary>
Public Class PodCasts
    Inherits System.Collections.CollectionBase
    Public Sub Add(ByVal PodCastData As String)
        Dim PodCast As New PodCast
        PodCast.ItemFromString(PodCastData)
        List.Add(PodCast)
    End Sub
    Public Sub Add(ByVal PodCastName As String, ByVal PodCastPath As String)
        Dim PodCast As New PodCast
        With PodCast
            .Name = PodCastName
            .Path = PodCastPath
        End With
        List.Add(PodCast)
    End Sub
    Default Public Property Item(ByVal Index As Integer) As PodCast
        Get
            Return CType(List(Index), PodCast)
        End Get
        Set(ByVal Value As PodCast)
            ' Setting an index past the end throws rather than appending.
            If Index <= Count - 1 Then
                List(Index) = Value
            Else : Throw New IndexOutOfRangeException()
            End If
        End Set
    End Property
End Class
