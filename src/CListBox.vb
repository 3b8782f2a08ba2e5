' Hosts a vertical stack of ListViewItemControl rows in a scrolling panel and keeps a single
' selection among them. Rows enter through AddItem or the Item setter, which hook each row's
' ItemPress to HandleEvent and its ItemActivate to HandleItemActivate, then call ShowAllItems to
' rebuild the layout. A press on a row clears IsSelected on the previously selected row, marks the
' pressed one and re-raises ItemPress from the panel, so outside code can listen here rather than
' to each row. ITEMS and pvSelItem are the shared state, and the Controls collection is rebuilt
' from ITEMS whenever the layout changes.
Namespace Global.PorCastPlayerControls
Public Class CListBox
    Inherits System.Windows.Forms.Panel

    Private WithEvents ITEMS As List(Of ListViewItemControl)
    Private pvintItemSpace As Integer
    Private pvintTransparency As Integer

    ''' <summary>
    ''' The row last passed to HandleEvent; Nothing until the first press or SelectedItem
    ''' assignment.
    ''' </summary>
    Private pvSelItem As ListViewItemControl

    Public Event ItemPress(ByVal Item As ListViewItemControl)
    Public Event ItemActivate(ByVal Item As ListViewItemControl)

    Public Sub New()
        MyBase.new()
        ITEMS = New List(Of ListViewItemControl)
        ' Matches the rows' default Opacity of 240; the value reaches rows only when
        ' ItemTransparency is set.
        pvintTransparency = 240
        ' ITEMS is still empty here, so this only clears any child controls.
        ShowAllItems()
        Me.AutoScroll = True

    End Sub

    ''' <summary>
    ''' Receives ItemPress from every hooked row. Pressing the row that is already selected
    ''' unselects and reselects it, so each press, repeated or not, ends with one selected row and
    ''' one ItemPress raised. Setting IsSelected makes each row redraw in its Normal or Selected
    ''' colors.
    ''' </summary>
    Public Sub HandleEvent(ByVal Item As ListViewItemControl)
        If pvSelItem IsNot Nothing Then
            pvSelItem.IsSelected = False
        End If

        pvSelItem = Item
        pvSelItem.IsSelected = True
        RaiseEvent ItemPress(Item)
    End Sub

    Public Sub HandleItemActivate(ByVal Item As ListViewItemControl)
        RaiseEvent ItemActivate(Item)
    End Sub

    ''' <summary>
    ''' Recomputes widths only; tops and heights stay as ShowAllItems set them. The estimate counts
    ''' 20 pixels plus spacing per row: with spacing 1 and 10 rows, 210 against a panel 200 tall
    ''' gives Width - 20 for every row, while a panel 250 tall gives Width - 3.
    ''' </summary>
    Public Sub Handleresize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        Dim TheItem As ListViewItemControl
        For Each TheItem In ITEMS
            If ((20 + Me.ItemSpacing) * ITEMS.Count) > Me.Height Then
                TheItem.Width = (Me.Width - 20)
            Else
                TheItem.Width = (Me.Width - 3)

            End If
        Next
    End Sub

    Public Property ItemSpacing() As Integer
        Get
            Return pvintItemSpace
        End Get
        Set(ByVal value As Integer)
            pvintItemSpace = value
            ' Setting the spacing rebuilds the layout at once, so the rows move immediately.
            ShowAllItems()
        End Set
    End Property

    ''' <summary>
    ''' Default indexer that sets one color slot on every current row, each row redrawing. Rows
    ''' added later keep their own colors, and AddItem overwrites Normal1 and Normal2 with the panel
    ''' BackColor.
    ''' </summary>
    Default Public WriteOnly Property [ItemColorOfAll](ByVal Color_ As ListViewItemControl.ListViewColorTypes) As Color
        Set(ByVal value As Color)
            For Each TheItem As ListViewItemControl In ITEMS
                TheItem.ItemColor(Color_) = value
            Next
        End Set
    End Property

    Public Property ItemTransparency() As Integer
        Get
            Return pvintTransparency
        End Get
        Set(ByVal value As Integer)
            Dim TheItem As ListViewItemControl
            ' Values outside 0 to 255 throw and leave every row unchanged; a value in range
            ' becomes each row's alpha through Opacity.
            If value >= 0 And value <= 255 Then
                pvintTransparency = value
                For Each TheItem In ITEMS
                    TheItem.Opacity = value
                Next
            Else
                Throw New Exception("Transparency value must be between 0 and 255")
            End If
        End Set
    End Property

    Public Property Item(ByVal Index As Integer) As ListViewItemControl
        Get
            ' Only the upper bound is checked here.
            If Index < ITEMS.Count Then
                Return ITEMS(Index)
            Else
                Throw New Exception("Out of range exception, " & Index.ToString & " > " & (ITEMS.Count - 1).ToString)
            End If
        End Get
        Set(ByVal value As ListViewItemControl)
            If Index < ITEMS.Count Then
                ITEMS(Index) = value
                ' The new row takes clicks through HandleEvent and is laid out like an added one.
                AddHandler value.ItemPress, AddressOf HandleEvent
                AddHandler value.ItemActivate, AddressOf HandleItemActivate
                ShowAllItems()
            Else
                Throw New Exception("Out of range exception, " & Index.ToString & " > " & (ITEMS.Count - 1).ToString)

            End If
        End Set
    End Property

    Public ReadOnly Property ItemCount() As Integer
        Get
            Return ITEMS.Count

        End Get
    End Property

    Public ReadOnly Property ItemIndex(ByVal Item As ListViewItemControl) As Integer
        Get
            ' List.IndexOf gives -1 for a row that is not in the list.
            Return ITEMS.IndexOf(Item)
        End Get

    End Property

    Public Property SelectedItem() As ListViewItemControl
        Get
            Return pvSelItem

        End Get
        Set(ByVal value As ListViewItemControl)
            ' Nothing is ignored, so this property cannot clear the selection; any other row goes
            ' through HandleEvent and so also raises ItemPress.
            If value IsNot Nothing Then
                HandleEvent(value)

            End If

        End Set
    End Property

    Public Sub ChangeIcons(ByVal NewIcon As Icon)
        Dim TheItem As ListViewItemControl
        For Each TheItem In ITEMS

            TheItem.Icon = NewIcon
        Next
    End Sub

    Public Sub ChangeIcons(ByVal Inidicies() As Integer, ByVal NewIcon As Icon)
        Dim i As Integer
        ' An empty array has upper bound -1, so the loop does nothing; indices outside the list
        ' are skipped silently, and a repeated index just sets the same icon again.
        For i = 0 To Inidicies.GetUpperBound(0)
            If Inidicies(i) >= 0 And Inidicies(i) <= ITEMS.Count - 1 Then
                ITEMS(Inidicies(i)).Icon = NewIcon
            End If
        Next
    End Sub

    Public Sub ChangeFonts(ByVal NewFont As Font)
        Dim TheItem As ListViewItemControl
        For Each TheItem In ITEMS
            TheItem.ItemFont = NewFont
        Next
    End Sub

    Public Sub ChangeFonts(ByVal Inidicies() As Integer, ByVal NewFont As Font)
        Dim i As Integer
        ' Same index rules as the ChangeIcons overload that takes indices.
        For i = 0 To Inidicies.GetUpperBound(0)
            If Inidicies(i) >= 0 And Inidicies(i) <= ITEMS.Count - 1 Then
                ITEMS(Inidicies(i)).ItemFont = NewFont
            End If
        Next
    End Sub

    Public Sub AddItem(ByVal CItem As ListViewItemControl)
        ' The row's Normal colors are replaced by the panel BackColor, so an unselected, unhovered
        ' row blends into the panel, while the other states keep the row's own colors.
        CItem.ItemColor(ListViewItemControl.ListViewColorTypes.Normal1) = Me.BackColor
        CItem.ItemColor(ListViewItemControl.ListViewColorTypes.Normal2) = Me.BackColor
        AddHandler CItem.ItemPress, AddressOf HandleEvent
        AddHandler CItem.ItemActivate, AddressOf HandleItemActivate
        ITEMS.Add(CItem)
        ShowAllItems()
    End Sub

    Public Sub AddItem(ByVal ItemText As String)
        Dim CItem As New ListViewItemControl(ItemText)
        CItem.ItemColor(ListViewItemControl.ListViewColorTypes.Normal1) = Me.BackColor
        CItem.ItemColor(ListViewItemControl.ListViewColorTypes.Normal2) = Me.BackColor
        ITEMS.Add(CItem)
        AddHandler CItem.ItemPress, AddressOf HandleEvent
        AddHandler CItem.ItemActivate, AddressOf HandleItemActivate
        ShowAllItems()

    End Sub

    Public Sub AddItem(ByVal ItemText As String, ByVal ItemIcon As Icon)
        Dim CItem As New ListViewItemControl(ItemText, ItemIcon)
        CItem.ItemColor(ListViewItemControl.ListViewColorTypes.Normal1) = Me.BackColor
        CItem.ItemColor(ListViewItemControl.ListViewColorTypes.Normal2) = Me.BackColor
        ITEMS.Add(CItem)
        AddHandler CItem.ItemPress, AddressOf HandleEvent
        AddHandler CItem.ItemActivate, AddressOf HandleItemActivate
        ShowAllItems()
    End Sub

    Public Sub ClearItems()
        ' Removing the child controls takes the rows off screen; ITEMS and Controls both end
        ' empty.
        ITEMS.Clear()
        Me.Controls.Clear()
    End Sub

    Private Sub ShowAllItems()
        Dim Index As Integer
        Dim ConObj As Control
        Dim TheItem As ListViewItemControl
        ' All rows are removed and added again in list order, so the order of the Controls
        ' collection matches ITEMS. The rows are removed from a copy, as removing them while the
        ' collection itself is walked would skip every other one.
        For Each ConObj In New ArrayList(Me.Controls)
            Me.Controls.Remove(ConObj)
        Next

        For Each TheItem In ITEMS
            If Index > 0 Then
                ' Each row starts below the previous one: with spacing 2 and height 19, the tops
                ' are 0, 21 and 42.
                TheItem.Top = ITEMS(Index - 1).Top + ITEMS(Index - 1).Height + Me.ItemSpacing
            Else
                TheItem.Top = 0
            End If
            TheItem.Left = 0
            TheItem.Height = 19
            ' Same width rule as Handleresize, so layout and resize give the same widths.
            If ((20 + Me.ItemSpacing) * ITEMS.Count) > Me.Height Then
                TheItem.Width = (Me.Width - 20)
            Else
                TheItem.Width = (Me.Width - 3)

            End If
            ' Adding in ITEMS order keeps Controls in step with the list.
            Me.Controls.Add(TheItem)
            TheItem.Show()
            Index += 1
        Next

    End Sub
End Class
End Namespace
