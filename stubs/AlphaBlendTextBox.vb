' Stand-in for ZBobb's AlphaBlendTextBox, which no package registry serves: a plain TextBox whose
' background takes the BackAlpha the designers set, so that what lies behind it shows through.
Namespace ZBobb
    Public Class AlphaBlendTextBox
        Inherits TextBox

        Private _backAlpha As Integer = 255

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property BackAlpha As Integer
            Get
                Return _backAlpha
            End Get
            Set(ByVal value As Integer)
                _backAlpha = value
                BackColor = BackColor
            End Set
        End Property

        ' TextBox's own constructor sets BackColor before this one has run; that colour stays opaque.
        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal value As Color)
                If GetStyle(ControlStyles.SupportsTransparentBackColor) Then value = Color.FromArgb(_backAlpha, value)
                MyBase.BackColor = value
            End Set
        End Property
    End Class
End Namespace
