' Stand-in for the Glass.GlassButton control library, which no package registry serves: a plain
' Button that keeps the glow and border colours the designers set, without the glass drawing.
Namespace Glass
    Public Class GlassButton
        Inherits Button

        Public Property GlowColor As Color
        Public Property InnerBorderColor As Color
        Public Property OuterBorderColor As Color
    End Class
End Namespace
