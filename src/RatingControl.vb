Imports System.Drawing.Drawing2D

Namespace Global.PorCastPlayerControls
    ''' <summary>
    ''' A row of five stars drawn across the control. A click on star k fills the first k stars and
    ''' raises RatingChanged(k); ChangeRating shows a rating without raising anything.
    ''' </summary>
    Public Class Rating
        Inherits UserControl

        Private pvRating As Integer

        Public Event RatingChanged(ByVal Rating As Int32)

        Public Sub New()
            Me.DoubleBuffered = True
        End Sub

        Public Sub ChangeRating(ByVal NewRating As Integer)
            pvRating = NewRating
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then
                ' Each star owns a fifth of the width; for an 80 pixel control, X = 35 is star 3.
                Dim Star As Integer = Math.Min(5, Math.Max(1, CInt(Math.Floor(e.X / (ClientSize.Width / 5))) + 1))
                ChangeRating(Star)
                RaiseEvent RatingChanged(Star)
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim Cell As Single = ClientSize.Width / 5.0F
            Dim Radius As Single = Math.Min(Cell, ClientSize.Height) / 2.0F - 1
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For Star As Integer = 0 To 4
                ' Ten corners, alternating between the outer and the inner radius, from the top.
                Dim Corners(9) As PointF
                For Corner As Integer = 0 To 9
                    Dim Angle As Double = Math.PI * (Corner / 5.0 - 0.5)
                    Dim Reach As Single = If(Corner Mod 2 = 0, Radius, Radius * 0.45F)
                    Corners(Corner) = New PointF(Cell * Star + Cell / 2 + Reach * CSng(Math.Cos(Angle)), ClientSize.Height / 2.0F + Reach * CSng(Math.Sin(Angle)))
                Next
                If Star < pvRating Then e.Graphics.FillPolygon(Brushes.Gold, Corners)
                e.Graphics.DrawPolygon(Pens.DimGray, Corners)
            Next
        End Sub
    End Class
End Namespace
