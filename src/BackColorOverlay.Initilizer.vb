Partial Public Class BackColorOverlay

    ''' <summary>
    ''' Defaults that every constructor sets: the overlay starts at the image's top left corner and
    ''' is not stretched.
    ''' </summary>
    Private Sub Initilizer()
        pvStartPoint = New Point(0, 0)
        pvHStretchVal = 1
        pvVStretchVal = 1
    End Sub

End Class
