' Draws a copy of a supplied image onto a new 32-bit ARGB bitmap, then fills polygons over it in a
' translucent overlay colour. The polygons are read from the text file named by BoundFile. The
' constructors only store the colour, path and image. All drawing happens inside GetImage, which
' calls DrawImage to rebuild the bitmap from scratch and reread the file, so changes to
' OverlayColor, BoundFile or the file's text show on the next call. DrawImage needs an image, and
' only the third constructor sets one.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO

Partial Public Class BackColorOverlay

    Private pvColor As Color = System.Drawing.Color.White
    Private pvBoundFile As String
    Private pvStartPoint As Point
    Private pvHStretchVal As Double
    Private pvVStretchVal As Double
    Private pvYourImage As Image
    Private IBit As Bitmap
    Private IGph As Graphics

    'Constructor
    Public Sub New(ByVal strBoundFile As String)
        pvColor = System.Drawing.Color.White
        pvBoundFile = strBoundFile
        Call Initilizer()
    End Sub

    Public Sub New(ByVal strBoundFile As String, ByVal clrOverlayColor As Color)
        pvColor = clrOverlayColor
        pvBoundFile = strBoundFile
        Call Initilizer()
    End Sub

    Public Sub New(ByVal strBoundFile As String, ByVal clrOverlayColor As Color, ByVal imgYourImage As Image)
        pvColor = clrOverlayColor
        pvBoundFile = strBoundFile
        Me.pvYourImage = imgYourImage
        Call Initilizer()
    End Sub
    'Constructor

    'Property Procedure Function
    Public Property OverlayColor() As Color
        Get
            Return pvColor
        End Get
        Set(ByVal Value As Color)
            pvColor = Value
        End Set
    End Property

    Public Property BoundFile() As String
        Get
            Return pvBoundFile
        End Get
        Set(ByVal Value As String)
            pvBoundFile = Value
        End Set
    End Property

    Public Property StartPoint() As Point 'In the case you want to define a StartPoint for the overlay image
        Get
            Return pvStartPoint
        End Get
        Set(ByVal Value As Point)
            pvStartPoint = Value
        End Set
    End Property

    Public Property HorizontalStretchVal() As Double
        Get
            Return pvHStretchVal
        End Get
        Set(ByVal Value As Double)
            pvHStretchVal = Value
        End Set
    End Property

    Public Property VerticalStretchVal() As Double
        Get
            Return pvVStretchVal
        End Get
        Set(ByVal Value As Double)
            pvVStretchVal = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the bitmap object itself, so the caller owns it; the next call builds a new one and
    ''' leaves this one undisposed.
    ''' </summary>
    Public Function GetImage() As Image
        DrawImage()

        If IBit Is Nothing Then
            Throw New Exception("Image is Nothing")
        Else
            Return IBit
        End If
    End Function
    'Property Procedure Function

    Private Sub DrawImage()
        'In the below line, I use the PixelFormat "Format32bppArgb" to make a transparent image
        IBit = Nothing
        ' The bitmap takes the source image's pixel width and height, so polygon points outside
        ' that area are clipped.
        IBit = New Bitmap(pvYourImage.Width, pvYourImage.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        IBit.MakeTransparent()
        IGph = Graphics.FromImage(IBit)
        IGph.DrawImage(pvYourImage, New PointF(0, 0))
        Dim strLoadText As String = System.IO.File.ReadAllText(pvBoundFile)
        Dim strArray(-1) As String
        ' The file holds polygons separated by "&", each a run of "x,y" points separated by "|".
        ' For "10,10|50,10|30,40|&" this split gives the polygon text plus an empty piece after
        ' the last "&".
        strArray = strLoadText.Split("&")
        'I added 2 color which is the same as the parameter color
        'Default Color is white
        Dim clrArray(1) As Color
        ' The first polygon is filled at alpha 150 of 255 and every later one at 50.
        clrArray(0) = Color.FromArgb(150, pvColor.R, pvColor.G, pvColor.B)
        clrArray(1) = Color.FromArgb(50, pvColor.R, pvColor.G, pvColor.B)

        ' The loop stops one short of the last piece, so every polygon, the final one included,
        ' must end with "&"; in the example only index 0 is drawn.
        For i As Integer = 0 To strArray.GetUpperBound(0) - 1
            Dim points(-1) As String
            points = strArray(i).Split("|")
            ' Sized one less than the piece count for the same reason: "10,10|50,10|30,40|" splits
            ' into four pieces with an empty last one, giving three points at indexes 0 to 2.
            Dim pt(points.GetUpperBound(0) - 1) As Point
            For X As Integer = 0 To points.GetUpperBound(0) - 1
                ' Each coordinate string converts implicitly to Integer; a non-numeric coordinate,
                ' or a point without ",", throws out of GetImage.
                pt(X).X = points(X).Split(",")(0)
                pt(X).Y = points(X).Split(",")(1)
            Next
            Dim brush As New SolidBrush(clrArray(Math.Min(i, 1)))
            IGph.FillPolygon(brush, pt)
            brush.Dispose()
        Next
        ' Only the Graphics is released; the bitmap stays alive for GetImage to return.
        IGph.Dispose()
    End Sub

End Class
