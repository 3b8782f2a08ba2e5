' Draws one list row as a PictureBox whose BackgroundImage is repainted from scratch on each
' change: a two-color background with a gloss band, an optional icon, and text that is cut short
' with "..." and a tooltip when too wide. DrawAll runs DrawSetup, DrawDo and DrawFinish in that
' order, and they share the gvBit bitmap and gvBG surface. Mouse handlers pick the drawing state
' (Normal, Hover, Down) and raise ItemPress and ItemActivate for an owning list, while most
' property setters store a value and redraw in the Normal state. IsSelected changes which color
' pair Normal and Hover use.
Namespace Global.PorCastPlayerControls
<Serializable()> Public Class ListViewItemControl
    Inherits PictureBox
    Private pvclrDown1 As Color
    Private pvclrDown2 As Color
    Private pvclrNormal1 As Color
    Private pvclrNormal2 As Color
    Private pvclrHover1 As Color
    Private pvclrHover2 As Color
    Private pvclrHoverSel1 As Color
    Private pvclrHoverSel2 As Color

    Private pvclrSelected1 As Color
    Private pvclrSelected2 As Color
    Private pvclrEXCOLOR As Color
    Private pvicoIcon As Icon
    Private pvsizIconSize As Size
    Private pvfclForeColor As Color
    ''' <summary>
    ''' Used as the alpha of every background color, 0 to 255, after CInt rounding; it is not a
    ''' 0-to-1 fraction.
    ''' </summary>
    Private pvdblOpacity As Double
    Private pvKey As String
    Private pvtxtText As String
    Private pvfntFont As Font
    Private pvIsSelected As Boolean
    ''' <summary>
    ''' Shows the full ItemText when DrawDo had to shorten it.
    ''' </summary>
    Private OverFlowToolTip As ToolTip
    Public SubText As Collection
    ''' <summary>
    ''' gvBG and gvBit hold the surface and bitmap of the draw in progress: DrawSetup creates them,
    ''' and DrawFinish hands the bitmap to BackgroundImage and disposes the surface, so they only
    ''' matter inside one DrawAll.
    ''' </summary>
    Private gvBG As Graphics
    Private gvBit As Bitmap
    'Events
    Public Event ItemPress(ByVal Item As ListViewItemControl)
    Public Event ItemActivate(ByVal Item As ListViewItemControl)
    Public Event ItemMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ItemMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ItemMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
    Public Event ItemKeyPress(ByVal sender As Object, ByVal e As KeyEventArgs)
    Public Event ItemMouseWheelChange(ByVal sender As Object, ByVal e As MouseEventArgs)

    Public Sub New(ByVal ItemText As String)
        ' Delegates with no icon, so the text starts at X = 1 instead of after an icon.
        Me.New(ItemText, Nothing)
    End Sub

    Public Sub New(ByVal ItemText As String, ByVal ItemIcon As Icon)
        OverFlowToolTip = New ToolTip
        SubText = New Collection
        AddHandler Me.MouseEnter, AddressOf MouseIsIn
        AddHandler Me.MouseLeave, AddressOf MouseIsOut
        AddHandler Me.MouseDown, AddressOf MouseIsDown
        AddHandler Me.MouseUp, AddressOf MouseIsUp
        AddHandler Me.MouseMove, AddressOf MouseIsMoved
        AddHandler Me.MouseWheel, AddressOf MouseWheelChange
        AddHandler Me.KeyDown, AddressOf KeyIsPressed
        AddHandler Me.SizeChanged, AddressOf SizeHasChanged
        ' The fields are set directly, because every property setter redraws and a redraw needs
        ' the font.
        pvfntFont = New Font("Microsoft Sans Serif", 8.25!)
        pvfclForeColor = Color.Black
        pvdblOpacity = 240
        pvclrHover1 = Color.AliceBlue
        pvclrHover2 = Color.LightSteelBlue
        pvclrDown1 = Color.LightSteelBlue
        pvclrDown2 = Color.SteelBlue
        pvclrSelected1 = Color.LightSkyBlue
        pvclrSelected2 = Color.CornflowerBlue
        pvclrHoverSel1 = Color.PowderBlue
        pvclrHoverSel2 = Color.CornflowerBlue
        pvsizIconSize = New Size(16, 16)
        ' Normal1 and Normal2 are not set here and stay at the default Color, whose R, G and B are
        ' 0; CListBox.AddItem sets them.
        pvicoIcon = ItemIcon
        pvtxtText = ItemText
        Initilizer()
        ' The first bitmap is drawn at the control's current size; SizeHasChanged draws again when
        ' the size changes.
        DrawAll(ListViewDrawTypes.Normal)
    End Sub

    Public Sub Initilizer()
        ' A transparent back color lets what lies behind the control show through wherever the
        ' bitmap is not opaque.
        Me.BackColor = Color.Transparent
        OverFlowToolTip.ForeColor = Color.Black
        OverFlowToolTip.UseAnimation = False
        OverFlowToolTip.InitialDelay = 600
    End Sub

    Private Sub MouseIsIn(ByVal sender As Object, ByVal e As EventArgs)
        DrawAll(ListViewDrawTypes.Hover)
        RaiseEvent ItemMouseEnter(sender, e)
    End Sub

    Private Sub MouseIsOut(ByVal sender As Object, ByVal e As EventArgs)
        DrawAll(ListViewDrawTypes.Normal)
        RaiseEvent ItemMouseLeave(sender, e)
        ' Hides any overflow tooltip that is showing as the pointer leaves.
        OverFlowToolTip.Hide(Me)
    End Sub

    Private Sub MouseIsDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            DrawAll(ListViewDrawTypes.Down)
            ' ItemActivate is checked before ItemPress is raised: CListBox's ItemPress handler
            ' sets IsSelected, so testing afterwards would activate on the very first press. In
            ' this order, the first left press selects the row, and a later press on the selected
            ' row activates it and then presses it again.
            If Me.IsSelected Then
                RaiseEvent ItemActivate(Me)
            End If
            RaiseEvent ItemPress(Me)
        End If
    End Sub

    Private Sub MouseIsUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only a left release redraws, back to the Hover colors.
            DrawAll(ListViewDrawTypes.Hover)
        End If
    End Sub

    Private Sub MouseIsMoved(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent ItemMouseMove(sender, e)
    End Sub

    Private Sub MouseWheelChange(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent ItemMouseWheelChange(sender, e)
    End Sub

    Private Sub KeyIsPressed(ByVal sender As Object, ByVal e As KeyEventArgs)
        RaiseEvent ItemKeyPress(sender, e)
    End Sub

    Private Sub SizeHasChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Redrawing here makes a new bitmap sized to the new Width and Height.
        DrawAll(ListViewDrawTypes.Normal)
    End Sub

    'Property/ Methods/ Functions
    Default Public Property ItemColor(ByVal Color_ As ListViewColorTypes) As Color
        Get
            ' Each enum value maps to one stored color; any other value reads pvclrEXCOLOR.
            Select Case Color_
                Case ListViewColorTypes.Down1
                    Return Me.pvclrDown1
                Case ListViewColorTypes.Down2
                    Return Me.pvclrDown2
                Case ListViewColorTypes.Hover1
                    Return Me.pvclrHover1
                Case ListViewColorTypes.Hover2
                    Return Me.pvclrHover2
                Case ListViewColorTypes.Normal1
                    Return Me.pvclrNormal1
                Case ListViewColorTypes.Normal2
                    Return Me.pvclrNormal2
                Case ListViewColorTypes.Selected1
                    Return pvclrSelected1
                Case ListViewColorTypes.Selected2
                    Return pvclrSelected2
                Case ListViewColorTypes.HoverSel1
                    Return Me.pvclrHoverSel1
                Case ListViewColorTypes.HoverSel2
                    Return Me.pvclrHoverSel2
                Case Else
                    Return pvclrEXCOLOR
            End Select
        End Get
        Set(ByVal value As Color)
            ' An unknown value stores nothing, yet the row still redraws. The redraw uses the
            ' Normal state even while the pointer is over the row, until the next mouse event that
            ' redraws.
            Select Case Color_
                Case ListViewColorTypes.Down1
                    Me.pvclrDown1 = value
                Case ListViewColorTypes.Down2
                    Me.pvclrDown2 = value
                Case ListViewColorTypes.Hover1
                    Me.pvclrHover1 = value
                Case ListViewColorTypes.Hover2
                    Me.pvclrHover2 = value
                Case ListViewColorTypes.Normal1
                    Me.pvclrNormal1 = value
                Case ListViewColorTypes.Normal2
                    Me.pvclrNormal2 = value
                Case ListViewColorTypes.Selected1
                    pvclrSelected1 = value
                Case ListViewColorTypes.Selected2
                    pvclrSelected2 = value
                Case ListViewColorTypes.HoverSel1
                    Me.pvclrHoverSel1 = value
                Case ListViewColorTypes.HoverSel2
                    Me.pvclrHoverSel2 = value
            End Select
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property

    Public Property Icon() As Icon
        Get
            Return pvicoIcon
        End Get
        Set(ByVal value As Icon)
            pvicoIcon = value
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property

    Public Property IconSize() As Size
        Get
            Return pvsizIconSize
        End Get
        Set(ByVal value As Size)
            Me.pvsizIconSize = value
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property
    Public Property Opacity() As Double
        Get
            Return pvdblOpacity

        End Get
        Set(ByVal value As Double)
            ' Values outside 0 to 255 are not clamped but replaced by 1, so 300 gives an almost
            ' fully transparent row rather than an opaque one.
            If value >= 0 And value <= 255 Then
                Me.pvdblOpacity = value
            Else
                Me.pvdblOpacity = 1
            End If
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property
    Public Property ItemText() As String
        Get
            Return pvtxtText
        End Get
        Set(ByVal value As String)
            pvtxtText = value
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property

    Public Property ItemFont() As Font
        Get
            Return pvfntFont
        End Get
        Set(ByVal value As Font)
            pvfntFont = value
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property

    Public Property ItemForeColor() As Color
        Get
            Return pvfclForeColor
        End Get
        Set(ByVal value As Color)
            pvfclForeColor = value
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property

    Public Property Key() As String
        Get
            Return pvKey
        End Get
        Set(ByVal value As String)
            ' Key is stored only and does not affect drawing.
            pvKey = value
        End Set
    End Property

    Public Property IsSelected() As Boolean
        Get
            Return pvIsSelected
        End Get
        Set(ByVal value As Boolean)
            pvIsSelected = value
            ' The hand cursor marks the selected row, since a press on it raises ItemActivate.
            If value = True Then
                Me.Cursor = Cursors.Hand
            Else
                Me.Cursor = Cursors.Default
            End If
            ' Normal with IsSelected true draws the Selected1 and Selected2 pair.
            DrawAll(ListViewDrawTypes.Normal)
        End Set
    End Property

    Public Sub ChangeColorToType(ByVal ColorType As ListViewDrawTypes)
        ' HoverSel has no case here, so passing it draws nothing.
        Select Case ColorType
            Case ListViewDrawTypes.Down
                DrawAll(ListViewDrawTypes.Down)

            Case ListViewDrawTypes.Hover
                DrawAll(ListViewDrawTypes.Hover)
            Case ListViewDrawTypes.Normal
                DrawAll(ListViewDrawTypes.Normal)
            Case ListViewDrawTypes.Selected
                DrawAll(ListViewDrawTypes.Selected)
        End Select
    End Sub
    'Drawing Stuff
    Private Sub DrawAll(ByVal DrawType As ListViewDrawTypes)

        DrawSetup()
        DrawDo(DrawType)
        DrawFinish()

    End Sub

    Private Sub DrawSetup()
        ' The bitmap is one pixel larger than the control in each direction and starts fully
        ' transparent, and a fresh one is made on every redraw.
        gvBit = New Bitmap(Me.Width + 1, Me.Height + 1, Imaging.PixelFormat.Format32bppArgb)
        gvBit.MakeTransparent()
        gvBG = Graphics.FromImage(gvBit)
    End Sub

    Private Sub DrawDo(ByVal DrawType As ListViewDrawTypes)
        Dim BGColor1 As Color
        Dim BGColor2 As Color
        ' Hover on a selected row uses the HoverSel pair, and Normal on a selected row uses the
        ' Selected pair; Down and Selected ignore IsSelected. HoverSel itself falls to Case Else
        ' and paints with pvclrEXCOLOR.
        Select Case DrawType
            Case ListViewDrawTypes.Down
                BGColor1 = Me.pvclrDown1
                BGColor2 = Me.pvclrDown2
            Case ListViewDrawTypes.Hover
                If Me.IsSelected Then
                    BGColor1 = Me.pvclrHoverSel1
                    BGColor2 = Me.pvclrHoverSel2
                Else
                    BGColor1 = Me.pvclrHover1
                    BGColor2 = Me.pvclrHover2
                End If

            Case ListViewDrawTypes.Normal
                If Me.IsSelected = False Then
                    BGColor1 = Me.pvclrNormal1
                    BGColor2 = Me.pvclrNormal2
                Else
                    BGColor1 = Me.pvclrSelected1
                    BGColor2 = Me.pvclrSelected2
                End If

            Case ListViewDrawTypes.Selected
                BGColor1 = Me.pvclrSelected1
                BGColor2 = Me.pvclrSelected2
            Case Else
                BGColor1 = Me.pvclrEXCOLOR
                BGColor2 = Me.pvclrEXCOLOR
        End Select

        ' Only R, G and B come from the chosen colors; their own alpha is replaced by Opacity, so
        ' with the default 240 every fill is slightly see-through, whatever alpha the color had.
        Dim SolBrush1 As New SolidBrush _
            (Color.FromArgb(CInt(Me.pvdblOpacity), BGColor1.R, BGColor1.G, BGColor1.B))
        Dim SolBrush2 As New SolidBrush _
            (Color.FromArgb(CInt(Me.pvdblOpacity), BGColor2.R, BGColor2.G, BGColor2.B))
        'BG DRAWING
        gvBG.FillRectangle(SolBrush1, 0, 0, CSng(Me.Width), CSng(Me.Height / 2))
        ' Color 1 fills the upper half and color 2 the lower: for height 19 each is 9.5 pixels
        ' tall, the second starting at y 9.5.
        gvBG.FillRectangle(SolBrush2, 0, CSng(Me.Height / 2), CSng(Me.Width), CSng(Me.Height / 2))
        SolBrush1.Dispose()
        SolBrush2.Dispose()


        'BUTTON GLOSS
        Dim LGB As New System.Drawing.Drawing2D.LinearGradientBrush _
            (New Point(2, 0), New Point(2, 7), Color.FromArgb(CInt(Me.pvdblOpacity), BGColor1.R, BGColor1.G, BGColor1.B), Color.FromArgb(CInt(Me.pvdblOpacity), BGColor2.R, BGColor2.G, BGColor2.B))

        ' The gloss band is 6 pixels tall and centred on the midline, y 6.5 to 12.5 for height 19.
        ' Its gradient runs from color 1 to color 2 over y 0 to 7, and the brush repeats it
        ' outside that span, so the band shows the end of one cycle and most of the next.
        gvBG.FillRectangle(LGB, 0, CSng(Me.Height / 2) - 3, CSng(Me.Width), 6)
        LGB.Dispose()

        'ICON DRAWING
        Dim TextLeft As Point
        If Me.Icon IsNot Nothing Then
            ' The icon is drawn at IconSize rather than its own size, at x 2 and centred
            ' vertically: height 19 and a 16-pixel icon give y = Int(9.5 - 8) = 1.
            gvBG.DrawIcon(Me.Icon, New Rectangle _
            (2, Int(((Me.Height / 2) - (Me.IconSize.Height / 2))), Me.IconSize.Width, Me.IconSize.Height))

            ' Text starts one pixel past the icon's right edge: the icon spans x 2 to 18 at the
            ' default size, so the text starts at 16 + 3 = 19.
            TextLeft.X = (Me.IconSize.Width + 3)
            ' Text is centred vertically on its font height: a font 13 pixels tall in a 19-pixel
            ' row gives Int(9.5 - 6.5) = 3.
            TextLeft.Y = Int(Me.Height / 2 - (Me.pvfntFont.Height / 2))
        Else
            TextLeft.X = 1

            TextLeft.Y = Int(Me.Height / 2 - (Me.pvfntFont.Height / 2))


        End If

        Dim TextTMP As String = Me.ItemText
        Dim g As Graphics
        Dim Sz As SizeF
        ' Measuring uses a separate Graphics from the control rather than gvBG, and it is disposed
        ' after the loop.
        g = CreateGraphics()
        Sz = g.MeasureString(TextTMP, Me.ItemFont)
        g.PageUnit = GraphicsUnit.Pixel
        Dim Dot As Boolean = False
        ' One character is dropped at a time until the text fits within Width - 10, or none is
        ' left. The "..." is added after measuring, so it is not counted against that limit.
        Do Until Sz.Width <= (Me.Width - 10) Or TextTMP = ""
            If Sz.Width > (Me.Width - 10) Then
                ' With Width 100, characters are removed while the measured width exceeds 90; a
                ' row 10 pixels wide or narrower can lose every character and show only "...".
                TextTMP = TextTMP.Remove(TextTMP.Length - 1, 1)
                Dot = True
            End If
            Sz = g.MeasureString(TextTMP, Me.ItemFont)

        Loop
        g.Dispose()
        ' The tooltip carries the full ItemText only when characters were dropped; otherwise
        ' RemoveAll clears any tooltip left from an earlier, longer text.
        If Dot = True Then
            TextTMP = TextTMP & "..."
            OverFlowToolTip.SetToolTip(Me, Me.ItemText)
        Else
            OverFlowToolTip.RemoveAll()
        End If


        ' Text is painted in ItemForeColor as given, without the Opacity alpha used for the
        ' background.
        Dim TextBrush As New SolidBrush(Me.ItemForeColor)
        gvBG.DrawString _
        (TextTMP, Me.ItemFont, TextBrush, TextLeft)
        TextBrush.Dispose()
    End Sub

    Private Sub DrawFinish()
        ' The row's last image and the drawing surface are released once the new image shows.
        Dim OldBit As Image = BackgroundImage
        BackgroundImage = gvBit
        gvBG.Dispose()
        If OldBit IsNot Nothing Then OldBit.Dispose()

    End Sub

    'ENUMs
    Public Enum ListViewColorTypes
        ''' <summary>
        ''' Each state has a pair: 1 is the upper-half and gloss-start color, 2 the lower-half and
        ''' gloss-end color.
        ''' </summary>
        Hover1
        Hover2
        Down1
        Down2
        Normal1
        Normal2
        Selected1
        Selected2
        HoverSel1
        HoverSel2
    End Enum
    Public Enum ListViewDrawTypes
        ''' <summary>
        ''' DrawDo has cases for Hover, Down, Normal and Selected; the HoverSel colors are reached
        ''' through Hover on a selected row.
        ''' </summary>
        Hover
        Down
        Normal
        Selected
        HoverSel
    End Enum


End Class
End Namespace
