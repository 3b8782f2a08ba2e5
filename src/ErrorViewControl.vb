' Shows or hides an error state for a list. Two link labels offer retry and feed editing, and each
' raises its own event for the host to handle. The ErrorShowing setter toggles those labels and
' swaps the parent list's background image.
Imports PorCastPlayerControls
Partial Class ErrorViewControl
    Private pvParentList As CListBox
    ''' <summary>
    ''' The True default only sets the field. Label visibility and the list background change only
    ''' when the ErrorShowing setter runs.
    ''' </summary>
    Private pvErrorShowing As Boolean = True
    Private pvErrorImage As Image

    Public Event OptionPress_Retry()
    Public Event OptionPress_EditFeeds()


    Public Property ParentListBox() As CListBox
        Get
            Return pvParentList
        End Get
        Set(ByVal value As CListBox)
            pvParentList = value
        End Set
    End Property
    Public Property ErrorImage() As Image
        Get
            Return pvErrorImage
        End Get
        Set(ByVal value As Image)
            pvErrorImage = value
        End Set
    End Property

    Private Sub lblErrorRetry_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblErrorRetry.LinkClicked
        RaiseEvent OptionPress_Retry()

    End Sub


    Private Sub lblErrorEditFeeds_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblErrorEditFeeds.LinkClicked
        RaiseEvent OptionPress_EditFeeds()
    End Sub

    Public Property ErrorShowing() As Boolean
        Get
            Return pvErrorShowing
        End Get
        Set(ByVal value As Boolean)
            pvErrorShowing = value
            If value = True Then

                lblErrorRetry.Visible = True
                lblErrorEditFeeds.Visible = True
                ' The image is read only at this moment, so setting ErrorImage or ParentListBox
                ' later has no effect until ErrorShowing is set again. With no parent list, the
                ' labels still toggle.
                If Not pvParentList Is Nothing Then pvParentList.BackgroundImage = pvErrorImage
            Else

                lblErrorRetry.Visible = False
                lblErrorEditFeeds.Visible = False
                If Not pvParentList Is Nothing Then pvParentList.BackgroundImage = Nothing
            End If
        End Set
    End Property

End Class
