' Stand-in for ZBobb's AlphaBlendTextBox, which no package registry serves: a plain TextBox that
' keeps the BackAlpha the designers set, without the alpha-blended drawing.
Namespace ZBobb
    Public Class AlphaBlendTextBox
        Inherits TextBox

        Public Property BackAlpha As Integer
    End Class
End Namespace
